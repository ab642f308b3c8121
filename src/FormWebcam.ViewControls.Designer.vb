Partial Class FormWebcam
    Inherits System.Windows.Forms.Form

    Friend WithEvents MSuchenBeenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MAnzeige As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MGetPrevPic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MGetNextPic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MFadenkreuz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MBarlow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MZoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MZoom050 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MZoom100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MZoom200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MZoom400 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BVideoquelle As System.Windows.Forms.ToolStripButton
    Friend WithEvents MDunkelbildLaden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MAktuellesBildAlsDunkelbildVerwenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MDunkelbildabzugAktiv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerDiaNavigation As System.Windows.Forms.Timer
    Friend WithEvents TimerLzbBel As System.Windows.Forms.Timer
    Friend WithEvents TimerLzbPulse As System.Windows.Forms.Timer
    Friend WithEvents TimerLzbCountdown As System.Windows.Forms.Timer
    Friend WithEvents TssGuideRa As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TssGuideDec As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BFokushilfe As System.Windows.Forms.ToolStripButton
    Friend WithEvents BDark As System.Windows.Forms.ToolStripButton
    Friend WithEvents TimerLzbWait As System.Windows.Forms.Timer
    Friend WithEvents BWebcam As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NPixel As System.Windows.Forms.NumericUpDown
    Friend WithEvents MFokushilfe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TssFps As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerCapture As System.Windows.Forms.Timer
    Friend WithEvents TimerScroll As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimerPano As System.Windows.Forms.Timer
    Friend WithEvents MZoom025 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BZoom025 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TssRektaszension As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TssHintergrund As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TssTest As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LBrennweite As System.Windows.Forms.Label
    Friend WithEvents NBrennweite As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimerCanon As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

End Class
