Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer15ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer20ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer25ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer30ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer35ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer40ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer45ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer50ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer60ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer70ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer80ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BgmToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FilterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScoreToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlayStyleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LockMarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LockLaserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeedUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MutekiModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MousePlayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BladeCircleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotNo11ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
