<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFokuspunkt
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormFokuspunkt))
        Me.B_Ok = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.TB_Okular = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TB_Adapter = New System.Windows.Forms.TextBox()
        Me.TB_Barlow = New System.Windows.Forms.TextBox()
        Me.TB_Position = New System.Windows.Forms.TextBox()
        Me.TB_Bemerkung = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TB_Fokuspunkt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.B_DeleteItem = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TB_FokuspunktAlt = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'B_Ok
        '
        Me.B_Ok.Location = New System.Drawing.Point(15, 186)
        Me.B_Ok.Name = "B_Ok"
        Me.B_Ok.Size = New System.Drawing.Size(75, 23)
        Me.B_Ok.TabIndex = 14
        Me.B_Ok.Text = "OK"
        Me.B_Ok.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(120, 186)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Cancel.TabIndex = 15
        Me.Cancel.Text = "Abbrechen"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'TB_Okular
        '
        Me.TB_Okular.Location = New System.Drawing.Point(96, 23)
        Me.TB_Okular.MaxLength = 20
        Me.TB_Okular.Name = "TB_Okular"
        Me.TB_Okular.Size = New System.Drawing.Size(100, 20)
        Me.TB_Okular.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Okular"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Adapter"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Barlow"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Position"
        '
        'TB_Adapter
        '
        Me.TB_Adapter.Location = New System.Drawing.Point(96, 45)
        Me.TB_Adapter.MaxLength = 20
        Me.TB_Adapter.Name = "TB_Adapter"
        Me.TB_Adapter.Size = New System.Drawing.Size(100, 20)
        Me.TB_Adapter.TabIndex = 3
        '
        'TB_Barlow
        '
        Me.TB_Barlow.Location = New System.Drawing.Point(96, 67)
        Me.TB_Barlow.MaxLength = 20
        Me.TB_Barlow.Name = "TB_Barlow"
        Me.TB_Barlow.Size = New System.Drawing.Size(100, 20)
        Me.TB_Barlow.TabIndex = 5
        '
        'TB_Position
        '
        Me.TB_Position.Location = New System.Drawing.Point(96, 89)
        Me.TB_Position.MaxLength = 20
        Me.TB_Position.Name = "TB_Position"
        Me.TB_Position.Size = New System.Drawing.Size(100, 20)
        Me.TB_Position.TabIndex = 7
        '
        'TB_Bemerkung
        '
        Me.TB_Bemerkung.Location = New System.Drawing.Point(96, 111)
        Me.TB_Bemerkung.MaxLength = 20
        Me.TB_Bemerkung.Name = "TB_Bemerkung"
        Me.TB_Bemerkung.Size = New System.Drawing.Size(100, 20)
        Me.TB_Bemerkung.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Bemerkung"
        '
        'TB_Fokuspunkt
        '
        Me.TB_Fokuspunkt.Location = New System.Drawing.Point(96, 133)
        Me.TB_Fokuspunkt.MaxLength = 10
        Me.TB_Fokuspunkt.Name = "TB_Fokuspunkt"
        Me.TB_Fokuspunkt.ReadOnly = True
        Me.TB_Fokuspunkt.Size = New System.Drawing.Size(100, 20)
        Me.TB_Fokuspunkt.TabIndex = 11
        Me.TB_Fokuspunkt.TabStop = False
        Me.TB_Fokuspunkt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Position"
        '
        'B_DeleteItem
        '
        Me.B_DeleteItem.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.B_DeleteItem.Location = New System.Drawing.Point(120, 214)
        Me.B_DeleteItem.Name = "B_DeleteItem"
        Me.B_DeleteItem.Size = New System.Drawing.Size(75, 23)
        Me.B_DeleteItem.TabIndex = 17
        Me.B_DeleteItem.Text = "Löschen"
        Me.B_DeleteItem.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 158)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Position alt"
        '
        'TB_FokuspunktAlt
        '
        Me.TB_FokuspunktAlt.Location = New System.Drawing.Point(96, 155)
        Me.TB_FokuspunktAlt.Name = "TB_FokuspunktAlt"
        Me.TB_FokuspunktAlt.ReadOnly = True
        Me.TB_FokuspunktAlt.Size = New System.Drawing.Size(100, 20)
        Me.TB_FokuspunktAlt.TabIndex = 13
        Me.TB_FokuspunktAlt.TabStop = False
        Me.TB_FokuspunktAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FormFokuspunkt
        '
        Me.AcceptButton = Me.B_Ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(223, 249)
        Me.Controls.Add(Me.TB_FokuspunktAlt)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.B_DeleteItem)
        Me.Controls.Add(Me.TB_Fokuspunkt)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TB_Bemerkung)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TB_Position)
        Me.Controls.Add(Me.TB_Barlow)
        Me.Controls.Add(Me.TB_Adapter)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TB_Okular)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.B_Ok)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormFokuspunkt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fokuspunkt"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents B_Ok As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents TB_Okular As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TB_Adapter As System.Windows.Forms.TextBox
    Friend WithEvents TB_Barlow As System.Windows.Forms.TextBox
    Friend WithEvents TB_Position As System.Windows.Forms.TextBox
    Friend WithEvents TB_Bemerkung As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TB_Fokuspunkt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents B_DeleteItem As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TB_FokuspunktAlt As System.Windows.Forms.TextBox
End Class
