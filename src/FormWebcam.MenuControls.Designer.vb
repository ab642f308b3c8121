Partial Class FormWebcam
    Inherits System.Windows.Forms.Form

    Friend WithEvents PWebcam As System.Windows.Forms.Panel
    Friend WithEvents PbWebcam As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MSpeichern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MSpeichernunter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MVideoquelle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MVideokomprimierung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MVideoformat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PbPreview As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TssDeklination As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TssLum As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TssZiel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FileSystemWatcher As System.IO.FileSystemWatcher
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents MBeobachten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MWebcam As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MDunkelbild As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialogDark As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrDcraw As System.Diagnostics.Process
    Friend WithEvents PrDslr As System.Diagnostics.Process
    Friend WithEvents PrWebcam As System.Diagnostics.Process
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents BSuchen As System.Windows.Forms.ToolStripButton
    Friend WithEvents BSuchenBeenden As System.Windows.Forms.ToolStripButton
    Friend WithEvents BGetPrevPic As System.Windows.Forms.ToolStripButton
    Friend WithEvents BGetNextPic As System.Windows.Forms.ToolStripButton
    Friend WithEvents BBarlow As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFadenkreuz As System.Windows.Forms.ToolStripButton
    Friend WithEvents BZoom As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents BZoom100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BZoom200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BZoom400 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BZoom050 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MWebcamExt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MDslrExt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MSuchen As System.Windows.Forms.ToolStripMenuItem
End Class
