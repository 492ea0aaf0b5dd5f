Partial Public Class Form1
    '												    Enmy |*|
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' m_Jiki_No picks the ship art; the drawing methods handle only 1 to 3. m_Back_No of 1, 3, 5
    ''' or 7 makes the lock markers rotate.
    ''' </summary>
    Public m_Back_No As Integer : Public m_Jiki_No As Integer
    ''' <summary>
    ''' These flags count as on only when equal to 1, and the lock and laser drawing is skipped
    ''' until m_GameTime reaches 201.
    ''' </summary>
    Public m_Lock_On As Integer : Public m_Laser_On As Integer : Public m_GameTime As Integer

    '    ***** Shot *****
    '    ***** *JikiShot1_1 *****

    '    ***** Lock1_1 *****

    '***** Teki1_1 *****
    Public Const ch_Teki1_1_MAX As Integer = 577 - 255

    '*****

    '*****
    '*****

End Class
