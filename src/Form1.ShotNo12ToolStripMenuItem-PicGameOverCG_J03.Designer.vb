Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ShotNo12ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu0ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu20ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu30ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu40ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu50ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu500ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu1000ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu5000ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JIkiSuu10000ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu50000ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YokoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DualScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoPlayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoPlayOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoPlayOn1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoPlayOn2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoPlayOn3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicGameOverCG_J01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicGameOverCG_J02 As System.Windows.Forms.PictureBox
    Friend WithEvents PicGameOverCG_J03 As System.Windows.Forms.PictureBox

End Class
