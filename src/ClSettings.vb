' Copies every My.Settings property to a plain text file and reads such a file back into
' My.Settings. Save writes each property as a group of three lines: the type name, the property
' name, and the value as text. LoadSettings reads the file in the same three-line groups and picks
' a parser from the type line, so the write order and the read order must match. Save() and Load()
' with no argument both use SavedSettings.txt in a folder named after the assembly under My
' Documents. Errors are caught, and a message box is shown only when the startup path ends with
' "Debug".
Imports System.IO
Public Class ClSettings
    Function SettingsFileName() As String
        SettingsFileName = FileIO.SpecialDirectories.MyDocuments & "\" & My.Application.Info.AssemblyName & "\" & "SavedSettings.txt"
    End Function

    Sub Save(ByVal FileName As String)
        Try
            ' StreamWriter cannot create missing folders, so on first use the assembly folder
            ' under My Documents is created here.
            If Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(FileName)) Then
                System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(FileName))
            End If

            Dim myWriter As StreamWriter
            myWriter = New StreamWriter(FileName)
            Dim cSDescription As String : cSDescription = String.Empty
            Dim cSValue As String : cSValue = String.Empty
            For Each sProp As System.Configuration.SettingsProperty In My.Settings.Properties
                cSDescription = sProp.Name
                ' A setting whose value is Nothing makes ToString throw, so its value line is
                ' written empty.
                Try
                    cSValue = My.Settings.Item(sProp.Name).ToString
                Catch ex As Exception
                    cSValue = String.Empty
                End Try
                ' The order type, name, value is what LoadSettings expects when it reads lines
                ' one, two and three of each group.
                myWriter.WriteLine(sProp.PropertyType.ToString)
                myWriter.WriteLine(cSDescription)
                Select Case sProp.PropertyType.ToString
                    Case "System.Drawing.Color"
                        Dim converter As System.Drawing.ColorConverter
                        converter = New System.Drawing.ColorConverter()
                        ' Colors go through ColorConverter so that ConvertFromString in
                        ' LoadSettings can turn the text back into a Color.
                        myWriter.WriteLine(converter.ConvertToString(My.Settings.Item(sProp.Name)))
                    Case Else
                        myWriter.WriteLine(cSValue)
                End Select
            Next
            myWriter.Close()
        Catch ex As Exception
            If Application.StartupPath.EndsWith("Debug") Then MessageBox.Show("Error at writing" & vbCrLf & vbCrLf & ex.ToString, "Error")
        End Try
    End Sub

    Sub Save()
        Save(Me.SettingsFileName)
    End Sub

    Sub Load() ' Load From Default
        LoadSettings(Me.SettingsFileName)
    End Sub

    ''' <summary>
    ''' The parameter has no type, so it arrives as Object and CStr turns it into the path string.
    ''' </summary>
    Sub Load(ByVal filename) ' Load From Filename
        LoadSettings(CStr(filename))
    End Sub

    Private Sub LoadSettings(ByVal filename As String)
        Try
            Dim myReader As StreamReader
            myReader = New StreamReader(filename)

            Dim PropertyType As String : PropertyType = String.Empty
            Dim PropertyName As String : PropertyName = String.Empty
            Dim PropertyValue As String : PropertyValue = String.Empty
            ' Each pass reads one three-line group: type, name, value.
            While Not myReader.EndOfStream
                PropertyType = myReader.ReadLine
                PropertyName = myReader.ReadLine
                PropertyValue = myReader.ReadLine
                ' Each assignment has its own Try, so an unknown setting name or a value that
                ' fails to parse leaves that setting as it was, and loading goes on with the next
                ' group.
                Try
                    Select Case PropertyType
                        Case "System.String"
                            Try
                                My.Settings.Item(PropertyName) = PropertyValue
                            Catch ex As Exception
                            End Try
                        Case "System.Boolean"
                            Try
                                My.Settings.Item(PropertyName) = Boolean.Parse(PropertyValue)
                            Catch ex As Exception
                            End Try
                        Case "System.Int32"
                            Try
                                My.Settings.Item(PropertyName) = Integer.Parse(PropertyValue)
                            Catch ex As Exception
                            End Try
                        Case "System.Byte"
                            Try
                                My.Settings.Item(PropertyName) = Byte.Parse(PropertyValue)
                            Catch ex As Exception
                            End Try
                        Case "System.Single"
                            Try
                                ' Single and Double values are written with ToString and read with
                                ' Parse, both in the current culture. They read back only when the
                                ' same culture is used for both, because the decimal separator is
                                ' part of the text.
                                My.Settings.Item(PropertyName) = Single.Parse(PropertyValue)
                            Catch ex As Exception
                            End Try
                        Case "System.Double"
                            Try
                                My.Settings.Item(PropertyName) = Double.Parse(PropertyValue)
                            Catch ex As Exception
                            End Try

                        Case "System.Drawing.Color"
                            Dim converter As System.Drawing.ColorConverter
                            converter = New System.Drawing.ColorConverter()
                            Try
                                My.Settings.Item(PropertyName) = converter.ConvertFromString(PropertyValue)
                            Catch ex As Exception
                            End Try
                        Case Else
                            ' Types not listed above are skipped, so their settings keep their
                            ' current values.
                            If Application.StartupPath.EndsWith("Debug") Then MessageBox.Show("Missing conversion for " & PropertyType & vbCrLf & PropertyName & vbCrLf & PropertyValue, "Error")
                    End Select
                Catch ex As Exception
                    If Application.StartupPath.EndsWith("Debug") Then MessageBox.Show(ex.Message & vbCrLf & vbCrLf & ex.ToString, "Error")
                End Try
            End While
            myReader.Close()
            ' Stores the loaded values as the persisted user settings, so they are still in effect
            ' on the next start.
            My.Settings.Save()
        Catch ex As Exception
            If Application.StartupPath.EndsWith("Debug") Then MessageBox.Show(ex.Message & vbCrLf & vbCrLf & ex.ToString, "Debug Message")
        End Try
    End Sub

End Class
