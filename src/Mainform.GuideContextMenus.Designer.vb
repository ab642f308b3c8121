Partial Class Mainform
    Inherits System.Windows.Forms.Form

    Friend WithEvents CmDslrSaveTime60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideNumPics As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CmGuidenumPics1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuidenumPics5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuidenumPics10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuidenumPics20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuidenumPics30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuidenumPics2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideRadius As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CmGuideRadius10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideRadius20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideRadius40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideRadius30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideRadius50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideRadius60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuidenumPics15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BLetzte As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmFocusTime As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CmFocusTime64 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmFocusTime128 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmFocusTime256 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmFocusTime512 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmFocusTime1024 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmFocusTime2048 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmFocusTime4096 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideWidth As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CmGuideWidth8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideWidth16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideWidth32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideWidth64 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideWidth128 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideWidth256 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideWidth512 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideWidth1024 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideWidth2048 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuideWidth4096 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmGuidenumPics45 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsDslrTime1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents B_GoFocusStop As System.Windows.Forms.Button
    Friend WithEvents TsDslrTime480 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsDslrTime180 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BLog As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmGuideRadius70 As System.Windows.Forms.ToolStripMenuItem
End Class
