Partial Class Mainform
    Inherits System.Windows.Forms.Form

    Friend WithEvents Ts5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ts20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ts30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ts60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmVrecNrPic As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TsVrecNrPic10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsVrecNrPic20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsVrecNrPic100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsVrecNrPic500 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsVrecNrPic50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsVrecNrPic200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmVRecNrFrame As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TsVRecNrFrame100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsVRecNrFrame200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsVRecNrFrame300 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsVRecNrFrame500 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsVRecNrFrame1000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsVRecNrFrame2000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsVRecNrFrame4500 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsVrecNrPic1000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsVrecNrPic1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmDslrPic As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CmDslrPic1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmDslrPic5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmDslrPic10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmDslrPic20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmDslrPic50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmDslrPic100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmDslrPic200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmDslrTime As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TsDslrTime5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsDslrTime15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsDslrTime30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsDslrTime60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsDslrTime90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsDslrTime120 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsDslrTime240 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ts10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmDslrSaveTime As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CmDslrSaveTime5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmDslrSaveTime10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmDslrSaveTime20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmDslrSaveTime30 As System.Windows.Forms.ToolStripMenuItem
End Class
