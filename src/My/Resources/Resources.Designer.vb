Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Fokuspokus.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property addressbooknew() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("addressbooknew", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AnschlagAktivieren() As String
            Get
                Return ResourceManager.GetString("AnschlagAktivieren", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AnschlagAktiviert() As String
            Get
                Return ResourceManager.GetString("AnschlagAktiviert", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AnschlagAn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AnschlagAn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AnschlagAus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AnschlagAus", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AnschlagDeaktivieren() As String
            Get
                Return ResourceManager.GetString("AnschlagDeaktivieren", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AnschlagDeaktiviert() As String
            Get
                Return ResourceManager.GetString("AnschlagDeaktiviert", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AnschlagErreicht() As String
            Get
                Return ResourceManager.GetString("AnschlagErreicht", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Aufgenommen() As String
            Get
                Return ResourceManager.GetString("Aufgenommen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AufnahmeBeendet() As String
            Get
                Return ResourceManager.GetString("AufnahmeBeendet", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AufnahmeGestartet() As String
            Get
                Return ResourceManager.GetString("AufnahmeGestartet", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Ausrichten() As String
            Get
                Return ResourceManager.GetString("Ausrichten", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Auszug() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Auszug", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AuszugDrehenAbbrechen() As String
            Get
                Return ResourceManager.GetString("AuszugDrehenAbbrechen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AuszugRaus() As String
            Get
                Return ResourceManager.GetString("AuszugRaus", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AuszugRein() As String
            Get
                Return ResourceManager.GetString("AuszugRein", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BeobachteOrdner() As String
            Get
                Return ResourceManager.GetString("BeobachteOrdner", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Bereit() As String
            Get
                Return ResourceManager.GetString("Bereit", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BildDekodieren() As String
            Get
                Return ResourceManager.GetString("BildDekodieren", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BilderOk() As String
            Get
                Return ResourceManager.GetString("BilderOk", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BildOeffnen() As String
            Get
                Return ResourceManager.GetString("BildOeffnen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BisAnschlag() As String
            Get
                Return ResourceManager.GetString("BisAnschlag", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property BitteSync() As String
            Get
                Return ResourceManager.GetString("BitteSync", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BtDeleteItem() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BtDeleteItem", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property CartesDuCiel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CartesDuCiel", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property CheckOptions() As String
            Get
                Return ResourceManager.GetString("CheckOptions", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property connect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("connect", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Dark2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dark2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DateiEigenschaften() As String
            Get
                Return ResourceManager.GetString("DateiEigenschaften", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DateiformatNichtUnterstuetzt() As String
            Get
                Return ResourceManager.GetString("DateiformatNichtUnterstuetzt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DateiLeer() As String
            Get
                Return ResourceManager.GetString("DateiLeer", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DateiName() As String
            Get
                Return ResourceManager.GetString("DateiName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DateinameFehlt() As String
            Get
                Return ResourceManager.GetString("DateinameFehlt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DateiNichtGesichert() As String
            Get
                Return ResourceManager.GetString("DateiNichtGesichert", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DateiNichtOffen() As String
            Get
                Return ResourceManager.GetString("DateiNichtOffen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DateiNichtVorhanden() As String
            Get
                Return ResourceManager.GetString("DateiNichtVorhanden", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DateiOffen() As String
            Get
                Return ResourceManager.GetString("DateiOffen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DatenGesichert() As String
            Get
                Return ResourceManager.GetString("DatenGesichert", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property disconnect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("disconnect", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Dist() As String
            Get
                Return ResourceManager.GetString("Dist", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property documentnew() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("documentnew", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property documentopen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("documentopen", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DslrAufnahme() As String
            Get
                Return ResourceManager.GetString("DslrAufnahme", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DslrBeenden() As String
            Get
                Return ResourceManager.GetString("DslrBeenden", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DslrBeendet() As String
            Get
                Return ResourceManager.GetString("DslrBeendet", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DslrRausch() As String
            Get
                Return ResourceManager.GetString("DslrRausch", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DslrSichern() As String
            Get
                Return ResourceManager.GetString("DslrSichern", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property DunkelbildFormat() As String
            Get
                Return ResourceManager.GetString("DunkelbildFormat", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property edit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property EinstellungenAuszugPruefen() As String
            Get
                Return ResourceManager.GetString("EinstellungenAuszugPruefen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Erde() As String
            Get
                Return ResourceManager.GetString("Erde", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ErgebnisUebernehmen() As String
            Get
                Return ResourceManager.GetString("ErgebnisUebernehmen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Fadenkreuz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Fadenkreuz", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Fehler() As String
            Get
                Return ResourceManager.GetString("Fehler", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FehlerAufbereitungDaten() As String
            Get
                Return ResourceManager.GetString("FehlerAufbereitungDaten", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FehlerOpenFile() As String
            Get
                Return ResourceManager.GetString("FehlerOpenFile", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FilterBild() As String
            Get
                Return ResourceManager.GetString("FilterBild", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FilterDark() As String
            Get
                Return ResourceManager.GetString("FilterDark", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Fokus() As String
            Get
                Return ResourceManager.GetString("Fokus", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FokusEinstellen() As String
            Get
                Return ResourceManager.GetString("FokusEinstellen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FokusradDrehen() As String
            Get
                Return ResourceManager.GetString("FokusradDrehen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FokusradNullStellung() As String
            Get
                Return ResourceManager.GetString("FokusradNullStellung", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FokussierenAuf() As String
            Get
                Return ResourceManager.GetString("FokussierenAuf", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Fokussiert() As String
            Get
                Return ResourceManager.GetString("Fokussiert", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property FokusVerschieden() As String
            Get
                Return ResourceManager.GetString("FokusVerschieden", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Frage() As String
            Get
                Return ResourceManager.GetString("Frage", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property GeschwindigkeitUebernommen() As String
            Get
                Return ResourceManager.GetString("GeschwindigkeitUebernommen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Getrennt() As String
            Get
                Return ResourceManager.GetString("Getrennt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Helpmain() As String
            Get
                Return ResourceManager.GetString("Helpmain", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property HilfeNichtGefunden() As String
            Get
                Return ResourceManager.GetString("HilfeNichtGefunden", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Hintergrund() As String
            Get
                Return ResourceManager.GetString("Hintergrund", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Hinweis() As String
            Get
                Return ResourceManager.GetString("Hinweis", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ico_fopen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ico_fopen", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Information() As String
            Get
                Return ResourceManager.GetString("Information", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Kamera1() As String
            Get
                Return ResourceManager.GetString("Kamera1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Kamera2() As String
            Get
                Return ResourceManager.GetString("Kamera2", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property KeineNeueDatei() As String
            Get
                Return ResourceManager.GetString("KeineNeueDatei", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property KeineVerbindung() As String
            Get
                Return ResourceManager.GetString("KeineVerbindung", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property KlickNavigation() As String
            Get
                Return ResourceManager.GetString("KlickNavigation", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property LangRestart() As String
            Get
                Return ResourceManager.GetString("LangRestart", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Logbuch() As String
            Get
                Return ResourceManager.GetString("Logbuch", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Lx200Getrennt() As String
            Get
                Return ResourceManager.GetString("Lx200Getrennt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property magnifier() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("magnifier", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MessungAbgebrochen() As String
            Get
                Return ResourceManager.GetString("MessungAbgebrochen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MessungBeendet() As String
            Get
                Return ResourceManager.GetString("MessungBeendet", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MessungS1() As String
            Get
                Return ResourceManager.GetString("MessungS1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MessungS2() As String
            Get
                Return ResourceManager.GetString("MessungS2", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MessungStart() As String
            Get
                Return ResourceManager.GetString("MessungStart", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MessungUebernehmen() As String
            Get
                Return ResourceManager.GetString("MessungUebernehmen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Mond() As String
            Get
                Return ResourceManager.GetString("Mond", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Mondkorrektur() As String
            Get
                Return ResourceManager.GetString("Mondkorrektur", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Monitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Monitor", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MontierungGeparkt() As String
            Get
                Return ResourceManager.GetString("MontierungGeparkt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MsecRaus() As String
            Get
                Return ResourceManager.GetString("MsecRaus", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MsecRein() As String
            Get
                Return ResourceManager.GetString("MsecRein", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MsgDeleteItem() As String
            Get
                Return ResourceManager.GetString("MsgDeleteItem", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MsgDslrOrdnerFehlt() As String
            Get
                Return ResourceManager.GetString("MsgDslrOrdnerFehlt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MsgKeineOkulare() As String
            Get
                Return ResourceManager.GetString("MsgKeineOkulare", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MSky_Map() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MSky_Map", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NeueDatei() As String
            Get
                Return ResourceManager.GetString("NeueDatei", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Neustart() As String
            Get
                Return ResourceManager.GetString("Neustart", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NichtSync() As String
            Get
                Return ResourceManager.GetString("NichtSync", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NullstellungEingestellt() As String
            Get
                Return ResourceManager.GetString("NullstellungEingestellt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OkulardatenSichern() As String
            Get
                Return ResourceManager.GetString("OkulardatenSichern", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OkularEingeben() As String
            Get
                Return ResourceManager.GetString("OkularEingeben", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OkularGeloescht() As String
            Get
                Return ResourceManager.GetString("OkularGeloescht", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OkularLoeschen() As String
            Get
                Return ResourceManager.GetString("OkularLoeschen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property OkularNichtAufgenommen() As String
            Get
                Return ResourceManager.GetString("OkularNichtAufgenommen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pagination_1_next() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pagination_1_next", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pagination_1_previous() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pagination_1_previous", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Parken() As String
            Get
                Return ResourceManager.GetString("Parken", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Pause() As String
            Get
                Return ResourceManager.GetString("Pause", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property PecEnde() As String
            Get
                Return ResourceManager.GetString("PecEnde", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property PinDoppelt() As String
            Get
                Return ResourceManager.GetString("PinDoppelt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property PlanetariumNichtGefunden() As String
            Get
                Return ResourceManager.GetString("PlanetariumNichtGefunden", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property PortFehlt() As String
            Get
                Return ResourceManager.GetString("PortFehlt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property PositionEingestellt() As String
            Get
                Return ResourceManager.GetString("PositionEingestellt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ProblemDcraw() As String
            Get
                Return ResourceManager.GetString("ProblemDcraw", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ProblemDslr() As String
            Get
                Return ResourceManager.GetString("ProblemDslr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ProblemDslrBeobachten() As String
            Get
                Return ResourceManager.GetString("ProblemDslrBeobachten", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ProblemKamera() As String
            Get
                Return ResourceManager.GetString("ProblemKamera", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ProblemKameraBeobachten() As String
            Get
                Return ResourceManager.GetString("ProblemKameraBeobachten", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ProblemRaw() As String
            Get
                Return ResourceManager.GetString("ProblemRaw", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ProblemRawKonvertierung() As String
            Get
                Return ResourceManager.GetString("ProblemRawKonvertierung", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ProblemRawKonvertierung1() As String
            Get
                Return ResourceManager.GetString("ProblemRawKonvertierung1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ProzentAusgefahren() As String
            Get
                Return ResourceManager.GetString("ProzentAusgefahren", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property settings() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("settings", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Sonne() As String
            Get
                Return ResourceManager.GetString("Sonne", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Start() As String
            Get
                Return ResourceManager.GetString("Start", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Sterne() As String
            Get
                Return ResourceManager.GetString("Sterne", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SternMarkieren() As String
            Get
                Return ResourceManager.GetString("SternMarkieren", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Stopp() As String
            Get
                Return ResourceManager.GetString("Stopp", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Suche0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Suche0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Suche1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Suche1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Suche2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Suche2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Suche3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Suche3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Suche4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Suche4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Suche5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Suche5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Suche6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Suche6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Suche7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Suche7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Suche8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Suche8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Suche9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Suche9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SucheAktiv() As String
            Get
                Return ResourceManager.GetString("SucheAktiv", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SucheBeenden() As String
            Get
                Return ResourceManager.GetString("SucheBeenden", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property SynchronisiertAuf() As String
            Get
                Return ResourceManager.GetString("SynchronisiertAuf", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Teleskopsteuerung() As String
            Get
                Return ResourceManager.GetString("Teleskopsteuerung", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property UmdrehungRaus() As String
            Get
                Return ResourceManager.GetString("UmdrehungRaus", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property UmdrehungRein() As String
            Get
                Return ResourceManager.GetString("UmdrehungRein", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property UmrechnungNichtMoeglich() As String
            Get
                Return ResourceManager.GetString("UmrechnungNichtMoeglich", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property undog() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("undog", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property update_recommended() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("update_recommended", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Verbindung() As String
            Get
                Return ResourceManager.GetString("Verbindung", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property VerbindungPruefen() As String
            Get
                Return ResourceManager.GetString("VerbindungPruefen", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property VerbindungsversuchLx200() As String
            Get
                Return ResourceManager.GetString("VerbindungsversuchLx200", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property VerbindungWebcamProblem() As String
            Get
                Return ResourceManager.GetString("VerbindungWebcamProblem", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Verbunden() As String
            Get
                Return ResourceManager.GetString("Verbunden", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property vid_cam() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vid_cam", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property VorherSichern() As String
            Get
                Return ResourceManager.GetString("VorherSichern", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Warnung() As String
            Get
                Return ResourceManager.GetString("Warnung", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property WurdeGesichert() As String
            Get
                Return ResourceManager.GetString("WurdeGesichert", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ZeileMarkieren() As String
            Get
                Return ResourceManager.GetString("ZeileMarkieren", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Ziel() As String
            Get
                Return ResourceManager.GetString("Ziel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ZielErreicht() As String
            Get
                Return ResourceManager.GetString("ZielErreicht", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
