Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Stage2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Stage3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Stage4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StageAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VersionBoxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlayStyleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LockMarkToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LockLaserToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpeedUpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MutekiModeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BladeCircleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MousePlayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TimerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer10ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer15ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer20ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer25ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer30ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer35ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer40ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer45ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer50ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer60ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer70ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer80ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer90ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer100ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScreenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Screen800600DotToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Screen960720DotToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Screen1226920DotToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Screen1024768DotToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiType1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiType2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiType3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo2ToolStripMenuItem As ToolStripMenuItem
End Class
