Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module LanguEn
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Fokuspokus.LanguEn", GetType(LanguEn).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property AnschlagAktivieren() As String
            Get
                Return ResourceManager.GetString("AnschlagAktivieren", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnschlagAktiviert() As String
            Get
                Return ResourceManager.GetString("AnschlagAktiviert", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnschlagDeaktivieren() As String
            Get
                Return ResourceManager.GetString("AnschlagDeaktivieren", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnschlagDeaktiviert() As String
            Get
                Return ResourceManager.GetString("AnschlagDeaktiviert", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnschlagErreicht() As String
            Get
                Return ResourceManager.GetString("AnschlagErreicht", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Aufgenommen() As String
            Get
                Return ResourceManager.GetString("Aufgenommen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AufnahmeBeendet() As String
            Get
                Return ResourceManager.GetString("AufnahmeBeendet", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AufnahmeGestartet() As String
            Get
                Return ResourceManager.GetString("AufnahmeGestartet", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ausrichten() As String
            Get
                Return ResourceManager.GetString("Ausrichten", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AuszugDrehenAbbrechen() As String
            Get
                Return ResourceManager.GetString("AuszugDrehenAbbrechen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AuszugRaus() As String
            Get
                Return ResourceManager.GetString("AuszugRaus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AuszugRein() As String
            Get
                Return ResourceManager.GetString("AuszugRein", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BeobachteOrdner() As String
            Get
                Return ResourceManager.GetString("BeobachteOrdner", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Bereit() As String
            Get
                Return ResourceManager.GetString("Bereit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BildDekodieren() As String
            Get
                Return ResourceManager.GetString("BildDekodieren", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BilderOk() As String
            Get
                Return ResourceManager.GetString("BilderOk", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BildOeffnen() As String
            Get
                Return ResourceManager.GetString("BildOeffnen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BisAnschlag() As String
            Get
                Return ResourceManager.GetString("BisAnschlag", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BitteSync() As String
            Get
                Return ResourceManager.GetString("BitteSync", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckOptions() As String
            Get
                Return ResourceManager.GetString("CheckOptions", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DateiEigenschaften() As String
            Get
                Return ResourceManager.GetString("DateiEigenschaften", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DateiformatNichtUnterstuetzt() As String
            Get
                Return ResourceManager.GetString("DateiformatNichtUnterstuetzt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DateiLeer() As String
            Get
                Return ResourceManager.GetString("DateiLeer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DateiName() As String
            Get
                Return ResourceManager.GetString("DateiName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DateinameFehlt() As String
            Get
                Return ResourceManager.GetString("DateinameFehlt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DateiNichtGesichert() As String
            Get
                Return ResourceManager.GetString("DateiNichtGesichert", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DateiNichtOffen() As String
            Get
                Return ResourceManager.GetString("DateiNichtOffen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DateiNichtVorhanden() As String
            Get
                Return ResourceManager.GetString("DateiNichtVorhanden", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DateiOffen() As String
            Get
                Return ResourceManager.GetString("DateiOffen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DatenGesichert() As String
            Get
                Return ResourceManager.GetString("DatenGesichert", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Dist() As String
            Get
                Return ResourceManager.GetString("Dist", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DslrAufnahme() As String
            Get
                Return ResourceManager.GetString("DslrAufnahme", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DslrBeenden() As String
            Get
                Return ResourceManager.GetString("DslrBeenden", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DslrBeendet() As String
            Get
                Return ResourceManager.GetString("DslrBeendet", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DslrRausch() As String
            Get
                Return ResourceManager.GetString("DslrRausch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DslrSichern() As String
            Get
                Return ResourceManager.GetString("DslrSichern", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DunkelbildFormat() As String
            Get
                Return ResourceManager.GetString("DunkelbildFormat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EinstellungenAuszugPruefen() As String
            Get
                Return ResourceManager.GetString("EinstellungenAuszugPruefen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Erde() As String
            Get
                Return ResourceManager.GetString("Erde", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErgebnisUebernehmen() As String
            Get
                Return ResourceManager.GetString("ErgebnisUebernehmen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fehler() As String
            Get
                Return ResourceManager.GetString("Fehler", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FehlerAufbereitungDaten() As String
            Get
                Return ResourceManager.GetString("FehlerAufbereitungDaten", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FehlerOpenFile() As String
            Get
                Return ResourceManager.GetString("FehlerOpenFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FilterBild() As String
            Get
                Return ResourceManager.GetString("FilterBild", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FilterDark() As String
            Get
                Return ResourceManager.GetString("FilterDark", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fokus() As String
            Get
                Return ResourceManager.GetString("Fokus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FokusEinstellen() As String
            Get
                Return ResourceManager.GetString("FokusEinstellen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FokusradDrehen() As String
            Get
                Return ResourceManager.GetString("FokusradDrehen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FokusradNullStellung() As String
            Get
                Return ResourceManager.GetString("FokusradNullStellung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FokussierenAuf() As String
            Get
                Return ResourceManager.GetString("FokussierenAuf", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fokussiert() As String
            Get
                Return ResourceManager.GetString("Fokussiert", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FokusVerschieden() As String
            Get
                Return ResourceManager.GetString("FokusVerschieden", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormAuszugText() As String
            Get
                Return ResourceManager.GetString("FormAuszugText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormFokuspunktB_DeleteItemText() As String
            Get
                Return ResourceManager.GetString("FormFokuspunktB_DeleteItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormFokuspunktB_OkText() As String
            Get
                Return ResourceManager.GetString("FormFokuspunktB_OkText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormFokuspunktCancelText() As String
            Get
                Return ResourceManager.GetString("FormFokuspunktCancelText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormFokuspunktLabel1Text() As String
            Get
                Return ResourceManager.GetString("FormFokuspunktLabel1Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormFokuspunktLabel2Text() As String
            Get
                Return ResourceManager.GetString("FormFokuspunktLabel2Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormFokuspunktLabel3Text() As String
            Get
                Return ResourceManager.GetString("FormFokuspunktLabel3Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormFokuspunktLabel4Text() As String
            Get
                Return ResourceManager.GetString("FormFokuspunktLabel4Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormFokuspunktLabel5Text() As String
            Get
                Return ResourceManager.GetString("FormFokuspunktLabel5Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormFokuspunktLabel6Text() As String
            Get
                Return ResourceManager.GetString("FormFokuspunktLabel6Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormFokuspunktLabel7Text() As String
            Get
                Return ResourceManager.GetString("FormFokuspunktLabel7Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormFokuspunktText() As String
            Get
                Return ResourceManager.GetString("FormFokuspunktText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogAct() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogAct", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogBar() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogBar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogCam() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogCam", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogCom() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogCom", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogDat() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogDat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogExp() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogExp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogFil() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogFil", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogFoc() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogFoc", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogNEx() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogNEx", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogOri() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogOri", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogPan() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogPan", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogPix() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogPix", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogPoC() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogPoC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogPos() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogPos", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogDgvLogWmd() As String
            Get
                Return ResourceManager.GetString("FormLogDgvLogWmd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogText() As String
            Get
                Return ResourceManager.GetString("FormLogText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogTsCielText() As String
            Get
                Return ResourceManager.GetString("FormLogTsCielText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogTsCielTip() As String
            Get
                Return ResourceManager.GetString("FormLogTsCielTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogTsCloseText() As String
            Get
                Return ResourceManager.GetString("FormLogTsCloseText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogTsCloseTip() As String
            Get
                Return ResourceManager.GetString("FormLogTsCloseTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogTsDeleteItemText() As String
            Get
                Return ResourceManager.GetString("FormLogTsDeleteItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogTsDeleteItemTip() As String
            Get
                Return ResourceManager.GetString("FormLogTsDeleteItemTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogTsOpenText() As String
            Get
                Return ResourceManager.GetString("FormLogTsOpenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogTsOpenTip() As String
            Get
                Return ResourceManager.GetString("FormLogTsOpenTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogTsSkyMapText() As String
            Get
                Return ResourceManager.GetString("FormLogTsSkyMapText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormLogTsSkyMapTip() As String
            Get
                Return ResourceManager.GetString("FormLogTsSkyMapTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptAuszugB_aussenText() As String
            Get
                Return ResourceManager.GetString("FormOptAuszugB_aussenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptAuszugB_innenText() As String
            Get
                Return ResourceManager.GetString("FormOptAuszugB_innenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptAuszugB_OKText() As String
            Get
                Return ResourceManager.GetString("FormOptAuszugB_OKText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptAuszugB_TAText() As String
            Get
                Return ResourceManager.GetString("FormOptAuszugB_TAText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptAuszugB_TIText() As String
            Get
                Return ResourceManager.GetString("FormOptAuszugB_TIText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptAuszugGroupBox1Text() As String
            Get
                Return ResourceManager.GetString("FormOptAuszugGroupBox1Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptAuszugGroupBox2Text() As String
            Get
                Return ResourceManager.GetString("FormOptAuszugGroupBox2Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptAuszugTb1Tip() As String
            Get
                Return ResourceManager.GetString("FormOptAuszugTb1Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptAuszugText() As String
            Get
                Return ResourceManager.GetString("FormOptAuszugText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsB_CancelText() As String
            Get
                Return ResourceManager.GetString("FormOptionsB_CancelText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsB_CancelTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsB_CancelTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsB_DefaultText() As String
            Get
                Return ResourceManager.GetString("FormOptionsB_DefaultText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsB_DefaultTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsB_DefaultTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsB_LoadText() As String
            Get
                Return ResourceManager.GetString("FormOptionsB_LoadText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsB_LoadTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsB_LoadTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsB_OKText() As String
            Get
                Return ResourceManager.GetString("FormOptionsB_OKText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsB_OKTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsB_OKTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsbtSaveText() As String
            Get
                Return ResourceManager.GetString("FormOptionsbtSaveText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsbtSaveTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsbtSaveTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCB_DirectionText() As String
            Get
                Return ResourceManager.GetString("FormOptionsCB_DirectionText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbDcrawBox0() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbDcrawBox0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbDcrawBox1() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbDcrawBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbDcrawBox2() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbDcrawBox2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbDcrawBox3() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbDcrawBox3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbDcrawBox4() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbDcrawBox4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbDcrawBox5() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbDcrawBox5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbDcrawText() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbDcrawText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbDcrawTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbDcrawTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbDslrComPortModeBox1() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbDslrComPortModeBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbDslrComPortModeBox2() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbDslrComPortModeBox2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbDslrComPortModeBox3() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbDslrComPortModeBox3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbDslrComPortModeBox4() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbDslrComPortModeBox4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbDslrPortTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbDslrPortTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbExifText() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbExifText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbExifTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbExifTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbLanguageBox0() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbLanguageBox0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbLanguageBox1() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbLanguageBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbLanguageBox2() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbLanguageBox2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbLanguageBox3() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbLanguageBox3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbMcu8xText() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbMcu8xText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbMcu8xTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbMcu8xTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbModellBox0() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbModellBox0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbModellBox1() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbModellBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbPortDslrBox1() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbPortDslrBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbPortDslrBox2() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbPortDslrBox2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbPortDslrBox3() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbPortDslrBox3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbPortDslrBox4() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbPortDslrBox4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbPortDslrBox5() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbPortDslrBox5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbPortDslrTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbPortDslrTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbPortLzbBox1() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbPortLzbBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbPortLzbBox2() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbPortLzbBox2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbPortLzbBox3() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbPortLzbBox3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbPortLzbBox4() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbPortLzbBox4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionscbPulseGuideText() As String
            Get
                Return ResourceManager.GetString("FormOptionscbPulseGuideText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionscbPulseGuideTip() As String
            Get
                Return ResourceManager.GetString("FormOptionscbPulseGuideTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbWcRawBox0() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbWcRawBox0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbWcRawBox1() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbWcRawBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbWcRawBox2() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbWcRawBox2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbWcRawBox3() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbWcRawBox3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbWcRawBox4() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbWcRawBox4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsCbWcRawTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsCbWcRawTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsGB_LptText() As String
            Get
                Return ResourceManager.GetString("FormOptionsGB_LptText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsGbWebcamLzbText() As String
            Get
                Return ResourceManager.GetString("FormOptionsGbWebcamLzbText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsGroupBox1Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsGroupBox1Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsGroupBox2Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsGroupBox2Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsGroupBox3Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsGroupBox3Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsGroupBox4Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsGroupBox4Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel10Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel10Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel11Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel11Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel12Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel12Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel13Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel13Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel14Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel14Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel15Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel15Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel15Tip() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel15Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel16Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel16Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel17Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel17Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel18Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel18Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel19Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel19Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel1Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel1Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel1Tip() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel1Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel20Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel20Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel20Tip() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel20Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel21Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel21Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel21Tip() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel21Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel22Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel22Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel23Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel23Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel23Tip() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel23Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel24Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel24Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel25Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel25Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel26Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel26Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel27Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel27Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel28Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel28Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel29Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel29Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel2Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel2Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel30Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel30Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel31Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel31Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel31Tip() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel31Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel32Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel32Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel33Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel33Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel3Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel3Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel4Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel4Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel5Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel5Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel6Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel6Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel7Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel7Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel8Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel8Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLabel9Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLabel9Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLbPin1Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLbPin1Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLbPin2Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLbPin2Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLbPin2Tip() As String
            Get
                Return ResourceManager.GetString("FormOptionsLbPin2Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLbPin3Text() As String
            Get
                Return ResourceManager.GetString("FormOptionsLbPin3Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsLbPin3Tip() As String
            Get
                Return ResourceManager.GetString("FormOptionsLbPin3Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsN_PixelDSLRTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsN_PixelDSLRTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsN_PixelKameraTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsN_PixelKameraTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsN_PixelWebcamTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsN_PixelWebcamTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsN_PixelWebcamYTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsN_PixelWebcamYTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsNPinLzbModeTip() As String
            Get
                Return ResourceManager.GetString("FormOptionsNPinLzbModeTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsPortMontBox0() As String
            Get
                Return ResourceManager.GetString("FormOptionsPortMontBox0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsPortMontBox1() As String
            Get
                Return ResourceManager.GetString("FormOptionsPortMontBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsPortMontBox2() As String
            Get
                Return ResourceManager.GetString("FormOptionsPortMontBox2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsPortMontBox3() As String
            Get
                Return ResourceManager.GetString("FormOptionsPortMontBox3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsPortMontBox4() As String
            Get
                Return ResourceManager.GetString("FormOptionsPortMontBox4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsPortMontBox5() As String
            Get
                Return ResourceManager.GetString("FormOptionsPortMontBox5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsPortMontBox6() As String
            Get
                Return ResourceManager.GetString("FormOptionsPortMontBox6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsPortMontBox7() As String
            Get
                Return ResourceManager.GetString("FormOptionsPortMontBox7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsTbKameraText() As String
            Get
                Return ResourceManager.GetString("FormOptionsTbKameraText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionstbSteuerungText() As String
            Get
                Return ResourceManager.GetString("FormOptionstbSteuerungText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionstbTeleskopText() As String
            Get
                Return ResourceManager.GetString("FormOptionstbTeleskopText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormOptionsText() As String
            Get
                Return ResourceManager.GetString("FormOptionsText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormPecLogBPecCloseText() As String
            Get
                Return ResourceManager.GetString("FormPecLogBPecCloseText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormPecLogBPecStartText() As String
            Get
                Return ResourceManager.GetString("FormPecLogBPecStartText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormPecLogLabel1Text() As String
            Get
                Return ResourceManager.GetString("FormPecLogLabel1Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormPecLogLabel2Text() As String
            Get
                Return ResourceManager.GetString("FormPecLogLabel2Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormPecLogLabel4Text() As String
            Get
                Return ResourceManager.GetString("FormPecLogLabel4Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormPecLogLabel5Text() As String
            Get
                Return ResourceManager.GetString("FormPecLogLabel5Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormPecLogLabel6Text() As String
            Get
                Return ResourceManager.GetString("FormPecLogLabel6Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormPecLogLabel7Text() As String
            Get
                Return ResourceManager.GetString("FormPecLogLabel7Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormPecLogLabel8Text() As String
            Get
                Return ResourceManager.GetString("FormPecLogLabel8Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormPecLogLabel9Text() As String
            Get
                Return ResourceManager.GetString("FormPecLogLabel9Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormPecLogNPecIntervallTip() As String
            Get
                Return ResourceManager.GetString("FormPecLogNPecIntervallTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormPecLogText() As String
            Get
                Return ResourceManager.GetString("FormPecLogText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBBarlowText() As String
            Get
                Return ResourceManager.GetString("FormWebcamBBarlowText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBBarlowTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamBBarlowTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBDarkText() As String
            Get
                Return ResourceManager.GetString("FormWebcamBDarkText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBDarkTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamBDarkTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBearbeitenToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("FormWebcamBearbeitenToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBeendenToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("FormWebcamBeendenToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBFadenkreuzText() As String
            Get
                Return ResourceManager.GetString("FormWebcamBFadenkreuzText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBFadenkreuzTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamBFadenkreuzTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBFokushilfeText() As String
            Get
                Return ResourceManager.GetString("FormWebcamBFokushilfeText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBFokushilfeTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamBFokushilfeTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBGetNextPicTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamBGetNextPicTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBGetPrevPicTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamBGetPrevPicTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBSuchenBeendenText() As String
            Get
                Return ResourceManager.GetString("FormWebcamBSuchenBeendenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBSuchenBeendenTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamBSuchenBeendenTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBSuchenText() As String
            Get
                Return ResourceManager.GetString("FormWebcamBSuchenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBSuchenTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamBSuchenTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBVideoquelleText() As String
            Get
                Return ResourceManager.GetString("FormWebcamBVideoquelleText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBVideoquelleTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamBVideoquelleTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBWebcamText() As String
            Get
                Return ResourceManager.GetString("FormWebcamBWebcamText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBWebcamTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamBWebcamTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamBZoomTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamBZoomTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamDateiToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("FormWebcamDateiToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamExtrasToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("FormWebcamExtrasToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamLabel2Text() As String
            Get
                Return ResourceManager.GetString("FormWebcamLabel2Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamLbDeklinationText() As String
            Get
                Return ResourceManager.GetString("FormWebcamLbDeklinationText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamLBrennweiteText() As String
            Get
                Return ResourceManager.GetString("FormWebcamLBrennweiteText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamLBrennweiteTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamLBrennweiteTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMAktuellesBildAlsDunkelbildVerwendenText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMAktuellesBildAlsDunkelbildVerwendenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMAnzeigeText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMAnzeigeText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMBarlowText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMBarlowText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMBeobachtenText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMBeobachtenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMDeleteImageText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMDeleteImageText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMDslrExtText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMDslrExtText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMDunkelbildabzugAktivText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMDunkelbildabzugAktivText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMDunkelbildLadenText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMDunkelbildLadenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMDunkelbildText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMDunkelbildText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMFadenkreuzText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMFadenkreuzText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMFokushilfeText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMFokushilfeText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMGetNextPicText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMGetNextPicText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMGetPrevPicText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMGetPrevPicText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMOpenText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMOpenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMSpeichernText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMSpeichernText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMSpeichernunterText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMSpeichernunterText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMSuchenBeendenText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMSuchenBeendenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMSuchenText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMSuchenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMVideoformatText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMVideoformatText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMVideokomprimierungText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMVideokomprimierungText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMVideoquelleText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMVideoquelleText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMWebcamExtText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMWebcamExtText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMWebcamText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMWebcamText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamMZoomText() As String
            Get
                Return ResourceManager.GetString("FormWebcamMZoomText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamNBrennweiteTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamNBrennweiteTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamNDeklinationTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamNDeklinationTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamNPixelTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamNPixelTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamPbWebcamTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamPbWebcamTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamText() As String
            Get
                Return ResourceManager.GetString("FormWebcamText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamTssDeklinationText() As String
            Get
                Return ResourceManager.GetString("FormWebcamTssDeklinationText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamTssDeklinationTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamTssDeklinationTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamTssDistanzText() As String
            Get
                Return ResourceManager.GetString("FormWebcamTssDistanzText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamTssDistanzTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamTssDistanzTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamTssFpsTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamTssFpsTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamTssGuideDecTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamTssGuideDecTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamTssGuideRaTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamTssGuideRaTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamTssLumTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamTssLumTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamTssRektaszensionText() As String
            Get
                Return ResourceManager.GetString("FormWebcamTssRektaszensionText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamTssRektaszensionTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamTssRektaszensionTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamTssZielText() As String
            Get
                Return ResourceManager.GetString("FormWebcamTssZielText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormWebcamTssZielTip() As String
            Get
                Return ResourceManager.GetString("FormWebcamTssZielTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Frage() As String
            Get
                Return ResourceManager.GetString("Frage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GeschwindigkeitUebernommen() As String
            Get
                Return ResourceManager.GetString("GeschwindigkeitUebernommen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Getrennt() As String
            Get
                Return ResourceManager.GetString("Getrennt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Helpmain() As String
            Get
                Return ResourceManager.GetString("Helpmain", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property HilfeNichtGefunden() As String
            Get
                Return ResourceManager.GetString("HilfeNichtGefunden", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Hintergrund() As String
            Get
                Return ResourceManager.GetString("Hintergrund", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Hinweis() As String
            Get
                Return ResourceManager.GetString("Hinweis", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Information() As String
            Get
                Return ResourceManager.GetString("Information", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Kamera1() As String
            Get
                Return ResourceManager.GetString("Kamera1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Kamera2() As String
            Get
                Return ResourceManager.GetString("Kamera2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KeineNeueDatei() As String
            Get
                Return ResourceManager.GetString("KeineNeueDatei", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KeineVerbindung() As String
            Get
                Return ResourceManager.GetString("KeineVerbindung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KeinUpdate() As String
            Get
                Return ResourceManager.GetString("KeinUpdate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KlickNavigation() As String
            Get
                Return ResourceManager.GetString("KlickNavigation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LangRestart() As String
            Get
                Return ResourceManager.GetString("LangRestart", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Logbuch() As String
            Get
                Return ResourceManager.GetString("Logbuch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Lx200Getrennt() As String
            Get
                Return ResourceManager.GetString("Lx200Getrennt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformAnzeigeDesAuszugsToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("MainformAnzeigeDesAuszugsToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_CancelText() As String
            Get
                Return ResourceManager.GetString("MainformB_CancelText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_ETip() As String
            Get
                Return ResourceManager.GetString("MainformB_ETip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_FminusText() As String
            Get
                Return ResourceManager.GetString("MainformB_FminusText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_FminusTip() As String
            Get
                Return ResourceManager.GetString("MainformB_FminusTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_FocusInTip() As String
            Get
                Return ResourceManager.GetString("MainformB_FocusInTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_FocusOutTip() As String
            Get
                Return ResourceManager.GetString("MainformB_FocusOutTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_FocusSaveAsText() As String
            Get
                Return ResourceManager.GetString("MainformB_FocusSaveAsText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_FocusSaveAsTip() As String
            Get
                Return ResourceManager.GetString("MainformB_FocusSaveAsTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_FocusSaveText() As String
            Get
                Return ResourceManager.GetString("MainformB_FocusSaveText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_FocusStopText() As String
            Get
                Return ResourceManager.GetString("MainformB_FocusStopText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_FocusStopTip() As String
            Get
                Return ResourceManager.GetString("MainformB_FocusStopTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_FplusText() As String
            Get
                Return ResourceManager.GetString("MainformB_FplusText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_FplusTip() As String
            Get
                Return ResourceManager.GetString("MainformB_FplusTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_GoFocusStopText() As String
            Get
                Return ResourceManager.GetString("MainformB_GoFocusStopText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_GoFocusText() As String
            Get
                Return ResourceManager.GetString("MainformB_GoFocusText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_GoFocusTip() As String
            Get
                Return ResourceManager.GetString("MainformB_GoFocusTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_GuideStopText() As String
            Get
                Return ResourceManager.GetString("MainformB_GuideStopText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_GuideStopTip() As String
            Get
                Return ResourceManager.GetString("MainformB_GuideStopTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_NTip() As String
            Get
                Return ResourceManager.GetString("MainformB_NTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_SpeedText() As String
            Get
                Return ResourceManager.GetString("MainformB_SpeedText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_STip() As String
            Get
                Return ResourceManager.GetString("MainformB_STip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_SyncFocusText() As String
            Get
                Return ResourceManager.GetString("MainformB_SyncFocusText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_SyncFocusTip() As String
            Get
                Return ResourceManager.GetString("MainformB_SyncFocusTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_UmdrehungRausText() As String
            Get
                Return ResourceManager.GetString("MainformB_UmdrehungRausText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_UmdrehungReinText() As String
            Get
                Return ResourceManager.GetString("MainformB_UmdrehungReinText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformB_WTip() As String
            Get
                Return ResourceManager.GetString("MainformB_WTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBDslrSerieStartText() As String
            Get
                Return ResourceManager.GetString("MainformBDslrSerieStartText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBeendenToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("MainformBeendenToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBLetzteTip() As String
            Get
                Return ResourceManager.GetString("MainformBLetzteTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBLogText() As String
            Get
                Return ResourceManager.GetString("MainformBLogText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBLogTip() As String
            Get
                Return ResourceManager.GetString("MainformBLogTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBPlanetariumText() As String
            Get
                Return ResourceManager.GetString("MainformBPlanetariumText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBPlanetariumTip() As String
            Get
                Return ResourceManager.GetString("MainformBPlanetariumTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBUpdateCheckText() As String
            Get
                Return ResourceManager.GetString("MainformBUpdateCheckText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBUpdateCheckTip() As String
            Get
                Return ResourceManager.GetString("MainformBUpdateCheckTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBVerbindenText() As String
            Get
                Return ResourceManager.GetString("MainformBVerbindenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBVerbindenTip() As String
            Get
                Return ResourceManager.GetString("MainformBVerbindenTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBVrecPicStartText() As String
            Get
                Return ResourceManager.GetString("MainformBVrecPicStartText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBVRecVidStartText() As String
            Get
                Return ResourceManager.GetString("MainformBVRecVidStartText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBWebcamText() As String
            Get
                Return ResourceManager.GetString("MainformBWebcamText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformBWebcamTip() As String
            Get
                Return ResourceManager.GetString("MainformBWebcamTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_AufrechtText() As String
            Get
                Return ResourceManager.GetString("MainformCB_AufrechtText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_AufrechtTip() As String
            Get
                Return ResourceManager.GetString("MainformCB_AufrechtTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_EWText() As String
            Get
                Return ResourceManager.GetString("MainformCB_EWText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_EWTip() As String
            Get
                Return ResourceManager.GetString("MainformCB_EWTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_GuideSpeedBox0() As String
            Get
                Return ResourceManager.GetString("MainformCB_GuideSpeedBox0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_GuideSpeedBox1() As String
            Get
                Return ResourceManager.GetString("MainformCB_GuideSpeedBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_GuideSpeedBox2() As String
            Get
                Return ResourceManager.GetString("MainformCB_GuideSpeedBox2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_GuideSpeedBox3() As String
            Get
                Return ResourceManager.GetString("MainformCB_GuideSpeedBox3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_GuideSpeedText() As String
            Get
                Return ResourceManager.GetString("MainformCB_GuideSpeedText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_TrackspeedBox0() As String
            Get
                Return ResourceManager.GetString("MainformCB_TrackspeedBox0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_TrackspeedBox1() As String
            Get
                Return ResourceManager.GetString("MainformCB_TrackspeedBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_TrackspeedBox2() As String
            Get
                Return ResourceManager.GetString("MainformCB_TrackspeedBox2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_TrackspeedBox3() As String
            Get
                Return ResourceManager.GetString("MainformCB_TrackspeedBox3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCB_TrackspeedText() As String
            Get
                Return ResourceManager.GetString("MainformCB_TrackspeedText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCBDrehungText() As String
            Get
                Return ResourceManager.GetString("MainformCBDrehungText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCBDrehungTip() As String
            Get
                Return ResourceManager.GetString("MainformCBDrehungTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbDslrBox0() As String
            Get
                Return ResourceManager.GetString("MainformCbDslrBox0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbDslrBox1() As String
            Get
                Return ResourceManager.GetString("MainformCbDslrBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbDslrBox2() As String
            Get
                Return ResourceManager.GetString("MainformCbDslrBox2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbDslrBox3() As String
            Get
                Return ResourceManager.GetString("MainformCbDslrBox3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbDslrBox4() As String
            Get
                Return ResourceManager.GetString("MainformCbDslrBox4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbDslrBox5() As String
            Get
                Return ResourceManager.GetString("MainformCbDslrBox5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbDslrBox6() As String
            Get
                Return ResourceManager.GetString("MainformCbDslrBox6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbDslrRauschText() As String
            Get
                Return ResourceManager.GetString("MainformCbDslrRauschText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbDslrSpiegelText() As String
            Get
                Return ResourceManager.GetString("MainformCbDslrSpiegelText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbGraphDeText() As String
            Get
                Return ResourceManager.GetString("MainformCbGraphDeText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbGraphDeTip() As String
            Get
                Return ResourceManager.GetString("MainformCbGraphDeTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbGuideExactText() As String
            Get
                Return ResourceManager.GetString("MainformCbGuideExactText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbIntellyText() As String
            Get
                Return ResourceManager.GetString("MainformCbIntellyText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbLzbText() As String
            Get
                Return ResourceManager.GetString("MainformCbLzbText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbPanoBox0() As String
            Get
                Return ResourceManager.GetString("MainformCbPanoBox0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbPanoBox1() As String
            Get
                Return ResourceManager.GetString("MainformCbPanoBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbPanoBox2() As String
            Get
                Return ResourceManager.GetString("MainformCbPanoBox2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbPanoBox3() As String
            Get
                Return ResourceManager.GetString("MainformCbPanoBox3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbPanoBox4() As String
            Get
                Return ResourceManager.GetString("MainformCbPanoBox4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbPanoBox5() As String
            Get
                Return ResourceManager.GetString("MainformCbPanoBox5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbPanoBox6() As String
            Get
                Return ResourceManager.GetString("MainformCbPanoBox6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbPanoBox7() As String
            Get
                Return ResourceManager.GetString("MainformCbPanoBox7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbPanoBox8() As String
            Get
                Return ResourceManager.GetString("MainformCbPanoBox8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbPanoStartPosBox0() As String
            Get
                Return ResourceManager.GetString("MainformCbPanoStartPosBox0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbPanoStartPosBox1() As String
            Get
                Return ResourceManager.GetString("MainformCbPanoStartPosBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbPanoStartPosBox2() As String
            Get
                Return ResourceManager.GetString("MainformCbPanoStartPosBox2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbPanoStartPosTip() As String
            Get
                Return ResourceManager.GetString("MainformCbPanoStartPosTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbVrecExtBox0() As String
            Get
                Return ResourceManager.GetString("MainformCbVrecExtBox0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbVrecExtBox1() As String
            Get
                Return ResourceManager.GetString("MainformCbVrecExtBox1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbVrecExtBox2() As String
            Get
                Return ResourceManager.GetString("MainformCbVrecExtBox2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbVrecExtBox3() As String
            Get
                Return ResourceManager.GetString("MainformCbVrecExtBox3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCbVrecExtTip() As String
            Get
                Return ResourceManager.GetString("MainformCbVrecExtTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCmGoFocusText() As String
            Get
                Return ResourceManager.GetString("MainformCmGoFocusText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCmSelectText() As String
            Get
                Return ResourceManager.GetString("MainformCmSelectText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformCmSyncFocusText() As String
            Get
                Return ResourceManager.GetString("MainformCmSyncFocusText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformDateiToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("MainformDateiToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformDruckenToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("MainformDruckenToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformExtrasToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("MainformExtrasToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformFocuspointsText() As String
            Get
                Return ResourceManager.GetString("MainformFocuspointsText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformGB_FokusImpulsText() As String
            Get
                Return ResourceManager.GetString("MainformGB_FokusImpulsText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformGb_GuideText() As String
            Get
                Return ResourceManager.GetString("MainformGb_GuideText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformGB_PositionText() As String
            Get
                Return ResourceManager.GetString("MainformGB_PositionText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformGbDslrSerieText() As String
            Get
                Return ResourceManager.GetString("MainformGbDslrSerieText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformGbGuidingText() As String
            Get
                Return ResourceManager.GetString("MainformGbGuidingText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformGbPanoText() As String
            Get
                Return ResourceManager.GetString("MainformGbPanoText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformGbVRecPicsText() As String
            Get
                Return ResourceManager.GetString("MainformGbVRecPicsText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformGbVRecVideosText() As String
            Get
                Return ResourceManager.GetString("MainformGbVRecVideosText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformGroupBox2Text() As String
            Get
                Return ResourceManager.GetString("MainformGroupBox2Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformGroupBox3Text() As String
            Get
                Return ResourceManager.GetString("MainformGroupBox3Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformHilfeToolStripButtonText() As String
            Get
                Return ResourceManager.GetString("MainformHilfeToolStripButtonText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformHilfeToolStripButtonTip() As String
            Get
                Return ResourceManager.GetString("MainformHilfeToolStripButtonTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformHilfeToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("MainformHilfeToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformInfoToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("MainformInfoToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformInhaltToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("MainformInhaltToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel10Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel10Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel10Tip() As String
            Get
                Return ResourceManager.GetString("MainformLabel10Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel11Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel11Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel12Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel12Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel13Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel13Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel14Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel14Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel15Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel15Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel16Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel16Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel17Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel17Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel17Tip() As String
            Get
                Return ResourceManager.GetString("MainformLabel17Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel18Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel18Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel1Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel1Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel20Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel20Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel21Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel21Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel22Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel22Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel23Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel23Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel24Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel24Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel25Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel25Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel27Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel27Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel28Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel28Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel29Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel29Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel2Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel2Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel30Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel30Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel30Tip() As String
            Get
                Return ResourceManager.GetString("MainformLabel30Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel31Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel31Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel31Tip() As String
            Get
                Return ResourceManager.GetString("MainformLabel31Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel32Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel32Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel32Tip() As String
            Get
                Return ResourceManager.GetString("MainformLabel32Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel33Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel33Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel34Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel34Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel35Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel35Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel35Tip() As String
            Get
                Return ResourceManager.GetString("MainformLabel35Tip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel36Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel36Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel37Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel37Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel3Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel3Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel4Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel4Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel5Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel5Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel6Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel6Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel7Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel7Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel8Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel8Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLabel9Text() As String
            Get
                Return ResourceManager.GetString("MainformLabel9Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLbAbweichungText() As String
            Get
                Return ResourceManager.GetString("MainformLbAbweichungText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLbDslrShowText() As String
            Get
                Return ResourceManager.GetString("MainformLbDslrShowText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLbExifTitelText() As String
            Get
                Return ResourceManager.GetString("MainformLbExifTitelText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLbExifTitelTip() As String
            Get
                Return ResourceManager.GetString("MainformLbExifTitelTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLbFocusText() As String
            Get
                Return ResourceManager.GetString("MainformLbFocusText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLSecText() As String
            Get
                Return ResourceManager.GetString("MainformLSecText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLSecTip() As String
            Get
                Return ResourceManager.GetString("MainformLSecTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLV_FokuspunkteAdapter() As String
            Get
                Return ResourceManager.GetString("MainformLV_FokuspunkteAdapter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLV_FokuspunkteBarlow() As String
            Get
                Return ResourceManager.GetString("MainformLV_FokuspunkteBarlow", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLV_FokuspunkteBemerkung() As String
            Get
                Return ResourceManager.GetString("MainformLV_FokuspunkteBemerkung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLV_FokuspunkteFokuspunkt() As String
            Get
                Return ResourceManager.GetString("MainformLV_FokuspunkteFokuspunkt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLV_FokuspunkteOkular() As String
            Get
                Return ResourceManager.GetString("MainformLV_FokuspunkteOkular", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLV_FokuspunkteSkala() As String
            Get
                Return ResourceManager.GetString("MainformLV_FokuspunkteSkala", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformLV_FokuspunkteTip() As String
            Get
                Return ResourceManager.GetString("MainformLV_FokuspunkteTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformM_NotizText() As String
            Get
                Return ResourceManager.GetString("MainformM_NotizText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMAnschlagText() As String
            Get
                Return ResourceManager.GetString("MainformMAnschlagText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMAnzeigeText() As String
            Get
                Return ResourceManager.GetString("MainformMAnzeigeText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMBearbeitenText() As String
            Get
                Return ResourceManager.GetString("MainformMBearbeitenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMDunkelText() As String
            Get
                Return ResourceManager.GetString("MainformMDunkelText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMEigenschaftenText() As String
            Get
                Return ResourceManager.GetString("MainformMEigenschaftenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformmForumText() As String
            Get
                Return ResourceManager.GetString("MainformmForumText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMKamera2Text() As String
            Get
                Return ResourceManager.GetString("MainformMKamera2Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMLetzteAusrichtungRückText() As String
            Get
                Return ResourceManager.GetString("MainformMLetzteAusrichtungRückText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMLogText() As String
            Get
                Return ResourceManager.GetString("MainformMLogText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMNeueVersionText() As String
            Get
                Return ResourceManager.GetString("MainformMNeueVersionText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMParkenText() As String
            Get
                Return ResourceManager.GetString("MainformMParkenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMPecAktivText() As String
            Get
                Return ResourceManager.GetString("MainformMPecAktivText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMPecLogText() As String
            Get
                Return ResourceManager.GetString("MainformMPecLogText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMPecNeuText() As String
            Get
                Return ResourceManager.GetString("MainformMPecNeuText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMPecPaddleStatusText() As String
            Get
                Return ResourceManager.GetString("MainformMPecPaddleStatusText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMPecStoppText() As String
            Get
                Return ResourceManager.GetString("MainformMPecStoppText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMPecText() As String
            Get
                Return ResourceManager.GetString("MainformMPecText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMPecTrainingText() As String
            Get
                Return ResourceManager.GetString("MainformMPecTrainingText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMPecVerbessernText() As String
            Get
                Return ResourceManager.GetString("MainformMPecVerbessernText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMPlanetariumText() As String
            Get
                Return ResourceManager.GetString("MainformMPlanetariumText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformmPortMonitorText() As String
            Get
                Return ResourceManager.GetString("MainformmPortMonitorText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformmSettingsLoadText() As String
            Get
                Return ResourceManager.GetString("MainformmSettingsLoadText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformmSettingsSaveText() As String
            Get
                Return ResourceManager.GetString("MainformmSettingsSaveText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMSkyMapText() As String
            Get
                Return ResourceManager.GetString("MainformMSkyMapText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformMWebcamText() As String
            Get
                Return ResourceManager.GetString("MainformMWebcamText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformN_GuidePulseTip() As String
            Get
                Return ResourceManager.GetString("MainformN_GuidePulseTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformN_GuideWidthTip() As String
            Get
                Return ResourceManager.GetString("MainformN_GuideWidthTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformNDriftRaTip() As String
            Get
                Return ResourceManager.GetString("MainformNDriftRaTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformNDslrSaveTimeTip() As String
            Get
                Return ResourceManager.GetString("MainformNDslrSaveTimeTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformNDslrTimeTip() As String
            Get
                Return ResourceManager.GetString("MainformNDslrTimeTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformNeuToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("MainformNeuToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformNGuideFactorDecTip() As String
            Get
                Return ResourceManager.GetString("MainformNGuideFactorDecTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformNGuideFactorRaTip() As String
            Get
                Return ResourceManager.GetString("MainformNGuideFactorRaTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformNGuideRadiusTip() As String
            Get
                Return ResourceManager.GetString("MainformNGuideRadiusTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformNGuideSkalaTip() As String
            Get
                Return ResourceManager.GetString("MainformNGuideSkalaTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformNGuideTolDecTip() As String
            Get
                Return ResourceManager.GetString("MainformNGuideTolDecTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformNGuideTolRaTip() As String
            Get
                Return ResourceManager.GetString("MainformNGuideTolRaTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformNLzbTimeTip() As String
            Get
                Return ResourceManager.GetString("MainformNLzbTimeTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformNPanoOverlapTip() As String
            Get
                Return ResourceManager.GetString("MainformNPanoOverlapTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformÖffnenToolStripButtonText() As String
            Get
                Return ResourceManager.GetString("MainformÖffnenToolStripButtonText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformÖffnenToolStripButtonTip() As String
            Get
                Return ResourceManager.GetString("MainformÖffnenToolStripButtonTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformÖffnenToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("MainformÖffnenToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformOptionenToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("MainformOptionenToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformPanelFocusTip() As String
            Get
                Return ResourceManager.GetString("MainformPanelFocusTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformPanelGuideTip() As String
            Get
                Return ResourceManager.GetString("MainformPanelGuideTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformPB_FocuspositionTip() As String
            Get
                Return ResourceManager.GetString("MainformPB_FocuspositionTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformPB_FocusTip() As String
            Get
                Return ResourceManager.GetString("MainformPB_FocusTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformPbGuideTip() As String
            Get
                Return ResourceManager.GetString("MainformPbGuideTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformRbGuideExactText() As String
            Get
                Return ResourceManager.GetString("MainformRbGuideExactText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformRbGuideOffText() As String
            Get
                Return ResourceManager.GetString("MainformRbGuideOffText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformSpeedText() As String
            Get
                Return ResourceManager.GetString("MainformSpeedText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformSpeedTip() As String
            Get
                Return ResourceManager.GetString("MainformSpeedTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformSpeichernToolStripButtonText() As String
            Get
                Return ResourceManager.GetString("MainformSpeichernToolStripButtonText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformSpeichernToolStripButtonTip() As String
            Get
                Return ResourceManager.GetString("MainformSpeichernToolStripButtonTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformSpeichernToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("MainformSpeichernToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformSpeichernunterToolStripMenuItemText() As String
            Get
                Return ResourceManager.GetString("MainformSpeichernunterToolStripMenuItemText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTbDslrGbZeitTip() As String
            Get
                Return ResourceManager.GetString("MainformTbDslrGbZeitTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTbDslrTotalTip() As String
            Get
                Return ResourceManager.GetString("MainformTbDslrTotalTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTbVrecFolderTip() As String
            Get
                Return ResourceManager.GetString("MainformTbVrecFolderTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformText() As String
            Get
                Return ResourceManager.GetString("MainformText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTP_FocusText() As String
            Get
                Return ResourceManager.GetString("MainformTP_FocusText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTP_FocusTip() As String
            Get
                Return ResourceManager.GetString("MainformTP_FocusTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTpAufnahmeText() As String
            Get
                Return ResourceManager.GetString("MainformTpAufnahmeText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTpAufnahmeTip() As String
            Get
                Return ResourceManager.GetString("MainformTpAufnahmeTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTPDslrText() As String
            Get
                Return ResourceManager.GetString("MainformTPDslrText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTPGuideText() As String
            Get
                Return ResourceManager.GetString("MainformTPGuideText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTPGuideTip() As String
            Get
                Return ResourceManager.GetString("MainformTPGuideTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTS_TrennenText() As String
            Get
                Return ResourceManager.GetString("MainformTS_TrennenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTS_VerbindenText() As String
            Get
                Return ResourceManager.GetString("MainformTS_VerbindenText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTSB_AnschlagText() As String
            Get
                Return ResourceManager.GetString("MainformTSB_AnschlagText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTSB_AnschlagTip() As String
            Get
                Return ResourceManager.GetString("MainformTSB_AnschlagTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTSB_NeuText() As String
            Get
                Return ResourceManager.GetString("MainformTSB_NeuText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTSB_NeuTip() As String
            Get
                Return ResourceManager.GetString("MainformTSB_NeuTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTSB_NotizText() As String
            Get
                Return ResourceManager.GetString("MainformTSB_NotizText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTSB_NotizTip() As String
            Get
                Return ResourceManager.GetString("MainformTSB_NotizTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTSM_AuszugText() As String
            Get
                Return ResourceManager.GetString("MainformTSM_AuszugText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTSS_SynchroTip() As String
            Get
                Return ResourceManager.GetString("MainformTSS_SynchroTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTssDecText() As String
            Get
                Return ResourceManager.GetString("MainformTssDecText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTssDecTip() As String
            Get
                Return ResourceManager.GetString("MainformTssDecTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTssRaText() As String
            Get
                Return ResourceManager.GetString("MainformTssRaText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainformTssRaTip() As String
            Get
                Return ResourceManager.GetString("MainformTssRaTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MessungAbgebrochen() As String
            Get
                Return ResourceManager.GetString("MessungAbgebrochen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MessungBeendet() As String
            Get
                Return ResourceManager.GetString("MessungBeendet", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MessungS1() As String
            Get
                Return ResourceManager.GetString("MessungS1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MessungS2() As String
            Get
                Return ResourceManager.GetString("MessungS2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MessungStart() As String
            Get
                Return ResourceManager.GetString("MessungStart", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MessungUebernehmen() As String
            Get
                Return ResourceManager.GetString("MessungUebernehmen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mond() As String
            Get
                Return ResourceManager.GetString("Mond", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mondkorrektur() As String
            Get
                Return ResourceManager.GetString("Mondkorrektur", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MontierungGeparkt() As String
            Get
                Return ResourceManager.GetString("MontierungGeparkt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsecRaus() As String
            Get
                Return ResourceManager.GetString("MsecRaus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsecRein() As String
            Get
                Return ResourceManager.GetString("MsecRein", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgDeleteItem() As String
            Get
                Return ResourceManager.GetString("MsgDeleteItem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgDslrOrdnerFehlt() As String
            Get
                Return ResourceManager.GetString("MsgDslrOrdnerFehlt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NeueDatei() As String
            Get
                Return ResourceManager.GetString("NeueDatei", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Neustart() As String
            Get
                Return ResourceManager.GetString("Neustart", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NichtSync() As String
            Get
                Return ResourceManager.GetString("NichtSync", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NullstellungEingestellt() As String
            Get
                Return ResourceManager.GetString("NullstellungEingestellt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OkulardatenSichern() As String
            Get
                Return ResourceManager.GetString("OkulardatenSichern", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OkularEingeben() As String
            Get
                Return ResourceManager.GetString("OkularEingeben", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OkularGeloescht() As String
            Get
                Return ResourceManager.GetString("OkularGeloescht", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OkularLoeschen() As String
            Get
                Return ResourceManager.GetString("OkularLoeschen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OkularNichtAufgenommen() As String
            Get
                Return ResourceManager.GetString("OkularNichtAufgenommen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Parken() As String
            Get
                Return ResourceManager.GetString("Parken", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pause() As String
            Get
                Return ResourceManager.GetString("Pause", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PecEnde() As String
            Get
                Return ResourceManager.GetString("PecEnde", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PinDoppelt() As String
            Get
                Return ResourceManager.GetString("PinDoppelt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PlanetariumNichtGefunden() As String
            Get
                Return ResourceManager.GetString("PlanetariumNichtGefunden", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PortFehlt() As String
            Get
                Return ResourceManager.GetString("PortFehlt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PositionEingestellt() As String
            Get
                Return ResourceManager.GetString("PositionEingestellt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProblemDcraw() As String
            Get
                Return ResourceManager.GetString("ProblemDcraw", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProblemDslr() As String
            Get
                Return ResourceManager.GetString("ProblemDslr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProblemDslrBeobachten() As String
            Get
                Return ResourceManager.GetString("ProblemDslrBeobachten", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProblemKamera() As String
            Get
                Return ResourceManager.GetString("ProblemKamera", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProblemKameraBeobachten() As String
            Get
                Return ResourceManager.GetString("ProblemKameraBeobachten", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProblemRaw() As String
            Get
                Return ResourceManager.GetString("ProblemRaw", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProblemRawKonvertierung() As String
            Get
                Return ResourceManager.GetString("ProblemRawKonvertierung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProblemRawKonvertierung1() As String
            Get
                Return ResourceManager.GetString("ProblemRawKonvertierung1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProzentAusgefahren() As String
            Get
                Return ResourceManager.GetString("ProzentAusgefahren", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Sonne() As String
            Get
                Return ResourceManager.GetString("Sonne", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Start() As String
            Get
                Return ResourceManager.GetString("Start", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Sterne() As String
            Get
                Return ResourceManager.GetString("Sterne", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SternMarkieren() As String
            Get
                Return ResourceManager.GetString("SternMarkieren", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Stopp() As String
            Get
                Return ResourceManager.GetString("Stopp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SucheAktiv() As String
            Get
                Return ResourceManager.GetString("SucheAktiv", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SucheBeenden() As String
            Get
                Return ResourceManager.GetString("SucheBeenden", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SynchronisiertAuf() As String
            Get
                Return ResourceManager.GetString("SynchronisiertAuf", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Teleskopsteuerung() As String
            Get
                Return ResourceManager.GetString("Teleskopsteuerung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UmdrehungRaus() As String
            Get
                Return ResourceManager.GetString("UmdrehungRaus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UmdrehungRein() As String
            Get
                Return ResourceManager.GetString("UmdrehungRein", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UmrechnungNichtMoeglich() As String
            Get
                Return ResourceManager.GetString("UmrechnungNichtMoeglich", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Verbindung() As String
            Get
                Return ResourceManager.GetString("Verbindung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property VerbindungPruefen() As String
            Get
                Return ResourceManager.GetString("VerbindungPruefen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property VerbindungsversuchLx200() As String
            Get
                Return ResourceManager.GetString("VerbindungsversuchLx200", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property VerbindungWebcamProblem() As String
            Get
                Return ResourceManager.GetString("VerbindungWebcamProblem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Verbunden() As String
            Get
                Return ResourceManager.GetString("Verbunden", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property VorherSichern() As String
            Get
                Return ResourceManager.GetString("VorherSichern", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Warnung() As String
            Get
                Return ResourceManager.GetString("Warnung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WurdeGesichert() As String
            Get
                Return ResourceManager.GetString("WurdeGesichert", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ZeileMarkieren() As String
            Get
                Return ResourceManager.GetString("ZeileMarkieren", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ziel() As String
            Get
                Return ResourceManager.GetString("Ziel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ZielErreicht() As String
            Get
                Return ResourceManager.GetString("ZielErreicht", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
