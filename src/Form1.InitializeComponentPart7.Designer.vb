Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'TimerToolStripMenuItem
        '
        Me.TimerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Timer5ToolStripMenuItem, Me.Timer10ToolStripMenuItem, Me.Timer15ToolStripMenuItem, Me.Timer20ToolStripMenuItem, Me.Timer25ToolStripMenuItem, Me.Timer30ToolStripMenuItem, Me.Timer35ToolStripMenuItem, Me.Timer40ToolStripMenuItem, Me.Timer45ToolStripMenuItem, Me.Timer50ToolStripMenuItem, Me.Timer60ToolStripMenuItem, Me.Timer70ToolStripMenuItem, Me.Timer80ToolStripMenuItem, Me.Timer90ToolStripMenuItem, Me.Timer100ToolStripMenuItem})
        Me.TimerToolStripMenuItem.Name = "TimerToolStripMenuItem"
        Me.TimerToolStripMenuItem.Size = New System.Drawing.Size(210, 24)
        Me.TimerToolStripMenuItem.Text = "Timer"
        '
        'Timer5ToolStripMenuItem
        '
        Me.Timer5ToolStripMenuItem.CheckOnClick = True
        Me.Timer5ToolStripMenuItem.Name = "Timer5ToolStripMenuItem"
        Me.Timer5ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer5ToolStripMenuItem.Text = "Timer 5"
        '
        'Timer10ToolStripMenuItem
        '
        Me.Timer10ToolStripMenuItem.CheckOnClick = True
        Me.Timer10ToolStripMenuItem.Name = "Timer10ToolStripMenuItem"
        Me.Timer10ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer10ToolStripMenuItem.Text = "Timer 10"
        '
        'Timer15ToolStripMenuItem
        '
        Me.Timer15ToolStripMenuItem.CheckOnClick = True
        Me.Timer15ToolStripMenuItem.Name = "Timer15ToolStripMenuItem"
        Me.Timer15ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer15ToolStripMenuItem.Text = "Timer 15"
        '
        'Timer20ToolStripMenuItem
        '
        Me.Timer20ToolStripMenuItem.CheckOnClick = True
        Me.Timer20ToolStripMenuItem.Name = "Timer20ToolStripMenuItem"
        Me.Timer20ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer20ToolStripMenuItem.Text = "Timer 20"
        '
        'Timer25ToolStripMenuItem
        '
        Me.Timer25ToolStripMenuItem.CheckOnClick = True
        Me.Timer25ToolStripMenuItem.Name = "Timer25ToolStripMenuItem"
        Me.Timer25ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer25ToolStripMenuItem.Text = "Timer 25"
        '
        'Timer30ToolStripMenuItem
        '
        Me.Timer30ToolStripMenuItem.CheckOnClick = True
        Me.Timer30ToolStripMenuItem.Name = "Timer30ToolStripMenuItem"
        Me.Timer30ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer30ToolStripMenuItem.Text = "Timer 30"
        '
        'Timer35ToolStripMenuItem
        '
        Me.Timer35ToolStripMenuItem.CheckOnClick = True
        Me.Timer35ToolStripMenuItem.Name = "Timer35ToolStripMenuItem"
        Me.Timer35ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer35ToolStripMenuItem.Text = "Timer 35"
        '
        'Timer40ToolStripMenuItem
        '
        Me.Timer40ToolStripMenuItem.CheckOnClick = True
        Me.Timer40ToolStripMenuItem.Name = "Timer40ToolStripMenuItem"
        Me.Timer40ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer40ToolStripMenuItem.Text = "Timer 40"
        '
        'Timer45ToolStripMenuItem
        '
        Me.Timer45ToolStripMenuItem.CheckOnClick = True
        Me.Timer45ToolStripMenuItem.Name = "Timer45ToolStripMenuItem"
        Me.Timer45ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer45ToolStripMenuItem.Text = "Timer 45"
        '
        'Timer50ToolStripMenuItem
        '
        Me.Timer50ToolStripMenuItem.CheckOnClick = True
        Me.Timer50ToolStripMenuItem.Name = "Timer50ToolStripMenuItem"
        Me.Timer50ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer50ToolStripMenuItem.Text = "Timer 50"
        '
        'Timer60ToolStripMenuItem
        '
        Me.Timer60ToolStripMenuItem.CheckOnClick = True
        Me.Timer60ToolStripMenuItem.Name = "Timer60ToolStripMenuItem"
        Me.Timer60ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer60ToolStripMenuItem.Text = "Timer 60"
        '
        'Timer70ToolStripMenuItem
        '
        Me.Timer70ToolStripMenuItem.CheckOnClick = True
        Me.Timer70ToolStripMenuItem.Name = "Timer70ToolStripMenuItem"
        Me.Timer70ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer70ToolStripMenuItem.Text = "Timer 70"
        '
        'Timer80ToolStripMenuItem
        '
        Me.Timer80ToolStripMenuItem.CheckOnClick = True
        Me.Timer80ToolStripMenuItem.Name = "Timer80ToolStripMenuItem"
        Me.Timer80ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer80ToolStripMenuItem.Text = "Timer 80"
        '
        'Timer90ToolStripMenuItem
        '
        Me.Timer90ToolStripMenuItem.CheckOnClick = True
        Me.Timer90ToolStripMenuItem.Name = "Timer90ToolStripMenuItem"
        Me.Timer90ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer90ToolStripMenuItem.Text = "Timer 90"
        '
        'Timer100ToolStripMenuItem
        '
        Me.Timer100ToolStripMenuItem.CheckOnClick = True
        Me.Timer100ToolStripMenuItem.Name = "Timer100ToolStripMenuItem"
        Me.Timer100ToolStripMenuItem.Size = New System.Drawing.Size(158, 26)
        Me.Timer100ToolStripMenuItem.Text = "Timer 100"
        '
        'ScreenToolStripMenuItem
        '
        Me.ScreenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Screen800600DotToolStripMenuItem, Me.Screen960720DotToolStripMenuItem, Me.Screen1024768DotToolStripMenuItem, Me.Screen1226920DotToolStripMenuItem})
        Me.ScreenToolStripMenuItem.Name = "ScreenToolStripMenuItem"
        Me.ScreenToolStripMenuItem.Size = New System.Drawing.Size(210, 24)
        Me.ScreenToolStripMenuItem.Text = "Screen"
        '
        'Screen800600DotToolStripMenuItem
        '
        Me.Screen800600DotToolStripMenuItem.CheckOnClick = True
        Me.Screen800600DotToolStripMenuItem.Name = "Screen800600DotToolStripMenuItem"
        Me.Screen800600DotToolStripMenuItem.Size = New System.Drawing.Size(239, 26)
        Me.Screen800600DotToolStripMenuItem.Text = "Screen 800 * 600 Dot"
        '
        'Screen960720DotToolStripMenuItem
        '
        Me.Screen960720DotToolStripMenuItem.CheckOnClick = True
        Me.Screen960720DotToolStripMenuItem.Name = "Screen960720DotToolStripMenuItem"
        Me.Screen960720DotToolStripMenuItem.Size = New System.Drawing.Size(239, 26)
        Me.Screen960720DotToolStripMenuItem.Text = "Screen 960 * 720 Dot"
        '
        'Screen1024768DotToolStripMenuItem
        '
        Me.Screen1024768DotToolStripMenuItem.CheckOnClick = True
        Me.Screen1024768DotToolStripMenuItem.Name = "Screen1024768DotToolStripMenuItem"
        Me.Screen1024768DotToolStripMenuItem.Size = New System.Drawing.Size(239, 26)
        Me.Screen1024768DotToolStripMenuItem.Text = "Screen 1024 * 768 Dot"
        '
        'Screen1226920DotToolStripMenuItem
        '
        Me.Screen1226920DotToolStripMenuItem.CheckOnClick = True
        Me.Screen1226920DotToolStripMenuItem.Name = "Screen1226920DotToolStripMenuItem"
        Me.Screen1226920DotToolStripMenuItem.Size = New System.Drawing.Size(239, 26)
        Me.Screen1226920DotToolStripMenuItem.Text = "Screen 1226 * 920 Dot"
        '
        'PlayerToolStripMenuItem
        '
        Me.PlayerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JikiSuu0ToolStripMenuItem, Me.JikiSuu1ToolStripMenuItem, Me.JikiSuu2ToolStripMenuItem, Me.JikiSuu3ToolStripMenuItem, Me.JikiSuu4ToolStripMenuItem, Me.JikiSuu5ToolStripMenuItem, Me.JikiSuu10ToolStripMenuItem, Me.JikiSuu50ToolStripMenuItem, Me.JikiSuu100ToolStripMenuItem})
        Me.PlayerToolStripMenuItem.Name = "PlayerToolStripMenuItem"
        Me.PlayerToolStripMenuItem.Size = New System.Drawing.Size(210, 24)
        Me.PlayerToolStripMenuItem.Text = "Player"
        '
        'JikiSuu0ToolStripMenuItem
        '
        Me.JikiSuu0ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu0ToolStripMenuItem.Name = "JikiSuu0ToolStripMenuItem"
        Me.JikiSuu0ToolStripMenuItem.Size = New System.Drawing.Size(168, 26)
        Me.JikiSuu0ToolStripMenuItem.Text = "Jiki Suu 0"
        '
        'JikiSuu1ToolStripMenuItem
        '
        Me.JikiSuu1ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu1ToolStripMenuItem.Name = "JikiSuu1ToolStripMenuItem"
        Me.JikiSuu1ToolStripMenuItem.Size = New System.Drawing.Size(168, 26)
        Me.JikiSuu1ToolStripMenuItem.Text = "Jiki Suu 1"
        '
        'JikiSuu2ToolStripMenuItem
        '
        Me.JikiSuu2ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu2ToolStripMenuItem.Name = "JikiSuu2ToolStripMenuItem"
        Me.JikiSuu2ToolStripMenuItem.Size = New System.Drawing.Size(168, 26)
        Me.JikiSuu2ToolStripMenuItem.Text = "Jiki Suu 2"
        '
        'JikiSuu3ToolStripMenuItem
        '
        Me.JikiSuu3ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu3ToolStripMenuItem.Name = "JikiSuu3ToolStripMenuItem"
        Me.JikiSuu3ToolStripMenuItem.Size = New System.Drawing.Size(168, 26)
        Me.JikiSuu3ToolStripMenuItem.Text = "Jiki Suu 3"
        '
        'JikiSuu4ToolStripMenuItem
        '
        Me.JikiSuu4ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu4ToolStripMenuItem.Name = "JikiSuu4ToolStripMenuItem"
        Me.JikiSuu4ToolStripMenuItem.Size = New System.Drawing.Size(168, 26)
        Me.JikiSuu4ToolStripMenuItem.Text = "Jiki Suu 4"
        '
        'JikiSuu5ToolStripMenuItem
        '
        Me.JikiSuu5ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu5ToolStripMenuItem.Name = "JikiSuu5ToolStripMenuItem"
        Me.JikiSuu5ToolStripMenuItem.Size = New System.Drawing.Size(168, 26)
        Me.JikiSuu5ToolStripMenuItem.Text = "Jiki Suu 5"
        '
        'JikiSuu10ToolStripMenuItem
        '
        Me.JikiSuu10ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu10ToolStripMenuItem.Name = "JikiSuu10ToolStripMenuItem"
        Me.JikiSuu10ToolStripMenuItem.Size = New System.Drawing.Size(168, 26)
        Me.JikiSuu10ToolStripMenuItem.Text = "Jiki Suu 10"
        '
        'JikiSuu50ToolStripMenuItem
        '
        Me.JikiSuu50ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu50ToolStripMenuItem.Name = "JikiSuu50ToolStripMenuItem"
        Me.JikiSuu50ToolStripMenuItem.Size = New System.Drawing.Size(168, 26)
        Me.JikiSuu50ToolStripMenuItem.Text = "Jiki Suu 50"
        '
        'JikiSuu100ToolStripMenuItem
        '
        Me.JikiSuu100ToolStripMenuItem.CheckOnClick = True
        Me.JikiSuu100ToolStripMenuItem.Name = "JikiSuu100ToolStripMenuItem"
        Me.JikiSuu100ToolStripMenuItem.Size = New System.Drawing.Size(168, 26)
        Me.JikiSuu100ToolStripMenuItem.Text = "Jiki Suu 100"
        '
        'JikiToolStripMenuItem
        '
        Me.JikiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JikiType1ToolStripMenuItem, Me.JikiType2ToolStripMenuItem, Me.JikiType3ToolStripMenuItem})
        Me.JikiToolStripMenuItem.Name = "JikiToolStripMenuItem"
        Me.JikiToolStripMenuItem.Size = New System.Drawing.Size(210, 24)
        Me.JikiToolStripMenuItem.Text = "Jiki"
        '
        'JikiType1ToolStripMenuItem
        '
        Me.JikiType1ToolStripMenuItem.CheckOnClick = True
        Me.JikiType1ToolStripMenuItem.Name = "JikiType1ToolStripMenuItem"
        Me.JikiType1ToolStripMenuItem.Size = New System.Drawing.Size(161, 26)
        Me.JikiType1ToolStripMenuItem.Text = "Jiki Type-1"
        '
        'JikiType2ToolStripMenuItem
        '
        Me.JikiType2ToolStripMenuItem.CheckOnClick = True
        Me.JikiType2ToolStripMenuItem.Name = "JikiType2ToolStripMenuItem"
        Me.JikiType2ToolStripMenuItem.Size = New System.Drawing.Size(161, 26)
        Me.JikiType2ToolStripMenuItem.Text = "Jiki Type-2"
        '
        'JikiType3ToolStripMenuItem
        '
        Me.JikiType3ToolStripMenuItem.CheckOnClick = True
        Me.JikiType3ToolStripMenuItem.Name = "JikiType3ToolStripMenuItem"
        Me.JikiType3ToolStripMenuItem.Size = New System.Drawing.Size(161, 26)
        Me.JikiType3ToolStripMenuItem.Text = "Jiki Type-3"
        '
        'ShotToolStripMenuItem
        '
        Me.ShotToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShotNo1ToolStripMenuItem, Me.ShotNo2ToolStripMenuItem, Me.ShotNo3ToolStripMenuItem, Me.ShotNo4ToolStripMenuItem, Me.ShotNo5ToolStripMenuItem, Me.ShotNo6ToolStripMenuItem, Me.ShotNo7ToolStripMenuItem, Me.ShotNo8ToolStripMenuItem, Me.ShotNo9ToolStripMenuItem, Me.ShotNo10ToolStripMenuItem, Me.ShotNo11ToolStripMenuItem, Me.ShotNo12ToolStripMenuItem})
        Me.ShotToolStripMenuItem.Name = "ShotToolStripMenuItem"
        Me.ShotToolStripMenuItem.Size = New System.Drawing.Size(210, 24)
        Me.ShotToolStripMenuItem.Text = "Shot"
        '
        'ShotNo1ToolStripMenuItem
        '
        Me.ShotNo1ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo1ToolStripMenuItem.Name = "ShotNo1ToolStripMenuItem"
        Me.ShotNo1ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo1ToolStripMenuItem.Text = "Shot No 1"
        '
        'ShotNo2ToolStripMenuItem
        '
        Me.ShotNo2ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo2ToolStripMenuItem.Name = "ShotNo2ToolStripMenuItem"
        Me.ShotNo2ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo2ToolStripMenuItem.Text = "Shot No 2"
        '
        'ShotNo3ToolStripMenuItem
        '
        Me.ShotNo3ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo3ToolStripMenuItem.Name = "ShotNo3ToolStripMenuItem"
        Me.ShotNo3ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo3ToolStripMenuItem.Text = "Shot No 3"
        '
        'ShotNo4ToolStripMenuItem
        '
        Me.ShotNo4ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo4ToolStripMenuItem.Name = "ShotNo4ToolStripMenuItem"
        Me.ShotNo4ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo4ToolStripMenuItem.Text = "Shot No 4"
        '
        'ShotNo5ToolStripMenuItem
        '
        Me.ShotNo5ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo5ToolStripMenuItem.Name = "ShotNo5ToolStripMenuItem"
        Me.ShotNo5ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo5ToolStripMenuItem.Text = "Shot No 5"
        '
        'ShotNo6ToolStripMenuItem
        '
        Me.ShotNo6ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo6ToolStripMenuItem.Name = "ShotNo6ToolStripMenuItem"
        Me.ShotNo6ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo6ToolStripMenuItem.Text = "Shot No 6"
        '
        'ShotNo7ToolStripMenuItem
        '
        Me.ShotNo7ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo7ToolStripMenuItem.Name = "ShotNo7ToolStripMenuItem"
        Me.ShotNo7ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo7ToolStripMenuItem.Text = "Shot No 7"
        '
        'ShotNo8ToolStripMenuItem
        '
        Me.ShotNo8ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo8ToolStripMenuItem.Name = "ShotNo8ToolStripMenuItem"
        Me.ShotNo8ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo8ToolStripMenuItem.Text = "Shot No 8"
        '
        'ShotNo9ToolStripMenuItem
        '
        Me.ShotNo9ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo9ToolStripMenuItem.Name = "ShotNo9ToolStripMenuItem"
        Me.ShotNo9ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo9ToolStripMenuItem.Text = "Shot No 9"
        '
        'ShotNo10ToolStripMenuItem
        '
        Me.ShotNo10ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo10ToolStripMenuItem.Name = "ShotNo10ToolStripMenuItem"
        Me.ShotNo10ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo10ToolStripMenuItem.Text = "Shot No 10"
        '
        'ShotNo11ToolStripMenuItem
        '
        Me.ShotNo11ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo11ToolStripMenuItem.Name = "ShotNo11ToolStripMenuItem"
        Me.ShotNo11ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo11ToolStripMenuItem.Text = "Shot No 11"
        '
        'ShotNo12ToolStripMenuItem
        '
        Me.ShotNo12ToolStripMenuItem.CheckOnClick = True
        Me.ShotNo12ToolStripMenuItem.Name = "ShotNo12ToolStripMenuItem"
        Me.ShotNo12ToolStripMenuItem.Size = New System.Drawing.Size(166, 26)
        Me.ShotNo12ToolStripMenuItem.Text = "Shot No 12"
        '
        'DisplayToolStripMenuItem
        '
        Me.DisplayToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShotGageToolStripMenuItem, Me.UpGageToolStripMenuItem, Me.DownGageToolStripMenuItem, Me.JikiSuuGageToolStripMenuItem, Me.ScoreGageToolStripMenuItem, Me.LineFrame4ToolStripMenuItem, Me.KzStfrLineFrameToolStripMenuItem})
        Me.DisplayToolStripMenuItem.Name = "DisplayToolStripMenuItem"
        Me.DisplayToolStripMenuItem.Size = New System.Drawing.Size(210, 24)
        Me.DisplayToolStripMenuItem.Text = "Display"
        '
        'ShotGageToolStripMenuItem
        '
        Me.ShotGageToolStripMenuItem.CheckOnClick = True
        Me.ShotGageToolStripMenuItem.Name = "ShotGageToolStripMenuItem"
        Me.ShotGageToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.ShotGageToolStripMenuItem.Text = "Shot Gage"
        '
        'UpGageToolStripMenuItem
        '
        Me.UpGageToolStripMenuItem.CheckOnClick = True
        Me.UpGageToolStripMenuItem.Name = "UpGageToolStripMenuItem"
        Me.UpGageToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.UpGageToolStripMenuItem.Text = "Up Gage"
        '
        'DownGageToolStripMenuItem
        '
        Me.DownGageToolStripMenuItem.CheckOnClick = True
        Me.DownGageToolStripMenuItem.Name = "DownGageToolStripMenuItem"
        Me.DownGageToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.DownGageToolStripMenuItem.Text = "Down Gage"
        '
        'JikiSuuGageToolStripMenuItem
        '
        Me.JikiSuuGageToolStripMenuItem.CheckOnClick = True
        Me.JikiSuuGageToolStripMenuItem.Name = "JikiSuuGageToolStripMenuItem"
        Me.JikiSuuGageToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.JikiSuuGageToolStripMenuItem.Text = "Jiki Suu Gage"
        '
        'ScoreGageToolStripMenuItem
        '
        Me.ScoreGageToolStripMenuItem.CheckOnClick = True
        Me.ScoreGageToolStripMenuItem.Name = "ScoreGageToolStripMenuItem"
        Me.ScoreGageToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.ScoreGageToolStripMenuItem.Text = "Score Gage"
        '
        'LineFrame4ToolStripMenuItem
        '
        Me.LineFrame4ToolStripMenuItem.CheckOnClick = True
        Me.LineFrame4ToolStripMenuItem.Name = "LineFrame4ToolStripMenuItem"
        Me.LineFrame4ToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.LineFrame4ToolStripMenuItem.Text = "Line Frame 4"
        '
        'OptionToolStripMenuItem
        '
        Me.OptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StopToolStripMenuItem})
        Me.OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        Me.OptionToolStripMenuItem.Size = New System.Drawing.Size(210, 24)
        Me.OptionToolStripMenuItem.Text = "Option"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.CheckOnClick = True
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(123, 26)
        Me.StopToolStripMenuItem.Text = "Stop"
        '
        'FormToolStripMenuItem
        '
        Me.FormToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TitleBarToolStripMenuItem})
        Me.FormToolStripMenuItem.Name = "FormToolStripMenuItem"
        Me.FormToolStripMenuItem.Size = New System.Drawing.Size(210, 24)
        Me.FormToolStripMenuItem.Text = "Form"
        '
        'TitleBarToolStripMenuItem
        '
        Me.TitleBarToolStripMenuItem.CheckOnClick = True
        Me.TitleBarToolStripMenuItem.Name = "TitleBarToolStripMenuItem"
        Me.TitleBarToolStripMenuItem.Size = New System.Drawing.Size(147, 26)
        Me.TitleBarToolStripMenuItem.Text = "Title Bar"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VersionBoxToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(210, 24)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'VersionBoxToolStripMenuItem
        '
        Me.VersionBoxToolStripMenuItem.Name = "VersionBoxToolStripMenuItem"
        Me.VersionBoxToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.VersionBoxToolStripMenuItem.Text = "Version Box"
        '
        'PicEndCg01
        '
        Me.PicEndCg01.Location = New System.Drawing.Point(754, 340)
        Me.PicEndCg01.Name = "PicEndCg01"
        Me.PicEndCg01.Size = New System.Drawing.Size(18, 14)
        Me.PicEndCg01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg01.TabIndex = 493
        Me.PicEndCg01.TabStop = False
        Me.PicEndCg01.Visible = False
        '
        'PicEndCg02
        '
        Me.PicEndCg02.Location = New System.Drawing.Point(778, 340)
        Me.PicEndCg02.Name = "PicEndCg02"
        Me.PicEndCg02.Size = New System.Drawing.Size(21, 14)
        Me.PicEndCg02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg02.TabIndex = 494
        Me.PicEndCg02.TabStop = False
        Me.PicEndCg02.Visible = False
        '
        'PicEndCg03
        '
        Me.PicEndCg03.Location = New System.Drawing.Point(0, 360)
        Me.PicEndCg03.Name = "PicEndCg03"
        Me.PicEndCg03.Size = New System.Drawing.Size(18, 15)
        Me.PicEndCg03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg03.TabIndex = 495
        Me.PicEndCg03.TabStop = False
        Me.PicEndCg03.Visible = False
        '
        'PicEndCg04
        '
        Me.PicEndCg04.Location = New System.Drawing.Point(24, 360)
        Me.PicEndCg04.Name = "PicEndCg04"
        Me.PicEndCg04.Size = New System.Drawing.Size(18, 15)
        Me.PicEndCg04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg04.TabIndex = 496
        Me.PicEndCg04.TabStop = False
        Me.PicEndCg04.Visible = False
        '
        'PicEndCg05
        '
        Me.PicEndCg05.Location = New System.Drawing.Point(48, 360)
        Me.PicEndCg05.Name = "PicEndCg05"
        Me.PicEndCg05.Size = New System.Drawing.Size(17, 15)
        Me.PicEndCg05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg05.TabIndex = 497
        Me.PicEndCg05.TabStop = False
        Me.PicEndCg05.Visible = False
        '
        'PicEndCg06
        '
        Me.PicEndCg06.Location = New System.Drawing.Point(71, 360)
        Me.PicEndCg06.Name = "PicEndCg06"
        Me.PicEndCg06.Size = New System.Drawing.Size(18, 15)
        Me.PicEndCg06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg06.TabIndex = 498
        Me.PicEndCg06.TabStop = False
        Me.PicEndCg06.Visible = False
        '
        'PicEndCg07
        '
        Me.PicEndCg07.Location = New System.Drawing.Point(95, 360)
        Me.PicEndCg07.Name = "PicEndCg07"
        Me.PicEndCg07.Size = New System.Drawing.Size(19, 15)
        Me.PicEndCg07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg07.TabIndex = 499
        Me.PicEndCg07.TabStop = False
        Me.PicEndCg07.Visible = False
        '
        'PicEndCg08
        '
        Me.PicEndCg08.Location = New System.Drawing.Point(120, 360)
        Me.PicEndCg08.Name = "PicEndCg08"
        Me.PicEndCg08.Size = New System.Drawing.Size(20, 15)
        Me.PicEndCg08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg08.TabIndex = 500
        Me.PicEndCg08.TabStop = False
        Me.PicEndCg08.Visible = False
        '
        'PicEndCg09
        '
        Me.PicEndCg09.Location = New System.Drawing.Point(146, 360)
        Me.PicEndCg09.Name = "PicEndCg09"
        Me.PicEndCg09.Size = New System.Drawing.Size(21, 15)
        Me.PicEndCg09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg09.TabIndex = 501
        Me.PicEndCg09.TabStop = False
        Me.PicEndCg09.Visible = False
        '
        'PicEndCg10
        '
        Me.PicEndCg10.Location = New System.Drawing.Point(173, 360)
        Me.PicEndCg10.Name = "PicEndCg10"
        Me.PicEndCg10.Size = New System.Drawing.Size(20, 15)
        Me.PicEndCg10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg10.TabIndex = 502
        Me.PicEndCg10.TabStop = False
        Me.PicEndCg10.Visible = False
        '
        'PicEndCg11
        '
        Me.PicEndCg11.Location = New System.Drawing.Point(199, 360)
        Me.PicEndCg11.Name = "PicEndCg11"
        Me.PicEndCg11.Size = New System.Drawing.Size(19, 15)
        Me.PicEndCg11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg11.TabIndex = 503
        Me.PicEndCg11.TabStop = False
        Me.PicEndCg11.Visible = False
        '
        'PicEndCg12
        '
        Me.PicEndCg12.Location = New System.Drawing.Point(224, 360)
        Me.PicEndCg12.Name = "PicEndCg12"
        Me.PicEndCg12.Size = New System.Drawing.Size(18, 15)
        Me.PicEndCg12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg12.TabIndex = 504
        Me.PicEndCg12.TabStop = False
        Me.PicEndCg12.Visible = False
        '
        'PicEndCg13
        '
        Me.PicEndCg13.Location = New System.Drawing.Point(248, 360)
        Me.PicEndCg13.Name = "PicEndCg13"
        Me.PicEndCg13.Size = New System.Drawing.Size(19, 15)
        Me.PicEndCg13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg13.TabIndex = 505
        Me.PicEndCg13.TabStop = False
        Me.PicEndCg13.Visible = False
        '
        'PicEndCg14
        '
        Me.PicEndCg14.Location = New System.Drawing.Point(273, 360)
        Me.PicEndCg14.Name = "PicEndCg14"
        Me.PicEndCg14.Size = New System.Drawing.Size(18, 15)
        Me.PicEndCg14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg14.TabIndex = 506
        Me.PicEndCg14.TabStop = False
        Me.PicEndCg14.Visible = False
        '
        'PicEndCg15
        '
        Me.PicEndCg15.Location = New System.Drawing.Point(297, 360)
        Me.PicEndCg15.Name = "PicEndCg15"
        Me.PicEndCg15.Size = New System.Drawing.Size(19, 15)
        Me.PicEndCg15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg15.TabIndex = 507
        Me.PicEndCg15.TabStop = False
        Me.PicEndCg15.Visible = False
        '
        'PicEndCg17
        '
        Me.PicEndCg17.Location = New System.Drawing.Point(322, 360)
        Me.PicEndCg17.Name = "PicEndCg17"
        Me.PicEndCg17.Size = New System.Drawing.Size(19, 15)
        Me.PicEndCg17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg17.TabIndex = 508
        Me.PicEndCg17.TabStop = False
        Me.PicEndCg17.Visible = False
        '
        'PicEndCg16
        '
        Me.PicEndCg16.Location = New System.Drawing.Point(347, 360)
        Me.PicEndCg16.Name = "PicEndCg16"
        Me.PicEndCg16.Size = New System.Drawing.Size(19, 15)
        Me.PicEndCg16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg16.TabIndex = 509
        Me.PicEndCg16.TabStop = False
        Me.PicEndCg16.Visible = False
        '
        'PicEndCg18
        '
        Me.PicEndCg18.Location = New System.Drawing.Point(372, 360)
        Me.PicEndCg18.Name = "PicEndCg18"
        Me.PicEndCg18.Size = New System.Drawing.Size(18, 15)
        Me.PicEndCg18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg18.TabIndex = 510
        Me.PicEndCg18.TabStop = False
        Me.PicEndCg18.Visible = False
        '
        'PicEndCg19
        '
        Me.PicEndCg19.Location = New System.Drawing.Point(396, 360)
        Me.PicEndCg19.Name = "PicEndCg19"
        Me.PicEndCg19.Size = New System.Drawing.Size(19, 15)
        Me.PicEndCg19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg19.TabIndex = 511
        Me.PicEndCg19.TabStop = False
        Me.PicEndCg19.Visible = False
        '
        'PicEndCg20
        '
        Me.PicEndCg20.Location = New System.Drawing.Point(421, 360)
        Me.PicEndCg20.Name = "PicEndCg20"
        Me.PicEndCg20.Size = New System.Drawing.Size(18, 15)
        Me.PicEndCg20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg20.TabIndex = 512
        Me.PicEndCg20.TabStop = False
        Me.PicEndCg20.Visible = False
        '
        'PicEndCg21
        '
        Me.PicEndCg21.Location = New System.Drawing.Point(445, 360)
        Me.PicEndCg21.Name = "PicEndCg21"
        Me.PicEndCg21.Size = New System.Drawing.Size(17, 15)
        Me.PicEndCg21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndCg21.TabIndex = 513
        Me.PicEndCg21.TabStop = False
        Me.PicEndCg21.Visible = False
        '
        'PicSt5_S_Ktf1_0
        '
        Me.PicSt5_S_Ktf1_0.Location = New System.Drawing.Point(468, 360)
        Me.PicSt5_S_Ktf1_0.Name = "PicSt5_S_Ktf1_0"
        Me.PicSt5_S_Ktf1_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf1_0.TabIndex = 514
        Me.PicSt5_S_Ktf1_0.TabStop = False
        Me.PicSt5_S_Ktf1_0.Visible = False
        '
        'PicSt5_S_Ktf1_1
        '
        Me.PicSt5_S_Ktf1_1.Location = New System.Drawing.Point(492, 360)
        Me.PicSt5_S_Ktf1_1.Name = "PicSt5_S_Ktf1_1"
        Me.PicSt5_S_Ktf1_1.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf1_1.TabIndex = 515
        Me.PicSt5_S_Ktf1_1.TabStop = False
        Me.PicSt5_S_Ktf1_1.Visible = False
        '
        'PicSt5_S_Ktf1_2
        '
        Me.PicSt5_S_Ktf1_2.Location = New System.Drawing.Point(516, 360)
        Me.PicSt5_S_Ktf1_2.Name = "PicSt5_S_Ktf1_2"
        Me.PicSt5_S_Ktf1_2.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf1_2.TabIndex = 516
        Me.PicSt5_S_Ktf1_2.TabStop = False
        Me.PicSt5_S_Ktf1_2.Visible = False
        '
        'PicSt5_S_Ktf1_3
        '
        Me.PicSt5_S_Ktf1_3.Location = New System.Drawing.Point(541, 360)
        Me.PicSt5_S_Ktf1_3.Name = "PicSt5_S_Ktf1_3"
        Me.PicSt5_S_Ktf1_3.Size = New System.Drawing.Size(20, 15)
        Me.PicSt5_S_Ktf1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf1_3.TabIndex = 517
        Me.PicSt5_S_Ktf1_3.TabStop = False
        Me.PicSt5_S_Ktf1_3.Visible = False
        '
        'PicSt5_S_Ktf1_4
        '
        Me.PicSt5_S_Ktf1_4.Location = New System.Drawing.Point(567, 360)
        Me.PicSt5_S_Ktf1_4.Name = "PicSt5_S_Ktf1_4"
        Me.PicSt5_S_Ktf1_4.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf1_4.TabIndex = 518
        Me.PicSt5_S_Ktf1_4.TabStop = False
        Me.PicSt5_S_Ktf1_4.Visible = False
        '
        'PicSt5_S_Ktf1_4_Bkf0_0
        '
        Me.PicSt5_S_Ktf1_4_Bkf0_0.Location = New System.Drawing.Point(591, 360)
        Me.PicSt5_S_Ktf1_4_Bkf0_0.Name = "PicSt5_S_Ktf1_4_Bkf0_0"
        Me.PicSt5_S_Ktf1_4_Bkf0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf1_4_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf1_4_Bkf0_0.TabIndex = 519
        Me.PicSt5_S_Ktf1_4_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf1_4_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf1_4_Bkf1_0
        '
        Me.PicSt5_S_Ktf1_4_Bkf1_0.Location = New System.Drawing.Point(614, 360)
        Me.PicSt5_S_Ktf1_4_Bkf1_0.Name = "PicSt5_S_Ktf1_4_Bkf1_0"
        Me.PicSt5_S_Ktf1_4_Bkf1_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf1_4_Bkf1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf1_4_Bkf1_0.TabIndex = 520
        Me.PicSt5_S_Ktf1_4_Bkf1_0.TabStop = False
        Me.PicSt5_S_Ktf1_4_Bkf1_0.Visible = False
        '
        'PicSt5_S_Ktf1_1_Val0_0
        '
        Me.PicSt5_S_Ktf1_1_Val0_0.Location = New System.Drawing.Point(637, 360)
        Me.PicSt5_S_Ktf1_1_Val0_0.Name = "PicSt5_S_Ktf1_1_Val0_0"
        Me.PicSt5_S_Ktf1_1_Val0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf1_1_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf1_1_Val0_0.TabIndex = 521
        Me.PicSt5_S_Ktf1_1_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf1_1_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf1_3_Val0_0
        '
        Me.PicSt5_S_Ktf1_3_Val0_0.Location = New System.Drawing.Point(660, 360)
        Me.PicSt5_S_Ktf1_3_Val0_0.Name = "PicSt5_S_Ktf1_3_Val0_0"
        Me.PicSt5_S_Ktf1_3_Val0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf1_3_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf1_3_Val0_0.TabIndex = 522
        Me.PicSt5_S_Ktf1_3_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf1_3_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf1_4_Val0_0
        '
        Me.PicSt5_S_Ktf1_4_Val0_0.Location = New System.Drawing.Point(684, 360)
        Me.PicSt5_S_Ktf1_4_Val0_0.Name = "PicSt5_S_Ktf1_4_Val0_0"
        Me.PicSt5_S_Ktf1_4_Val0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf1_4_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf1_4_Val0_0.TabIndex = 523
        Me.PicSt5_S_Ktf1_4_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf1_4_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf1_4_Val1_0
        '
        Me.PicSt5_S_Ktf1_4_Val1_0.Location = New System.Drawing.Point(708, 360)
        Me.PicSt5_S_Ktf1_4_Val1_0.Name = "PicSt5_S_Ktf1_4_Val1_0"
        Me.PicSt5_S_Ktf1_4_Val1_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf1_4_Val1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf1_4_Val1_0.TabIndex = 524
        Me.PicSt5_S_Ktf1_4_Val1_0.TabStop = False
        Me.PicSt5_S_Ktf1_4_Val1_0.Visible = False
        '
        'PicSt5_S_Ktf1_4_Val2_0
        '
        Me.PicSt5_S_Ktf1_4_Val2_0.Location = New System.Drawing.Point(731, 360)
        Me.PicSt5_S_Ktf1_4_Val2_0.Name = "PicSt5_S_Ktf1_4_Val2_0"
        Me.PicSt5_S_Ktf1_4_Val2_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf1_4_Val2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf1_4_Val2_0.TabIndex = 525
        Me.PicSt5_S_Ktf1_4_Val2_0.TabStop = False
        Me.PicSt5_S_Ktf1_4_Val2_0.Visible = False
        '
        'PicSt5_S_Ktf1_4_Val3_0
        '
        Me.PicSt5_S_Ktf1_4_Val3_0.Location = New System.Drawing.Point(754, 360)
        Me.PicSt5_S_Ktf1_4_Val3_0.Name = "PicSt5_S_Ktf1_4_Val3_0"
        Me.PicSt5_S_Ktf1_4_Val3_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf1_4_Val3_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf1_4_Val3_0.TabIndex = 526
        Me.PicSt5_S_Ktf1_4_Val3_0.TabStop = False
        Me.PicSt5_S_Ktf1_4_Val3_0.Visible = False
        '
        'PicSt5_S_Ktf2_0
        '
        Me.PicSt5_S_Ktf2_0.Location = New System.Drawing.Point(778, 360)
        Me.PicSt5_S_Ktf2_0.Name = "PicSt5_S_Ktf2_0"
        Me.PicSt5_S_Ktf2_0.Size = New System.Drawing.Size(21, 15)
        Me.PicSt5_S_Ktf2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_0.TabIndex = 527
        Me.PicSt5_S_Ktf2_0.TabStop = False
        Me.PicSt5_S_Ktf2_0.Visible = False
        '
        'PicSt5_S_Ktf2_1
        '
        Me.PicSt5_S_Ktf2_1.Location = New System.Drawing.Point(0, 381)
        Me.PicSt5_S_Ktf2_1.Name = "PicSt5_S_Ktf2_1"
        Me.PicSt5_S_Ktf2_1.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_1.TabIndex = 528
        Me.PicSt5_S_Ktf2_1.TabStop = False
        Me.PicSt5_S_Ktf2_1.Visible = False
        '
        'PicSt5_S_Ktf2_2_1
        '
        Me.PicSt5_S_Ktf2_2_1.Location = New System.Drawing.Point(24, 381)
        Me.PicSt5_S_Ktf2_2_1.Name = "PicSt5_S_Ktf2_2_1"
        Me.PicSt5_S_Ktf2_2_1.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf2_2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_2_1.TabIndex = 529
        Me.PicSt5_S_Ktf2_2_1.TabStop = False
        Me.PicSt5_S_Ktf2_2_1.Visible = False
        '
        'PicSt5_S_Ktf2_2_2
        '
        Me.PicSt5_S_Ktf2_2_2.Location = New System.Drawing.Point(48, 381)
        Me.PicSt5_S_Ktf2_2_2.Name = "PicSt5_S_Ktf2_2_2"
        Me.PicSt5_S_Ktf2_2_2.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf2_2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_2_2.TabIndex = 530
        Me.PicSt5_S_Ktf2_2_2.TabStop = False
        Me.PicSt5_S_Ktf2_2_2.Visible = False
        '
        'PicSt5_S_Ktf2_3
        '
        Me.PicSt5_S_Ktf2_3.Location = New System.Drawing.Point(71, 381)
        Me.PicSt5_S_Ktf2_3.Name = "PicSt5_S_Ktf2_3"
        Me.PicSt5_S_Ktf2_3.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_3.TabIndex = 531
        Me.PicSt5_S_Ktf2_3.TabStop = False
        Me.PicSt5_S_Ktf2_3.Visible = False
        '
        'PicSt5_S_Ktf2_4
        '
        Me.PicSt5_S_Ktf2_4.Location = New System.Drawing.Point(95, 381)
        Me.PicSt5_S_Ktf2_4.Name = "PicSt5_S_Ktf2_4"
        Me.PicSt5_S_Ktf2_4.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_4.TabIndex = 532
        Me.PicSt5_S_Ktf2_4.TabStop = False
        Me.PicSt5_S_Ktf2_4.Visible = False
        '
        'PicSt5_S_Ktf2_5
        '
        Me.PicSt5_S_Ktf2_5.Location = New System.Drawing.Point(120, 381)
        Me.PicSt5_S_Ktf2_5.Name = "PicSt5_S_Ktf2_5"
        Me.PicSt5_S_Ktf2_5.Size = New System.Drawing.Size(20, 15)
        Me.PicSt5_S_Ktf2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_5.TabIndex = 533
        Me.PicSt5_S_Ktf2_5.TabStop = False
        Me.PicSt5_S_Ktf2_5.Visible = False
        '
        'PicSt5_S_Ktf2_5_Bkf0_0
        '
        Me.PicSt5_S_Ktf2_5_Bkf0_0.Location = New System.Drawing.Point(146, 381)
        Me.PicSt5_S_Ktf2_5_Bkf0_0.Name = "PicSt5_S_Ktf2_5_Bkf0_0"
        Me.PicSt5_S_Ktf2_5_Bkf0_0.Size = New System.Drawing.Size(21, 15)
        Me.PicSt5_S_Ktf2_5_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_5_Bkf0_0.TabIndex = 534
        Me.PicSt5_S_Ktf2_5_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf2_5_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf2_5_Bkf1_0
        '
        Me.PicSt5_S_Ktf2_5_Bkf1_0.Location = New System.Drawing.Point(173, 381)
        Me.PicSt5_S_Ktf2_5_Bkf1_0.Name = "PicSt5_S_Ktf2_5_Bkf1_0"
        Me.PicSt5_S_Ktf2_5_Bkf1_0.Size = New System.Drawing.Size(20, 15)
        Me.PicSt5_S_Ktf2_5_Bkf1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_5_Bkf1_0.TabIndex = 535
        Me.PicSt5_S_Ktf2_5_Bkf1_0.TabStop = False
        Me.PicSt5_S_Ktf2_5_Bkf1_0.Visible = False
        '
        'PicSt5_S_Ktf2_4_Bkf0_0
        '
        Me.PicSt5_S_Ktf2_4_Bkf0_0.Location = New System.Drawing.Point(199, 381)
        Me.PicSt5_S_Ktf2_4_Bkf0_0.Name = "PicSt5_S_Ktf2_4_Bkf0_0"
        Me.PicSt5_S_Ktf2_4_Bkf0_0.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf2_4_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_4_Bkf0_0.TabIndex = 536
        Me.PicSt5_S_Ktf2_4_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf2_4_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf2_0_Val0_0
        '
        Me.PicSt5_S_Ktf2_0_Val0_0.Location = New System.Drawing.Point(224, 381)
        Me.PicSt5_S_Ktf2_0_Val0_0.Name = "PicSt5_S_Ktf2_0_Val0_0"
        Me.PicSt5_S_Ktf2_0_Val0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf2_0_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_0_Val0_0.TabIndex = 537
        Me.PicSt5_S_Ktf2_0_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf2_0_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf2_3_Val0_0
        '
        Me.PicSt5_S_Ktf2_3_Val0_0.Location = New System.Drawing.Point(248, 381)
        Me.PicSt5_S_Ktf2_3_Val0_0.Name = "PicSt5_S_Ktf2_3_Val0_0"
        Me.PicSt5_S_Ktf2_3_Val0_0.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf2_3_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_3_Val0_0.TabIndex = 538
        Me.PicSt5_S_Ktf2_3_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf2_3_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf2_4_Val0_0
        '
        Me.PicSt5_S_Ktf2_4_Val0_0.Location = New System.Drawing.Point(273, 381)
        Me.PicSt5_S_Ktf2_4_Val0_0.Name = "PicSt5_S_Ktf2_4_Val0_0"
        Me.PicSt5_S_Ktf2_4_Val0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf2_4_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_4_Val0_0.TabIndex = 539
        Me.PicSt5_S_Ktf2_4_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf2_4_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf2_2_1_Val0_0
        '
        Me.PicSt5_S_Ktf2_2_1_Val0_0.Location = New System.Drawing.Point(297, 381)
        Me.PicSt5_S_Ktf2_2_1_Val0_0.Name = "PicSt5_S_Ktf2_2_1_Val0_0"
        Me.PicSt5_S_Ktf2_2_1_Val0_0.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf2_2_1_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_2_1_Val0_0.TabIndex = 540
        Me.PicSt5_S_Ktf2_2_1_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf2_2_1_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf2_4_Val1_0
        '
        Me.PicSt5_S_Ktf2_4_Val1_0.Location = New System.Drawing.Point(322, 381)
        Me.PicSt5_S_Ktf2_4_Val1_0.Name = "PicSt5_S_Ktf2_4_Val1_0"
        Me.PicSt5_S_Ktf2_4_Val1_0.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf2_4_Val1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_4_Val1_0.TabIndex = 541
        Me.PicSt5_S_Ktf2_4_Val1_0.TabStop = False
        Me.PicSt5_S_Ktf2_4_Val1_0.Visible = False
        '
        'PicSt5_S_Ktf2_5_Val0_0
        '
        Me.PicSt5_S_Ktf2_5_Val0_0.Location = New System.Drawing.Point(347, 381)
        Me.PicSt5_S_Ktf2_5_Val0_0.Name = "PicSt5_S_Ktf2_5_Val0_0"
        Me.PicSt5_S_Ktf2_5_Val0_0.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf2_5_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_5_Val0_0.TabIndex = 542
        Me.PicSt5_S_Ktf2_5_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf2_5_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf2_4_Val2_0
        '
        Me.PicSt5_S_Ktf2_4_Val2_0.Location = New System.Drawing.Point(372, 381)
        Me.PicSt5_S_Ktf2_4_Val2_0.Name = "PicSt5_S_Ktf2_4_Val2_0"
        Me.PicSt5_S_Ktf2_4_Val2_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf2_4_Val2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf2_4_Val2_0.TabIndex = 543
        Me.PicSt5_S_Ktf2_4_Val2_0.TabStop = False
        Me.PicSt5_S_Ktf2_4_Val2_0.Visible = False
        '
        'PicSt5_S_Ktf3_0_0
        '
        Me.PicSt5_S_Ktf3_0_0.Location = New System.Drawing.Point(396, 381)
        Me.PicSt5_S_Ktf3_0_0.Name = "PicSt5_S_Ktf3_0_0"
        Me.PicSt5_S_Ktf3_0_0.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf3_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_0_0.TabIndex = 544
        Me.PicSt5_S_Ktf3_0_0.TabStop = False
        Me.PicSt5_S_Ktf3_0_0.Visible = False
        '
        'PicSt5_S_Ktf3_0_1
        '
        Me.PicSt5_S_Ktf3_0_1.Location = New System.Drawing.Point(421, 381)
        Me.PicSt5_S_Ktf3_0_1.Name = "PicSt5_S_Ktf3_0_1"
        Me.PicSt5_S_Ktf3_0_1.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf3_0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_0_1.TabIndex = 545
        Me.PicSt5_S_Ktf3_0_1.TabStop = False
        Me.PicSt5_S_Ktf3_0_1.Visible = False
        '
        'PicSt5_S_Ktf3_1
        '
        Me.PicSt5_S_Ktf3_1.Location = New System.Drawing.Point(445, 381)
        Me.PicSt5_S_Ktf3_1.Name = "PicSt5_S_Ktf3_1"
        Me.PicSt5_S_Ktf3_1.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf3_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_1.TabIndex = 546
        Me.PicSt5_S_Ktf3_1.TabStop = False
        Me.PicSt5_S_Ktf3_1.Visible = False
        '
        'PicSt5_S_Ktf3_2
        '
        Me.PicSt5_S_Ktf3_2.Location = New System.Drawing.Point(468, 381)
        Me.PicSt5_S_Ktf3_2.Name = "PicSt5_S_Ktf3_2"
        Me.PicSt5_S_Ktf3_2.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf3_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_2.TabIndex = 547
        Me.PicSt5_S_Ktf3_2.TabStop = False
        Me.PicSt5_S_Ktf3_2.Visible = False
        '
        'PicSt5_S_Ktf3_3
        '
        Me.PicSt5_S_Ktf3_3.Location = New System.Drawing.Point(492, 381)
        Me.PicSt5_S_Ktf3_3.Name = "PicSt5_S_Ktf3_3"
        Me.PicSt5_S_Ktf3_3.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf3_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_3.TabIndex = 548
        Me.PicSt5_S_Ktf3_3.TabStop = False
        Me.PicSt5_S_Ktf3_3.Visible = False
        '
        'PicSt5_S_Ktf3_4
        '
        Me.PicSt5_S_Ktf3_4.Location = New System.Drawing.Point(516, 381)
        Me.PicSt5_S_Ktf3_4.Name = "PicSt5_S_Ktf3_4"
        Me.PicSt5_S_Ktf3_4.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf3_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_4.TabIndex = 549
        Me.PicSt5_S_Ktf3_4.TabStop = False
        Me.PicSt5_S_Ktf3_4.Visible = False
        '
        'PicSt5_S_Ktf3_5
        '
        Me.PicSt5_S_Ktf3_5.Location = New System.Drawing.Point(541, 381)
        Me.PicSt5_S_Ktf3_5.Name = "PicSt5_S_Ktf3_5"
        Me.PicSt5_S_Ktf3_5.Size = New System.Drawing.Size(20, 15)
        Me.PicSt5_S_Ktf3_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_5.TabIndex = 550
        Me.PicSt5_S_Ktf3_5.TabStop = False
        Me.PicSt5_S_Ktf3_5.Visible = False
        '
        'PicSt5_S_Ktf3_0_0_Bkf0_0
        '
        Me.PicSt5_S_Ktf3_0_0_Bkf0_0.Location = New System.Drawing.Point(567, 381)
        Me.PicSt5_S_Ktf3_0_0_Bkf0_0.Name = "PicSt5_S_Ktf3_0_0_Bkf0_0"
        Me.PicSt5_S_Ktf3_0_0_Bkf0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf3_0_0_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_0_0_Bkf0_0.TabIndex = 551
        Me.PicSt5_S_Ktf3_0_0_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf3_0_0_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf3_0_0_Bkf1_0
        '
        Me.PicSt5_S_Ktf3_0_0_Bkf1_0.Location = New System.Drawing.Point(591, 381)
        Me.PicSt5_S_Ktf3_0_0_Bkf1_0.Name = "PicSt5_S_Ktf3_0_0_Bkf1_0"
        Me.PicSt5_S_Ktf3_0_0_Bkf1_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf3_0_0_Bkf1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_0_0_Bkf1_0.TabIndex = 552
        Me.PicSt5_S_Ktf3_0_0_Bkf1_0.TabStop = False
        Me.PicSt5_S_Ktf3_0_0_Bkf1_0.Visible = False
        '
        'PicSt5_S_Ktf3_0_0_Bkf2_0
        '
        Me.PicSt5_S_Ktf3_0_0_Bkf2_0.Location = New System.Drawing.Point(614, 381)
        Me.PicSt5_S_Ktf3_0_0_Bkf2_0.Name = "PicSt5_S_Ktf3_0_0_Bkf2_0"
        Me.PicSt5_S_Ktf3_0_0_Bkf2_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf3_0_0_Bkf2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_0_0_Bkf2_0.TabIndex = 553
        Me.PicSt5_S_Ktf3_0_0_Bkf2_0.TabStop = False
        Me.PicSt5_S_Ktf3_0_0_Bkf2_0.Visible = False
        '
        'PicSt5_S_Ktf3_0_1_Bkf0_0
        '
        Me.PicSt5_S_Ktf3_0_1_Bkf0_0.Location = New System.Drawing.Point(637, 381)
        Me.PicSt5_S_Ktf3_0_1_Bkf0_0.Name = "PicSt5_S_Ktf3_0_1_Bkf0_0"
        Me.PicSt5_S_Ktf3_0_1_Bkf0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf3_0_1_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_0_1_Bkf0_0.TabIndex = 554
        Me.PicSt5_S_Ktf3_0_1_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf3_0_1_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf3_0_1_Bkf1_0
        '
        Me.PicSt5_S_Ktf3_0_1_Bkf1_0.Location = New System.Drawing.Point(660, 381)
        Me.PicSt5_S_Ktf3_0_1_Bkf1_0.Name = "PicSt5_S_Ktf3_0_1_Bkf1_0"
        Me.PicSt5_S_Ktf3_0_1_Bkf1_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf3_0_1_Bkf1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_0_1_Bkf1_0.TabIndex = 555
        Me.PicSt5_S_Ktf3_0_1_Bkf1_0.TabStop = False
        Me.PicSt5_S_Ktf3_0_1_Bkf1_0.Visible = False
        '
        'PicSt5_S_Ktf3_5_Val0_0
        '
        Me.PicSt5_S_Ktf3_5_Val0_0.Location = New System.Drawing.Point(684, 381)
        Me.PicSt5_S_Ktf3_5_Val0_0.Name = "PicSt5_S_Ktf3_5_Val0_0"
        Me.PicSt5_S_Ktf3_5_Val0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf3_5_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_5_Val0_0.TabIndex = 556
        Me.PicSt5_S_Ktf3_5_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf3_5_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf3_5_Val0_1
        '
        Me.PicSt5_S_Ktf3_5_Val0_1.Location = New System.Drawing.Point(708, 381)
        Me.PicSt5_S_Ktf3_5_Val0_1.Name = "PicSt5_S_Ktf3_5_Val0_1"
        Me.PicSt5_S_Ktf3_5_Val0_1.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf3_5_Val0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_5_Val0_1.TabIndex = 557
        Me.PicSt5_S_Ktf3_5_Val0_1.TabStop = False
        Me.PicSt5_S_Ktf3_5_Val0_1.Visible = False
        '
        'PicSt5_S_Ktf3_0_1_Val0_0
        '
        Me.PicSt5_S_Ktf3_0_1_Val0_0.Location = New System.Drawing.Point(731, 381)
        Me.PicSt5_S_Ktf3_0_1_Val0_0.Name = "PicSt5_S_Ktf3_0_1_Val0_0"
        Me.PicSt5_S_Ktf3_0_1_Val0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf3_0_1_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_0_1_Val0_0.TabIndex = 558
        Me.PicSt5_S_Ktf3_0_1_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf3_0_1_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf3_0_1_Val1_0
        '
        Me.PicSt5_S_Ktf3_0_1_Val1_0.Location = New System.Drawing.Point(754, 381)
        Me.PicSt5_S_Ktf3_0_1_Val1_0.Name = "PicSt5_S_Ktf3_0_1_Val1_0"
        Me.PicSt5_S_Ktf3_0_1_Val1_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf3_0_1_Val1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_0_1_Val1_0.TabIndex = 559
        Me.PicSt5_S_Ktf3_0_1_Val1_0.TabStop = False
        Me.PicSt5_S_Ktf3_0_1_Val1_0.Visible = False
        '
        'PicSt5_S_Ktf3_0_1_Val2_0
        '
        Me.PicSt5_S_Ktf3_0_1_Val2_0.Location = New System.Drawing.Point(778, 381)
        Me.PicSt5_S_Ktf3_0_1_Val2_0.Name = "PicSt5_S_Ktf3_0_1_Val2_0"
        Me.PicSt5_S_Ktf3_0_1_Val2_0.Size = New System.Drawing.Size(21, 15)
        Me.PicSt5_S_Ktf3_0_1_Val2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_0_1_Val2_0.TabIndex = 560
        Me.PicSt5_S_Ktf3_0_1_Val2_0.TabStop = False
        Me.PicSt5_S_Ktf3_0_1_Val2_0.Visible = False
        '
        'PicSt5_S_Ktf3_0_0_Val0_0
        '
        Me.PicSt5_S_Ktf3_0_0_Val0_0.Location = New System.Drawing.Point(0, 402)
        Me.PicSt5_S_Ktf3_0_0_Val0_0.Name = "PicSt5_S_Ktf3_0_0_Val0_0"
        Me.PicSt5_S_Ktf3_0_0_Val0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf3_0_0_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_0_0_Val0_0.TabIndex = 561
        Me.PicSt5_S_Ktf3_0_0_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf3_0_0_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf3_0_0_Val1_0
        '
        Me.PicSt5_S_Ktf3_0_0_Val1_0.Location = New System.Drawing.Point(24, 402)
        Me.PicSt5_S_Ktf3_0_0_Val1_0.Name = "PicSt5_S_Ktf3_0_0_Val1_0"
        Me.PicSt5_S_Ktf3_0_0_Val1_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf3_0_0_Val1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf3_0_0_Val1_0.TabIndex = 562
        Me.PicSt5_S_Ktf3_0_0_Val1_0.TabStop = False
        Me.PicSt5_S_Ktf3_0_0_Val1_0.Visible = False
        '
        'PicSt5_S_Ktf4_0
        '
        Me.PicSt5_S_Ktf4_0.Location = New System.Drawing.Point(48, 402)
        Me.PicSt5_S_Ktf4_0.Name = "PicSt5_S_Ktf4_0"
        Me.PicSt5_S_Ktf4_0.Size = New System.Drawing.Size(17, 15)
        Me.PicSt5_S_Ktf4_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_0.TabIndex = 563
        Me.PicSt5_S_Ktf4_0.TabStop = False
        Me.PicSt5_S_Ktf4_0.Visible = False
        '
        'PicSt5_S_Ktf4_1
        '
        Me.PicSt5_S_Ktf4_1.Location = New System.Drawing.Point(71, 402)
        Me.PicSt5_S_Ktf4_1.Name = "PicSt5_S_Ktf4_1"
        Me.PicSt5_S_Ktf4_1.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf4_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_1.TabIndex = 564
        Me.PicSt5_S_Ktf4_1.TabStop = False
        Me.PicSt5_S_Ktf4_1.Visible = False
        '
        'PicSt5_S_Ktf4_2
        '
        Me.PicSt5_S_Ktf4_2.Location = New System.Drawing.Point(95, 402)
        Me.PicSt5_S_Ktf4_2.Name = "PicSt5_S_Ktf4_2"
        Me.PicSt5_S_Ktf4_2.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf4_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_2.TabIndex = 565
        Me.PicSt5_S_Ktf4_2.TabStop = False
        Me.PicSt5_S_Ktf4_2.Visible = False
        '
        'PicSt5_S_Ktf4_3
        '
        Me.PicSt5_S_Ktf4_3.Location = New System.Drawing.Point(120, 402)
        Me.PicSt5_S_Ktf4_3.Name = "PicSt5_S_Ktf4_3"
        Me.PicSt5_S_Ktf4_3.Size = New System.Drawing.Size(20, 15)
        Me.PicSt5_S_Ktf4_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_3.TabIndex = 566
        Me.PicSt5_S_Ktf4_3.TabStop = False
        Me.PicSt5_S_Ktf4_3.Visible = False
        '
        'PicSt5_S_Ktf4_4
        '
        Me.PicSt5_S_Ktf4_4.Location = New System.Drawing.Point(146, 402)
        Me.PicSt5_S_Ktf4_4.Name = "PicSt5_S_Ktf4_4"
        Me.PicSt5_S_Ktf4_4.Size = New System.Drawing.Size(21, 15)
        Me.PicSt5_S_Ktf4_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_4.TabIndex = 567
        Me.PicSt5_S_Ktf4_4.TabStop = False
        Me.PicSt5_S_Ktf4_4.Visible = False
        '
        'PicSt5_S_Ktf4_5
        '
        Me.PicSt5_S_Ktf4_5.Location = New System.Drawing.Point(173, 402)
        Me.PicSt5_S_Ktf4_5.Name = "PicSt5_S_Ktf4_5"
        Me.PicSt5_S_Ktf4_5.Size = New System.Drawing.Size(20, 15)
        Me.PicSt5_S_Ktf4_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_5.TabIndex = 568
        Me.PicSt5_S_Ktf4_5.TabStop = False
        Me.PicSt5_S_Ktf4_5.Visible = False
        '
        'PicSt5_S_Ktf4_0_Bkf0_0
        '
        Me.PicSt5_S_Ktf4_0_Bkf0_0.Location = New System.Drawing.Point(199, 402)
        Me.PicSt5_S_Ktf4_0_Bkf0_0.Name = "PicSt5_S_Ktf4_0_Bkf0_0"
        Me.PicSt5_S_Ktf4_0_Bkf0_0.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf4_0_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_0_Bkf0_0.TabIndex = 569
        Me.PicSt5_S_Ktf4_0_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf4_0_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf4_1_Bkf0_0
        '
        Me.PicSt5_S_Ktf4_1_Bkf0_0.Location = New System.Drawing.Point(224, 402)
        Me.PicSt5_S_Ktf4_1_Bkf0_0.Name = "PicSt5_S_Ktf4_1_Bkf0_0"
        Me.PicSt5_S_Ktf4_1_Bkf0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf4_1_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_1_Bkf0_0.TabIndex = 570
        Me.PicSt5_S_Ktf4_1_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf4_1_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf4_4_Bkf0_0
        '
        Me.PicSt5_S_Ktf4_4_Bkf0_0.Location = New System.Drawing.Point(248, 402)
        Me.PicSt5_S_Ktf4_4_Bkf0_0.Name = "PicSt5_S_Ktf4_4_Bkf0_0"
        Me.PicSt5_S_Ktf4_4_Bkf0_0.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf4_4_Bkf0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_4_Bkf0_0.TabIndex = 571
        Me.PicSt5_S_Ktf4_4_Bkf0_0.TabStop = False
        Me.PicSt5_S_Ktf4_4_Bkf0_0.Visible = False
        '
        'PicSt5_S_Ktf4_2_Val0_0
        '
        Me.PicSt5_S_Ktf4_2_Val0_0.Location = New System.Drawing.Point(273, 402)
        Me.PicSt5_S_Ktf4_2_Val0_0.Name = "PicSt5_S_Ktf4_2_Val0_0"
        Me.PicSt5_S_Ktf4_2_Val0_0.Size = New System.Drawing.Size(18, 15)
        Me.PicSt5_S_Ktf4_2_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_2_Val0_0.TabIndex = 572
        Me.PicSt5_S_Ktf4_2_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf4_2_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf4_0_Val0_0
        '
        Me.PicSt5_S_Ktf4_0_Val0_0.Location = New System.Drawing.Point(297, 402)
        Me.PicSt5_S_Ktf4_0_Val0_0.Name = "PicSt5_S_Ktf4_0_Val0_0"
        Me.PicSt5_S_Ktf4_0_Val0_0.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf4_0_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_0_Val0_0.TabIndex = 573
        Me.PicSt5_S_Ktf4_0_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf4_0_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf4_5_Val0_0
        '
        Me.PicSt5_S_Ktf4_5_Val0_0.Location = New System.Drawing.Point(322, 402)
        Me.PicSt5_S_Ktf4_5_Val0_0.Name = "PicSt5_S_Ktf4_5_Val0_0"
        Me.PicSt5_S_Ktf4_5_Val0_0.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf4_5_Val0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_5_Val0_0.TabIndex = 574
        Me.PicSt5_S_Ktf4_5_Val0_0.TabStop = False
        Me.PicSt5_S_Ktf4_5_Val0_0.Visible = False
        '
        'PicSt5_S_Ktf4_2_Val1_0
        '
        Me.PicSt5_S_Ktf4_2_Val1_0.Location = New System.Drawing.Point(347, 402)
        Me.PicSt5_S_Ktf4_2_Val1_0.Name = "PicSt5_S_Ktf4_2_Val1_0"
        Me.PicSt5_S_Ktf4_2_Val1_0.Size = New System.Drawing.Size(19, 15)
        Me.PicSt5_S_Ktf4_2_Val1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt5_S_Ktf4_2_Val1_0.TabIndex = 575
        Me.PicSt5_S_Ktf4_2_Val1_0.TabStop = False
        Me.PicSt5_S_Ktf4_2_Val1_0.Visible = False
        '
        'PicSt5_S_Ktf4_3_Val0_0
        '
        Me.PicSt5_S_Ktf4_3_Val0_0.Location = New System.Drawing.Point(372, 402)
        Me.PicSt5_S_Ktf4_3_Val0_0.Name = "PicSt5_S_Ktf4_3_Val0_0"
    End Sub

End Class
