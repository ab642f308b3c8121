' Declares the state of the main window: the designer-created menus, buttons, timers, serial ports
' and a Process, the fields that track focusing, guiding, DSLR exposures and serial traffic, the
' LX 200 command strings for the mount, and two native routines that read and write a parallel
' port address. The class is Partial, so every part of it shares these fields. The System.Math and
' System.Threading.Thread imports bring their shared members, such as Abs or Sleep, into scope
' without a qualifier.
Imports System.Math
Imports System.IO.Ports
Imports System.Threading.Thread
Imports Microsoft.VisualBasic
Imports System.Drawing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Mainform
  Inherits System.Windows.Forms.Form

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' WithEvents lets handler methods attach through a Handles clause; assigning another object to
  ''' one of these fields detaches the handlers from the old object and attaches them to the new
  ''' one.
  ''' </summary>
  Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
  Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents SpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents SpeichernunterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents DruckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ExtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents OptionenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents InhaltToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents B_FocusIn As System.Windows.Forms.Button
  Friend WithEvents B_FocusOut As System.Windows.Forms.Button
  Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
  Friend WithEvents B_FocusSave As System.Windows.Forms.Button
  ''' <summary>
  ''' PB_Focusposition and TB_Focusposition are two views of the focuser position, a bar and a text
  ''' field.
  ''' </summary>
  Friend WithEvents PB_Focusposition As System.Windows.Forms.ProgressBar
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents TB_Focusposition As System.Windows.Forms.TextBox
  Friend WithEvents B_Speed As System.Windows.Forms.Button
  Friend WithEvents L_Speedtext As System.Windows.Forms.Label
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
  Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
  Friend WithEvents TSB_Neu As System.Windows.Forms.ToolStripButton
  Friend WithEvents ÖffnenToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents SpeichernToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents HilfeToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents B_FocusSaveAs As System.Windows.Forms.Button
  Friend WithEvents TSS_Synchro As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents LV_Fokuspunkte As System.Windows.Forms.ListView
  Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
  Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
  Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
  Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
  Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
  Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
  Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
  Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
  ''' <summary>
  ''' TimerFocus is a System.Timers.Timer, so its Elapsed event runs on a thread-pool thread unless
  ''' SynchronizingObject is set, and handlers touching controls must marshal back to the UI thread;
  ''' TimerFocusProgress is a Windows Forms timer and ticks on the UI thread.
  ''' </summary>
  Friend WithEvents TimerFocus As System.Timers.Timer
  Friend WithEvents TimerFocusProgress As System.Windows.Forms.Timer
  Friend WithEvents TSS_Message As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents TSB_Anschlag As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents B_Cancel As System.Windows.Forms.Button
  Friend WithEvents CmGuideRadius80 As ToolStripMenuItem
  Friend WithEvents CmGuideRadius90 As ToolStripMenuItem
  Friend WithEvents Ts01 As ToolStripMenuItem
  Friend WithEvents LbDslrShow As Label
  Friend WithEvents CbDslr As ComboBox
  Friend WithEvents LbFocus As Label
  Friend WithEvents MSkyMap As ToolStripMenuItem
  Friend WithEvents NGuideFactorRa As NumericUpDown
  Friend WithEvents Label33 As Label
  Friend WithEvents NGuideFactorDec As NumericUpDown
  Friend WithEvents Label34 As Label
  Friend WithEvents NDriftRa As NumericUpDown
  Friend WithEvents Label35 As Label
  Friend WithEvents Label36 As Label
  Friend WithEvents PbGuide As PictureBox
  Friend WithEvents NGuideSkala As NumericUpDown
  Friend WithEvents TimerS As Timer
  Friend WithEvents TimerN As Timer
  Friend WithEvents TimerE As Timer
  Friend WithEvents TimerW As Timer
  Friend WithEvents CbGuideExact As CheckBox
  Friend WithEvents lbGuide As Label
  Friend WithEvents Label19 As Label
  Friend WithEvents lbAbwRa As Label
  Friend WithEvents LbAbweichung As Label
  Friend WithEvents lbAbwDe As Label
  Friend WithEvents Label20 As Label
  Friend WithEvents mSettingsSave As ToolStripMenuItem
  Friend WithEvents mSettingsLoad As ToolStripMenuItem
  Friend WithEvents MNeueVersion As ToolStripMenuItem
  Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
  Friend WithEvents BUpdateCheck As ToolStripButton
  Friend WithEvents TimerVersionCheck As Timer
  Friend WithEvents BVerbinden As ToolStripButton
  Friend WithEvents mPortMonitor As ToolStripMenuItem
  Friend WithEvents NMitteln As NumericUpDown
  Friend WithEvents Label37 As Label
  ''' <summary>
  ''' Each SerialPort raises DataReceived on a secondary thread, so received text reaching the form
  ''' has to cross back to the UI thread.
  ''' </summary>
  Friend WithEvents SerialPortDslr As IO.Ports.SerialPort
  Friend WithEvents SerialPortLzb As IO.Ports.SerialPort
  Friend WithEvents LbExifTitel As Label
  Friend WithEvents TbExifTitel As TextBox
  Friend WithEvents mForum As ToolStripMenuItem
  Friend WithEvents PrSupport As Process

  ''' <summary>
  ''' FocusTime, CurrentFocus, Startpos and FocusSpeed hold the focuser's timed movement, with
  ''' FocusInOut giving the sign of the direction.
  ''' </summary>
  Private FocusTime As Integer
  Private CurrentFocus As Double
  ''' <summary>
  ''' The extreme focus values and their list positions are kept as pairs, so each stays valid only
  ''' while the Fokuspunkte list keeps its order.
  ''' </summary>
  Private FpMin As Double, FpMax As Double            'Werte aus Fokuspunktliste
  Private fpmini As Integer, fpmaxi As Integer          'Index der Werte aus der Fokuspunktliste
  Private FocusInOut As Integer      'Vorzeichen fuer Fokusbewegung raus / rein = Eigenschaftsfenster: Umdrehungsrichtung = rechts / links
  ''' <summary>
  ''' StartTime and Duration allow an elapsed time to be measured from a start point.
  ''' </summary>
  Private StartTime As Date
  Private Duration As TimeSpan
  Private ColorLVback As Color
  Private Colorbutton As Color
  Private OpenFile As String
  Private Startpos As Double
  Private FocusSpeed As Double
  Public FokuspokusDirectory As String       ' Programmverzeichnis 
  Public FokuspokusTemp As String       ' Temporaeres Verzeichnis 
  Public FokuspokusDataDirectory As String       ' BenutzerDatenverzeichnis

  ''' <summary>
  ''' These three colours are kept as one set and applied together, so changing only one leaves the
  ''' set mixed.
  ''' </summary>
  Private CurBackcolor As Color    'aktuelle Hintergrundfarbe, mittlere Farbe, Textfarbe   
  Private CurMidColor As Color
  Private CurForeColor As Color


  ''' <summary>
  ''' ChrW(176) is the degree sign; with the apostrophe for minutes it formats angles as degrees and
  ''' minutes.
  ''' </summary>
  Const CharGrad As Char = ChrW(176)
  Const CharMinute As Char = "'"c
  Private PecTrainingStartTime As Date
  Private DslrAktPic As Integer
  ''' <summary>
  ''' DslrPicTime is the exposure length and DslrPicTimeCD counts down from it once per second.
  ''' </summary>
  Private DslrPicTime As Integer    ' Zeit Bildaufnahme
  Private DslrPicTimeCD As Integer    ' Rckwärts 1-sek-Tasktimer
  Private TabstripTabKeydown As String    ' pressed keys Kommandos
  Public Guidespeed As GuideSpeedValue    ' Guidegeschwindigkeit
  Const Ra2000Js As Double = 3.36187
  'Kommandos LX 200 Schnittstelle
  Const LGuideStopE = "#:Qe#"          ' Geführte Bewegung anhalten, Osten
  ''' <summary>
  ''' The stop commands are complete strings ending in LEnd; the constants with no trailing "#",
  ''' such as LGuideTime, LMoveN, LPecTrnNew, LIntellyOn or LSpeed8, act as prefixes to which a
  ''' value and LEnd are appended.
  ''' </summary>
  Const LGuideStopW = "#:Qw#"          ' Geführte Bewegung anhalten, Westen
  Const LGuideStopN = "#:Qn#"          ' Geführte Bewegung anhalten, Norden
  Const LGuideStopS = "#:Qs#"          ' Geführte Bewegung anhalten, Süden
  Const LEnd = "#"             ' Abschlusszeichen
  Const LGuideTime = "#:Mg"           ' Bewgungsdauer + Richtug angeben, Kommando fehlt
  Const LSpeedSlow = "#:RG#"          ' Gescheit langsam
  Const LSpeedMedium = "#:RM#"          ' Geschwindigkeit mittel
  Const LSpeedFast = "#:RS#"          ' Geschwindigkeit schnell
  Const LSpeedCenterStd = "#:RC#"          ' Geschwindigkeit Zentrieren
  Const LTsSiderial = "#0T#"            ' Uhr auf Siderisch
  Const LTsSolar = "#1T#"            ' Uhr auf Solar
  Const LTsLunar = "#2T#"            ' Uhr auf Lunar
  Const LTsNone = "#-1T#"            ' Uhr auf Stop
  ''' <summary>
  ''' The "Std" constants are a second command set for the same functions as the "#nT#" tracking
  ''' commands above them, so the mount type selects one set or the other.
  ''' </summary>
  Const LTsSiderialStd = "#:TQ#"          ' Uhr auf Siderisch
  Const LTsLunarStd = "#:TL#"          ' Uhr auf Lunar
  Const LTsSolarStd = "#:ST60.0#"          ' Uhr auf Solar 
  Const LIntellyOn = "#>I"            ' Guiden Intelly, Intel Tracking
  Const LIntellyOff = "#<I"            ' Guiden Intelly aus
  Const LGuide133 = "#>G"            ' Guiden 1/33 
  Const LGuide2 = "#<G"            ' ...  Guiden Standard
  Const LSpeed8 = "#1:Ss0"            ' Speed Standard 8
  Const LSpeed16 = "#2:Ss1"            ' Speed Standard 16
  Const LGetTelescopeRa = "#:GR#"          ' Abfrage Rektaszension
  Const LGetTelescopeDec = "#:GD#"          ' ... Deklination
  Const LMoveN = "#:Mn"            'Bewegen
  Const LOrientationLeft = "#>X"            'Drehung links
  Const LOrientationRight = "#<X"            'Drehung rechts
  Const LPecTrnNew = "#-1P"            'Pec Training starten
  ''' <summary>
  ''' LPecTrnStop chains three commands into one string; its tail is exactly LPecGetState, so
  ''' stopping training also asks for the PEC status in a single write.
  ''' </summary>
  Const LPecTrnStop = "#-0P#:XYR#:VS#"         'Pec Training abbrechen & speichern , Reset 
  Const LPecTrnCancel = "#-0P#"            'Pec Training abbrechen 
  Const LPecTrnTouchUp = "#-2P"            'Stop Training 
  Const LPecOn = "#1P"            'Pec Start
  Const LPecOff = "#0P"            'Pec Aus
  Const LPecGetState = "#:VS#"          'PecLx200.Status abfragen
  ''' <summary>
  ''' LPark and LParkStd are again two command sets for the same action.
  ''' </summary>
  Const LPark = "#S"             'Parken
  Const LParkStd = "#hP"            'Parken Standard

  ''' <summary>
  ''' LastRa and LastDec hold the coordinate answers as received strings, before conversion to the
  ''' numeric DeklinationGrad and Rektaszension.
  ''' </summary>
  Private LastRa As String
  Private LastDec As String

  ''' <summary>
  ''' The written string and the two timestamps let a received answer be matched with the command
  ''' that caused it and the delay between them be measured.
  ''' </summary>
  Private SerialPortWritten As String 'String an serial Port geschickt
  Private SerialPortWrittenTime As Date 'zuletzt geschickt Zeitpunkt
  Private SerialPortAnswerTime As Date 'AntwortZeitpunkt
  Private LastReceived As String

  Public DeklinationGrad As Double
  Public Rektaszension As Double

  ''' <summary>
  ''' Two slots each for direction and pulse hold one move per axis, so a move in right ascension
  ''' and one in declination can be remembered together.
  ''' </summary>
  Private LastMoveDir1 As String
  Private LastMoveDir2 As String
  Private LastMovePulse1 As Double
  Private LastMovePulse2 As Double
  Private LastGuideSpeed As Integer
  ''' <summary>
  ''' GuideGraph is drawn off screen and shown in PbGuide; XGraph is the column where the next value
  ''' is drawn.
  ''' </summary>
  Private GuideGraph As Bitmap
  Private XGraph As Integer
  ''' <summary>
  ''' GuideAbwRa and GuideAbwDe sit beside a count, so an average deviation is their value divided
  ''' by GuideAbwCount, and a count of zero needs handling.
  ''' </summary>
  Private GuideAbwRa As Double
  Private GuideAbwDe As Double
  Private GuideAbwCount As Integer

#Region "Lib+Funktionen+Prologue"

  'Parallelport einbinden
  Public Declare Function Inp Lib "inpout32.dll" Alias "Inp32" (ByVal PortAddress As Integer) As Integer
  ''' <summary>
  ''' Declare binds to the DLL exports Inp32 and Out32 through Alias; the DLL is loaded on the first
  ''' call, and if it cannot be found that call throws DllNotFoundException, not loading the form.
  ''' </summary>
  Public Declare Sub Out Lib "inpout32.dll" Alias "Out32" (ByVal PortAddress As Integer, ByVal Value As Integer)


#End Region

End Class
