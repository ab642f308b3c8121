' Translates user-interface text at run time from .resx resources embedded in the assembly. The
' constructor fixes a master language and a foreign language and probes that the foreign resource
' set exists, falling back to English and then to the master language. Text looks up single
' strings, while UiTranslate walks a control tree and rewrites texts, tooltips, menu and tool
' strip items, combo box entries and column headers through TextTranslate. Resource base names are
' the namespace plus ".Langu" plus a two-letter code. FLang is shared state that a failed resource
' load lowers for all later calls.
Imports System.Globalization

Public Class ClLangu
    ''' <summary>
    ''' auto takes the two-letter code of the current UI culture; fr is only accepted as a foreign
    ''' language, and a master language other than de or en is rejected.
    ''' </summary>
    Public Enum Language As Integer
        auto = 0
        de = 1
        en = 2
        fr = 3
    End Enum
    ''' <summary>
    ''' Two-letter code with an upper-case first letter, e.g. "Fr", appended to ".Langu" to name the
    ''' resource set; lowered to English or to MLang when a set can't be loaded.
    ''' </summary>
    Private FLang As String = String.Empty
    ''' <summary>
    ''' Master language code; while FLang equals it, no Langu file is read by TextTranslate. It
    ''' stays empty when an invalid master language is given.
    ''' </summary>
    Private MLang As String = String.Empty
    Private LNameSpace As String
    Private CurToolTip As ToolTip
    ''' <summary>
    ''' Enables the diagnostic message boxes and the clipboard copies of missing keys.
    ''' </summary>
    Private ShowMessage As Boolean = False
    ''' <summary>
    ''' Name of the form passed to UiTranslate, used as the key prefix for all its controls and
    ''' items.
    ''' </summary>
    Private CurFormName As String

    ''' <summary>
    ''' Also the first fallback when a foreign resource set can't be loaded.
    ''' </summary>
    Const English As String = "En"
#Region "New"
    ''' <summary>
    ''' Order matters: the namespace must be known before the probe builds its resource name, and
    ''' MLang must be set before FLang is compared against it.
    ''' </summary>
    Public Sub New(Optional ByVal foreignlang As Language = Language.auto, Optional ByVal masterlang As Language = Language.de, Optional ByVal inamespace As String = "")
        'If you start the application from within visual studio it will show message boxes with language errors.
        If Application.StartupPath.EndsWith("Debug") Then ShowMessage = True
        If Application.StartupPath.EndsWith("bin\Release") Then ShowMessage = True
        'get default namespace if none is provided
        If inamespace = "" Then
            ' The default namespace is everything before the first dot of this helper class's
            ' namespace, e.g. "App.MyNamespace" gives "App"; with no dot, Nmsp stays empty.
            Dim t As Type = GetType(MyNamespace.[MyClass])
            Dim Nmsp As String = String.Empty
            Dim s As Integer
            For s = 1 To Len(t.Namespace)
                If Mid(t.Namespace, s, 1) = "." Then
                    Nmsp = Mid(t.Namespace, 1, s - 1)
                    Exit For
                End If
            Next
            inamespace = Nmsp
            LNameSpace = Nmsp
        End If
        LNameSpace = inamespace
        Select Case masterlang
            Case Language.de : MLang = "De"
            Case Language.en : MLang = English
            ' MLang then stays empty, so any foreign language differs from it.
            Case Else : MessageBox.Show("Master Language invalid")
        End Select
        Select Case foreignlang
            Case Language.de : FLang = "De"
            Case Language.en : FLang = English
            Case Language.fr : FLang = "Fr"
            Case Language.auto
                Try
                    ' The first letter is upper-cased to match the resource naming, e.g. "fr"
                    ' becomes "Fr"; any exception falls back to English.
                    FLang = Mid(CultureInfo.CurrentUICulture.TwoLetterISOLanguageName, 1, 2)
                    FLang = Mid(UCase(FLang), 1, 1) & Mid(FLang, 2, 1)
                Catch ex As Exception
                    FLang = English
                End Try
            Case Else : MessageBox.Show("Foreign Language invalid")
        End Select
        If FLang <> MLang Then
            ' GetObject forces the resource set to load and throws when none named res is
            ' embedded, which drives the fallback; the key looked up is the base name itself, so
            ' its value doesn't matter.
            Try 'Does translation file exist?
                Dim res As String = LNameSpace & ".Langu" & FLang
                Dim Rm As New Resources.ResourceManager(res, GetType(ClLangu).Assembly)
                Rm.GetObject(res)
            Catch ex As Exception
                ' Second attempt with English; if that also fails, FLang equals MLang and
                ' translation is switched off.
                Try
                    If ShowMessage Then MessageBox.Show("File not found: " & LNameSpace & ".Langu" & FLang & ".resx", "Error")
                    FLang = English
                    Dim res As Object = LNameSpace & ".Langu" & FLang
                    Dim Rm As New Resources.ResourceManager(res, GetType(ClLangu).Assembly)
                    Rm.GetObject(res)
                Catch ex2 As Exception
                    If ShowMessage Then MessageBox.Show("File not found: " & LNameSpace & ".Langu" & FLang & ".resx", "Error")
                    FLang = MLang
                End Try
            End Try
        End If
        LNameSpace = inamespace
    End Sub
#End Region 'New
#Region "Text"
    ''' <summary>
    ''' Returns the text for a key after removing spaces and periods ("Save File." becomes
    ''' "SaveFile"). With a foreign language it tries Langu{FLang}, then LanguEn, then the master
    ''' Resources file; with the master language it tries Resources, then LanguEn. If every lookup
    ''' fails, the cleaned key itself is returned.
    ''' </summary>
    Public Function Text(ByVal textname As String)
        textname = textname.Replace(" ", "")
        textname = textname.Replace(".", "")
        Text = String.Empty
        If FLang <> MLang Then
            Dim fileName As String = LNameSpace & ".Langu" & FLang
            Dim rm2 As New Resources.ResourceManager(fileName, GetType(ClLangu).Assembly)
            Try
                ' GetString returns Nothing for a missing key; VB string comparison treats Nothing
                ' as equal to String.Empty, so the checks below catch both cases.
                Text = rm2.GetString(textname)
            Catch ex As Exception
                ' Lowering FLang persists for later calls and also skips the English retry just
                ' below.
                FLang = English
                If ShowMessage Then MessageBox.Show("Textfile " & fileName & ".resx not found")
            End Try

            If Text = String.Empty And FLang <> English Then
                Try
                    fileName = LNameSpace & ".LanguEn"
                    Dim rm3 As New Resources.ResourceManager(fileName, GetType(ClLangu).Assembly)
                    Text = rm3.GetString(textname)
                Catch ex As Exception
                    ' With FLang equal to MLang, later calls take the master branch.
                    FLang = MLang
                    If ShowMessage Then MessageBox.Show("Textfile " & fileName & ".resx not found")
                End Try
            End If

            If Text = String.Empty Then
                Try
                    fileName = LNameSpace & ".Resources"
                    Dim rm2b As New Resources.ResourceManager(fileName, GetType(ClLangu).Assembly)
                    Text = rm2b.GetString(textname)
                    If Text = String.Empty Then
                        If ShowMessage Then
                            ' The missing key is copied to the clipboard so it can be pasted into
                            ' the resource file.
                            Clipboard.SetText(textname)
                            MessageBox.Show("Missing key:  " & textname & vbCrLf & vbCrLf & "In resource: " & fileName & ".resx" & vbCrLf & vbCrLf, "Text not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                Catch ex As Exception
                    If ShowMessage Then
                        Clipboard.SetText(textname)
                        MessageBox.Show("Missing key:  " & textname & vbCrLf & vbCrLf & "In resource: " & fileName & ".resx" & vbCrLf & vbCrLf, "Text not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End Try
            End If
        Else
            Dim fileNameRes As String = LNameSpace & ".Resources"
            Try
                Dim rm2b As New Resources.ResourceManager(fileNameRes, GetType(ClLangu).Assembly)
                Text = rm2b.GetString(textname)
                If Text = String.Empty Then
                    If ShowMessage Then
                        Clipboard.SetText(textname)
                        MessageBox.Show("Missing key:  " & textname & vbCrLf & vbCrLf & "In resource: " & fileNameRes & ".resx" & vbCrLf & vbCrLf, "Text not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Catch ex As Exception
                If ShowMessage Then
                    Clipboard.SetText(textname)
                    MessageBox.Show("Missing key:  " & textname & vbCrLf & vbCrLf & "In resource: " & fileNameRes & ".resx" & vbCrLf & vbCrLf, "Text not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Try

            ' Here FLang equals MLang, so this runs for a master language other than English and
            ' covers keys absent from Resources.
            If Text = String.Empty And FLang <> English Then
                Try
                    fileNameRes = LNameSpace & ".LanguEn"
                    Dim rm2b As New Resources.ResourceManager(fileNameRes, GetType(ClLangu).Assembly)
                    Text = rm2b.GetString(textname)
                Catch ex As Exception
                End Try
            End If
        End If
        ' Falling back to the cleaned key means callers never get an empty result.
        If Text = String.Empty Then
            Text = textname
        End If
    End Function
#End Region 'Text
#Region "The translation"
    ''' <summary>
    ''' The ToolTip passed in must be the one holding the form's tooltips, because texts are read
    ''' from it and written back to it.
    ''' </summary>
    Public Sub UiTranslate(ByVal form As Control, ByVal tip As ToolTip)
        CurFormName = form.Name
        SetAllControlsText(form, tip)
    End Sub
    Public Sub UiTranslate(ByVal form As Control)
        CurFormName = form.Name
        ' A new ToolTip holds no texts, so this overload leaves control tooltips alone; tool strip
        ' and grid tooltips are still handled.
        SetAllControlsText(form, New ToolTip())
    End Sub
    ''' <summary>
    ''' Recursive walk building keys from form name, control name and "Text" or "Tip"; the form
    ''' itself gets no prefix, e.g. form "MainForm" gives "MainFormText" and its button "BtnOk"
    ''' gives "MainFormBtnOkText".
    ''' </summary>
    Private Sub SetAllControlsText(ByVal control As Control, ByVal tip As ToolTip)
        Dim FormName As String = String.Empty
        If control.Name <> CurFormName Then FormName = CurFormName
        ' Unnamed controls are skipped, but their children are still visited below.
        If control.Name <> String.Empty Then
            If control.Text <> String.Empty Then
                ' control.Text is a property passed ByRef; VB copies the value back after the
                ' call, which is how the translation lands on the control.
                TextTranslate(FormName & control.Name & "Text", control.Text)
            End If
            TooltipTranslate(tip, control)

            If TypeOf control Is MenuStrip Then MenuStripTranslate(CType(control, MenuStrip))

            If TypeOf control Is ToolStrip Then
                ToolStripTranslate(CType(control, ToolStrip), tip)
            End If

            If TypeOf control Is ComboBox Then
                ComboBoxTranslate(CType(control, ComboBox))
            End If

            If TypeOf control Is ListView Then
                ListViewTranslate(CType(control, ListView))
            End If

            If TypeOf control Is DataGridView Then
                DataGridViewTranslate(CType(control, DataGridView))
            End If

            If control.ContextMenuStrip IsNot Nothing Then
                ContextMenuStripTranslate(control.ContextMenuStrip)
            End If
        End If
        If control.HasChildren Then
            For Each ControlChild As Control In control.Controls
                SetAllControlsText(ControlChild, tip)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Keys always carry the form name prefix; an exception ends translation of the remaining items
    ''' silently.
    ''' </summary>
    Private Sub ContextMenuStripTranslate(ByVal ms As ContextMenuStrip)
        Dim x As Integer
        Try
            For x = 0 To ms.Items.Count - 1
                TextTranslate(CurFormName & ms.Items.Item(x).Name & "Text", ms.Items.Item(x).Text)
                If TypeOf ms.Items.Item(x) Is ToolStripMenuItem Then DropdownItemsModify(CType(ms.Items.Item(x), ToolStripMenuItem))
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only String items are translated: TryCast gives Nothing for other types, which TextTranslate
    ''' treats as empty. Keys use the index, e.g. item 2 of "CbMode" on "MainForm" is
    ''' "MainFormCbModeBox2".
    ''' </summary>
    Private Sub ComboBoxTranslate(ByVal box As ComboBox)
        For i As Integer = 0 To box.Items.Count - 1
            Dim CurText As String = TryCast(box.Items(i), String)
            TextTranslate(CurFormName & box.Name & "Box" & i.ToString, CurText)
            ' The translation arrives in the local CurText, so a changed string is written back by
            ' removing and re-inserting at the same index, which keeps order and the loop's count.
            If CurText <> box.Items(i).ToString And CurText <> String.Empty Then
                box.Items.RemoveAt(i)
                box.Items.Insert(i, CurText)
            End If
        Next
    End Sub
    Private Sub TooltipTranslate(ByVal Ttip As ToolTip, ByVal control As Control)
        Dim FormName As String = String.Empty
        If control.Name <> CurFormName Then FormName = CurFormName
        Dim textadd As String = New String(Ttip.GetToolTip(control))

        If Not textadd = String.Empty And Not IsNumeric(textadd) And Not IsDate(textadd) And ContainsAlpha(textadd) Then
            TextTranslate(FormName & control.Name & "Tip", textadd)
            If textadd <> String.Empty Then
                ' A "/" becomes a line break whether or not a translation was found, so a resource
                ' value can hold a multi-line tip on one line.
                textadd = Replace(textadd, "/", vbCrLf)
                Ttip.SetToolTip(control, textadd)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Replaces controltext with the translation of key, trying Langu{FLang} and then LanguEn; if
    ''' nothing is found, controltext is left unchanged. Nothing happens when FLang equals MLang or
    ''' the text is empty, numeric, a date or lacks an ASCII letter, e.g. "42" or "---".
    ''' </summary>
    Private Sub TextTranslate(ByVal key As String, ByRef controltext As String)
        key = key.Replace(" ", "")
        key = key.Replace(".", "")
        If Not controltext = String.Empty And Not IsNumeric(controltext) And Not IsDate(controltext) And ContainsAlpha(controltext) And FLang <> MLang Then
            Dim found As String = String.Empty
            Dim fileName As String = LNameSpace & ".Langu" & FLang
            Dim rm2 As New Resources.ResourceManager(fileName, GetType(ClLangu).Assembly)
            Try
                found = rm2.GetString(key)
                If Not found = String.Empty Then
                    controltext = found
                Else
                    If ShowMessage Then
                        Clipboard.SetText(key)
                        MessageBox.Show("Missing key:  " & key & vbCrLf & vbCrLf & "In resource: " & fileName & ".resx" & vbCrLf & vbCrLf & "Control text: " & controltext, "Text not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Catch ex As Exception
                ' A failed load lowers FLang to English for all later calls, which also skips the
                ' English retry below.
                FLang = English
                If ShowMessage Then MessageBox.Show("Textfile " & fileName & ".resx not found")
            End Try
            If FLang <> English And found = String.Empty Then
                fileName = LNameSpace & ".LanguEn"
                Dim rm3 As New Resources.ResourceManager(fileName, GetType(ClLangu).Assembly)
                Try
                    found = rm3.GetString(key)
                    If Not found = String.Empty Then
                        controltext = found
                    Else
                        If ShowMessage Then
                            Clipboard.SetText(key)
                            MessageBox.Show("Missing key:  " & key & vbCrLf & vbCrLf & "In resource: " & fileName & ".resx" & vbCrLf & vbCrLf & "Control text: " & controltext, "Text not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                Catch ex As Exception
                    ' LanguEn is missing too, so FLang equals MLang afterwards and later calls do
                    ' nothing.
                    FLang = MLang
                    If ShowMessage Then MessageBox.Show("Textfile " & fileName & ".resx not found")
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each item gets a Text key and a Tip key, both prefixed by the form name; ToolTipText uses
    ''' the same ByRef write-back.
    ''' </summary>
    Private Sub ToolStripTranslate(ByVal ts As ToolStrip, ByVal tip As ToolTip)
        For Each tsi As ToolStripItem In ts.Items
            TextTranslate(CurFormName & tsi.Name & "Text", tsi.Text)
            TextTranslate(CurFormName & tsi.Name & "Tip", tsi.ToolTipText)
        Next
    End Sub
    ''' <summary>
    ''' Each top-level item is cast to ToolStripMenuItem to recurse into its drop-down; an exception
    ''' ends the loop silently for the remaining items.
    ''' </summary>
    Private Sub MenuStripTranslate(ByVal ms As MenuStrip)
        Dim x As Integer
        Try
            For x = 0 To ms.Items.Count - 1
                TextTranslate(CurFormName & ms.Items.Item(x).Name & "Text", ms.Items.Item(x).Text)
                DropdownItemsModify(CType(ms.Items.Item(x), ToolStripMenuItem))
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Walks the drop-down tree depth first; separators are skipped, and an item failing the cast
    ''' is caught by the inner Try, so the loop goes on with its siblings.
    ''' </summary>
    Private Sub DropdownItemsModify(ByVal ddi As ToolStripMenuItem)
        Try
            Dim x As Integer = 0
            For x = 0 To ddi.DropDownItems.Count - 1
                TextTranslate(CurFormName & ddi.DropDownItems.Item(x).Name & "Text", ddi.DropDownItems.Item(x).Text)
                Try
                    If Not TypeOf ddi.DropDownItems.Item(x) Is ToolStripSeparator Then
                        DropdownItemsModify(CType(ddi.DropDownItems.Item(x), ToolStripMenuItem))
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' True as soon as one character matches the Like pattern [a-zA-Z]; empty input gives False.
    ''' </summary>
    Private Function ContainsAlpha(ByVal value As String) As Boolean
        ContainsAlpha = False
        If value <> String.Empty Then
            For i As Integer = 1 To Len(value)
                If Mid(value, i, 1) Like "[a-zA-Z]" Then
                    ContainsAlpha = True
                    Exit For
                End If
            Next i
        End If
    End Function
    ''' <summary>
    ''' Keys use the current header text, e.g. header "File name" in "LvFiles" on "MainForm" gives
    ''' "MainFormLvFilesFilename" once spaces are removed, so a second pass looks up the already
    ''' translated header.
    ''' </summary>
    Private Sub ListViewTranslate(ByVal lv As ListView)
        Dim ListName As String = lv.Name
        Try
            For x As Integer = 0 To lv.Columns.Count - 1
                TextTranslate(CurFormName & ListName & lv.Columns.Item(x).Text, lv.Columns.Item(x).Text)
            Next x
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Keys use the column Name, so they don't depend on header text: form, grid and column name
    ''' for the header, plus "Tip" for the tooltip.
    ''' </summary>
    Private Sub DataGridViewTranslate(ByVal dv As DataGridView)
        Dim DgvName As String = dv.Name
        Try
            For x As Integer = 0 To dv.Columns.Count - 1
                TextTranslate(CurFormName & DgvName & dv.Columns.Item(x).Name, dv.Columns.Item(x).HeaderText)
                TextTranslate(CurFormName & DgvName & dv.Columns.Item(x).Name & "Tip", dv.Columns.Item(x).ToolTipText)
            Next x
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
