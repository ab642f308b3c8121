' Holds the main window's shared state: number format masks, flags for focusing, calibration,
' guiding and moon tracking, and helper objects for settings, moon tracking, language, bitmap
' editing, printing and a second webcam form, all created when the form is constructed. The
' constructor just builds the designer controls, and Dispose releases the designer's component
' container before the base form.
Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

    Dim LastFocusDir As Integer = 0
    Dim Traegheit As Integer = 32   ' init-Value

    Dim PositionMask As String = "###,###,##0.0000"
    Dim IntegerMask As String = "###,###,##0"
    Dim Dec3Mask As String = "##0.000"
    Dim Dec2Mask As String = "##0.##"
    Dim SpeedMask As String = "###,###,##0"
    Dim Fokussieren As Boolean = False
    Dim FocusMove As Boolean = False
    Dim FocusSpeedTag As String = "<Speed>"
    Dim HubTag As String = "<Hub>"
    Dim RefFocusSpeed As Double = 30000
    Public Dataloss As Boolean = False
    Private Lx200Verbunden As Boolean = False
    Public FormKamera2 As New FormWebcam

    Private PlanetariumFirstCall As Boolean = True
    Private FokusKalibrieren As Boolean = False
    Private oldtime As Integer = 0
    Private oldwidth As Integer = 0
    ''' <summary>
    ''' Computed once per form instance from today's date: for example, in 2024 it is 24 ×
    ''' 0.0009338527777777778 ≈ 0.0224.
    ''' </summary>
    Public ReadOnly Ra2000Delta As Double = 0.0009338527777777778 * (Date.Today.Year - 2000)    ' Ra ist mittz im Jahr 2000, das Mittel-Jahr der Skala
    Private Lx200InitDone As Boolean = False
    Private Find_Active As Boolean = False
    Private GuidePulseCalc As Boolean = False
    Private GuideWidthCalc As Boolean = False
    Private LastSpeed As Integer = -1
    Private MoontrackFocus As Double = 0
    Private MoontrackActive As Boolean = False
    Private PrintListView As New PrintListView

    Public ClSettings As New ClSettings
    Public ClMoonTrack As New ClMoonTrack
    Public ClLang As New ClLangu(CType(My.Settings.Language, ClLangu.Language), ClLangu.Language.de, "")
    Public ClBmpEd As New ClBmpEdit

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, and only if the designer
        ' created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
