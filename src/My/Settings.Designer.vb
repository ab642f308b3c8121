Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerat"& _ 
        "or", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Zum automatischen Speichern von My.Settings"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-")>  _
        Public Property Filename() As String
            Get
                Return CType(Me("Filename"),String)
            End Get
            Set
                Me("Filename") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Columnwidth0() As Integer
            Get
                Return CType(Me("Columnwidth0"),Integer)
            End Get
            Set
                Me("Columnwidth0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
        Public Property Columnwidth1() As Integer
            Get
                Return CType(Me("Columnwidth1"),Integer)
            End Get
            Set
                Me("Columnwidth1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property Columnwidth2() As Integer
            Get
                Return CType(Me("Columnwidth2"),Integer)
            End Get
            Set
                Me("Columnwidth2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property Columnwidth3() As Integer
            Get
                Return CType(Me("Columnwidth3"),Integer)
            End Get
            Set
                Me("Columnwidth3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property Columnwidth4() As Integer
            Get
                Return CType(Me("Columnwidth4"),Integer)
            End Get
            Set
                Me("Columnwidth4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property Columnwidth5() As Integer
            Get
                Return CType(Me("Columnwidth5"),Integer)
            End Get
            Set
                Me("Columnwidth5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1024")>  _
        Public Property Focuspulse() As Integer
            Get
                Return CType(Me("Focuspulse"),Integer)
            End Get
            Set
                Me("Focuspulse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LawnGreen")>  _
        Public Property Colorsync() As Global.System.Drawing.Color
            Get
                Return CType(Me("Colorsync"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Colorsync") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property Pinout() As Integer
            Get
                Return CType(Me("Pinout"),Integer)
            End Get
            Set
                Me("Pinout") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property Pinin() As Integer
            Get
                Return CType(Me("Pinin"),Integer)
            End Get
            Set
                Me("Pinin") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Initialdirectory() As String
            Get
                Return CType(Me("Initialdirectory"),String)
            End Get
            Set
                Me("Initialdirectory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gold")>  _
        Public Property Coloractive() As Global.System.Drawing.Color
            Get
                Return CType(Me("Coloractive"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Coloractive") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AnschlInnen() As Integer
            Get
                Return CType(Me("AnschlInnen"),Integer)
            End Get
            Set
                Me("AnschlInnen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AnschlAussen() As Integer
            Get
                Return CType(Me("AnschlAussen"),Integer)
            End Get
            Set
                Me("AnschlAussen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property InitialdirectoryBMP() As String
            Get
                Return CType(Me("InitialdirectoryBMP"),String)
            End Get
            Set
                Me("InitialdirectoryBMP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("COM1")>  _
        Public Property PortMont() As String
            Get
                Return CType(Me("PortMont"),String)
            End Get
            Set
                Me("PortMont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ComDirection() As Boolean
            Get
                Return CType(Me("ComDirection"),Boolean)
            End Get
            Set
                Me("ComDirection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("370 ms = 0,1 Skt")>  _
        Public Property UmrechnungsTip() As String
            Get
                Return CType(Me("UmrechnungsTip"),String)
            End Get
            Set
                Me("UmrechnungsTip") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SwEW() As Boolean
            Get
                Return CType(Me("SwEW"),Boolean)
            End Get
            Set
                Me("SwEW") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SwNS() As Boolean
            Get
                Return CType(Me("SwNS"),Boolean)
            End Get
            Set
                Me("SwNS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("128")>  _
        Public Property Guidewidth() As Integer
            Get
                Return CType(Me("Guidewidth"),Integer)
            End Get
            Set
                Me("Guidewidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TrackSpeedIndex() As Integer
            Get
                Return CType(Me("TrackSpeedIndex"),Integer)
            End Get
            Set
                Me("TrackSpeedIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DecSpiel() As Integer
            Get
                Return CType(Me("DecSpiel"),Integer)
            End Get
            Set
                Me("DecSpiel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property RaSpiel() As Integer
            Get
                Return CType(Me("RaSpiel"),Integer)
            End Get
            Set
                Me("RaSpiel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("130")>  _
        Public Property Fokusspiel() As Integer
            Get
                Return CType(Me("Fokusspiel"),Integer)
            End Get
            Set
                Me("Fokusspiel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1200")>  _
        Public Property Brennweite() As Integer
            Get
                Return CType(Me("Brennweite"),Integer)
            End Get
            Set
                Me("Brennweite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2.5")>  _
        Public Property Barlow() As Double
            Get
                Return CType(Me("Barlow"),Double)
            End Get
            Set
                Me("Barlow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5.6")>  _
        Public Property PixelWebcam() As Double
            Get
                Return CType(Me("PixelWebcam"),Double)
            End Get
            Set
                Me("PixelWebcam") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Kamera() As String
            Get
                Return CType(Me("Kamera"),String)
            End Get
            Set
                Me("Kamera") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-d -T -a -b 0.2")>  _
        Public Property Dcraw() As String
            Get
                Return CType(Me("Dcraw"),String)
            End Get
            Set
                Me("Dcraw") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("C:\Programme\Pentax\Digital Camera Utility\PRMAST01.exe")>  _
        Public Property ProgDslr() As String
            Get
                Return CType(Me("ProgDslr"),String)
            End Get
            Set
                Me("ProgDslr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("C:\Programme\Canon\EOSViewerUtility\EosViewer.exe")>  _
        Public Property ProgWebcam() As String
            Get
                Return CType(Me("ProgWebcam"),String)
            End Get
            Set
                Me("ProgWebcam") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ViewWebcam() As Boolean
            Get
                Return CType(Me("ViewWebcam"),Boolean)
            End Get
            Set
                Me("ViewWebcam") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DslrOrdner() As String
            Get
                Return CType(Me("DslrOrdner"),String)
            End Get
            Set
                Me("DslrOrdner") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("C:\Programme\Ciel\ciel.exe")>  _
        Public Property ProgPlanetarium() As String
            Get
                Return CType(Me("ProgPlanetarium"),String)
            End Get
            Set
                Me("ProgPlanetarium") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property VRecFolder() As String
            Get
                Return CType(Me("VRecFolder"),String)
            End Get
            Set
                Me("VRecFolder") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150")>  _
        Public Property VRecNrPic() As Integer
            Get
                Return CType(Me("VRecNrPic"),Integer)
            End Get
            Set
                Me("VRecNrPic") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vid")>  _
        Public Property VRecName() As String
            Get
                Return CType(Me("VRecName"),String)
            End Get
            Set
                Me("VRecName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(".bmp")>  _
        Public Property VRecExt() As String
            Get
                Return CType(Me("VRecExt"),String)
            End Get
            Set
                Me("VRecExt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property VRecNrVid() As Integer
            Get
                Return CType(Me("VRecNrVid"),Integer)
            End Get
            Set
                Me("VRecNrVid") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property VrecNrFrame() As Integer
            Get
                Return CType(Me("VrecNrFrame"),Integer)
            End Get
            Set
                Me("VrecNrFrame") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LPT1(0378)")>  _
        Public Property PortLzb() As String
            Get
                Return CType(Me("PortLzb"),String)
            End Get
            Set
                Me("PortLzb") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("888")>  _
        Public Property PortAdrLzb() As Integer
            Get
                Return CType(Me("PortAdrLzb"),Integer)
            End Get
            Set
                Me("PortAdrLzb") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property PinLzb() As Integer
            Get
                Return CType(Me("PinLzb"),Integer)
            End Get
            Set
                Me("PinLzb") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public Property GuideRadius() As Integer
            Get
                Return CType(Me("GuideRadius"),Integer)
            End Get
            Set
                Me("GuideRadius") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property GuideNumPics() As Integer
            Get
                Return CType(Me("GuideNumPics"),Integer)
            End Get
            Set
                Me("GuideNumPics") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property SyncItem() As Integer
            Get
                Return CType(Me("SyncItem"),Integer)
            End Get
            Set
                Me("SyncItem") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("888")>  _
        Public Property PortAdrMont() As Integer
            Get
                Return CType(Me("PortAdrMont"),Integer)
            End Get
            Set
                Me("PortAdrMont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property GuideTolRa() As Integer
            Get
                Return CType(Me("GuideTolRa"),Integer)
            End Get
            Set
                Me("GuideTolRa") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property GuideTolDec() As Integer
            Get
                Return CType(Me("GuideTolDec"),Integer)
            End Get
            Set
                Me("GuideTolDec") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property LzbWait() As Integer
            Get
                Return CType(Me("LzbWait"),Integer)
            End Get
            Set
                Me("LzbWait") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property LzbTime() As Single
            Get
                Return CType(Me("LzbTime"),Single)
            End Get
            Set
                Me("LzbTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PecAktiv() As Boolean
            Get
                Return CType(Me("PecAktiv"),Boolean)
            End Get
            Set
                Me("PecAktiv") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("7.8")>  _
        Public Property PixelDslr() As Double
            Get
                Return CType(Me("PixelDslr"),Double)
            End Get
            Set
                Me("PixelDslr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6.4")>  _
        Public Property PixelKamera() As Double
            Get
                Return CType(Me("PixelKamera"),Double)
            End Get
            Set
                Me("PixelKamera") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public Property DslrTime() As Integer
            Get
                Return CType(Me("DslrTime"),Integer)
            End Get
            Set
                Me("DslrTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DslrSpiegel() As Boolean
            Get
                Return CType(Me("DslrSpiegel"),Boolean)
            End Get
            Set
                Me("DslrSpiegel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DslrRausch() As Boolean
            Get
                Return CType(Me("DslrRausch"),Boolean)
            End Get
            Set
                Me("DslrRausch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property DslrSaveTime() As Integer
            Get
                Return CType(Me("DslrSaveTime"),Integer)
            End Get
            Set
                Me("DslrSaveTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property DslrPic() As Integer
            Get
                Return CType(Me("DslrPic"),Integer)
            End Get
            Set
                Me("DslrPic") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LPT1(0378)")>  _
        Public Property DslrPort() As String
            Get
                Return CType(Me("DslrPort"),String)
            End Get
            Set
                Me("DslrPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("888")>  _
        Public Property DslrPortAdr() As Integer
            Get
                Return CType(Me("DslrPortAdr"),Integer)
            End Get
            Set
                Me("DslrPortAdr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property DslrPin() As Integer
            Get
                Return CType(Me("DslrPin"),Integer)
            End Get
            Set
                Me("DslrPin") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DslrComPortMode() As Integer
            Get
                Return CType(Me("DslrComPortMode"),Integer)
            End Get
            Set
                Me("DslrComPortMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Webcamordner() As String
            Get
                Return CType(Me("Webcamordner"),String)
            End Get
            Set
                Me("Webcamordner") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NewVersion() As Boolean
            Get
                Return CType(Me("NewVersion"),Boolean)
            End Get
            Set
                Me("NewVersion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property McuKorr8x() As Boolean
            Get
                Return CType(Me("McuKorr8x"),Boolean)
            End Get
            Set
                Me("McuKorr8x") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Language() As Integer
            Get
                Return CType(Me("Language"),Integer)
            End Get
            Set
                Me("Language") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PanoStartPos() As Integer
            Get
                Return CType(Me("PanoStartPos"),Integer)
            End Get
            Set
                Me("PanoStartPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property PinLzbMode() As Integer
            Get
                Return CType(Me("PinLzbMode"),Integer)
            End Get
            Set
                Me("PinLzbMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WcRaw() As Integer
            Get
                Return CType(Me("WcRaw"),Integer)
            End Get
            Set
                Me("WcRaw") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1024")>  _
        Public Property LogSizeX() As Integer
            Get
                Return CType(Me("LogSizeX"),Integer)
            End Get
            Set
                Me("LogSizeX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("400")>  _
        Public Property LogSizeY() As Integer
            Get
                Return CType(Me("LogSizeY"),Integer)
            End Get
            Set
                Me("LogSizeY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LogDisplayIndex() As String
            Get
                Return CType(Me("LogDisplayIndex"),String)
            End Get
            Set
                Me("LogDisplayIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ExifUpdate() As Boolean
            Get
                Return CType(Me("ExifUpdate"),Boolean)
            End Get
            Set
                Me("ExifUpdate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1200")>  _
        Public Property Brennweite2() As Integer
            Get
                Return CType(Me("Brennweite2"),Integer)
            End Get
            Set
                Me("Brennweite2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property SelectedTab() As Integer
            Get
                Return CType(Me("SelectedTab"),Integer)
            End Get
            Set
                Me("SelectedTab") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property GuideFactorRa() As Double
            Get
                Return CType(Me("GuideFactorRa"),Double)
            End Get
            Set
                Me("GuideFactorRa") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property GuideFactorDec() As Double
            Get
                Return CType(Me("GuideFactorDec"),Double)
            End Get
            Set
                Me("GuideFactorDec") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property NGuideTolRa() As Double
            Get
                Return CType(Me("NGuideTolRa"),Double)
            End Get
            Set
                Me("NGuideTolRa") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property NGuideTolDec() As Double
            Get
                Return CType(Me("NGuideTolDec"),Double)
            End Get
            Set
                Me("NGuideTolDec") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property lPulseGuide() As Boolean
            Get
                Return CType(Me("lPulseGuide"),Boolean)
            End Get
            Set
                Me("lPulseGuide") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property GuideSkala() As Double
            Get
                Return CType(Me("GuideSkala"),Double)
            End Get
            Set
                Me("GuideSkala") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Modell() As Integer
            Get
                Return CType(Me("Modell"),Integer)
            End Get
            Set
                Me("Modell") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property GuideSpeedIndex() As Integer
            Get
                Return CType(Me("GuideSpeedIndex"),Integer)
            End Get
            Set
                Me("GuideSpeedIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Anschlag() As Boolean
            Get
                Return CType(Me("Anschlag"),Boolean)
            End Get
            Set
                Me("Anschlag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property ComLzbModeOn() As Integer
            Get
                Return CType(Me("ComLzbModeOn"),Integer)
            End Get
            Set
                Me("ComLzbModeOn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property ComLzbExp() As Integer
            Get
                Return CType(Me("ComLzbExp"),Integer)
            End Get
            Set
                Me("ComLzbExp") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Fokuspokus.My.MySettings
            Get
                Return Global.Fokuspokus.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
