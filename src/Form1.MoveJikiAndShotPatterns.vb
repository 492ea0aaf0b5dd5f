' Per-tick scripting for a scrolling stage and its ship, keyed on the shared tick counter
' m_GameTime and the stage number m_Back_No. PtnMoveBack_Ob_0_0_5 places a background object at
' fixed ticks in stages 1 to 3. It then lays out thirteen PutTeki1_1p ids around that object's
' stored position and moves all forty background object slots. MoveJiki1_1 scripts the ship's
' entry, applies its step values, clamps it to the screen and runs a 20-tick up-and-down counter.
' The Set_ methods fill shot slots from the ship's current position, but only when
' ch_Jiki1_1_Shot1_1_Py_St matches the step tied to the slot group they are given.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Ship position. From tick 221 MoveJiki1_1 keeps Px within 0 to m_Screen_Width - 60, and new
	''' shots start from it at Px + 15, Py - 30.
	''' </summary>
	Public ch_Jiki1_1_Px As Integer
	Public ch_Jiki1_1_Py As Integer
	''' <summary>
	''' Per-tick step added to the position. The entry script sets these to 0 and -6, and from tick
	''' 291 they are applied as they stand.
	''' </summary>
	Public ch_Jiki1_1_Dx As Integer
	Public ch_Jiki1_1_Dy As Integer
	''' <summary>
	''' Four countdowns that MoveJiki1_1 lowers by 1 on each call and floors at 0, so a value of 3
	''' reaches 0 after three calls and stays there.
	''' </summary>
	Public ch_Jiki1_1_Sx1_1 As Integer
	Public ch_Jiki1_1_Sx1_2 As Integer
	Public ch_Jiki1_1_Sy1_1 As Integer
	Public ch_Jiki1_1_Sy1_2 As Integer
	''' <summary>
	''' Phase (0 to 20) and running value of the 20-tick cycle at the end of MoveJiki1_1. In each
	''' cycle the value climbs by 10 and falls by 10.
	''' </summary>
	Public ch_Jiki1_1_BkfCt1_1 As Integer
	Public ch_Jiki1_1_BkfCnt1_1 As Integer
	''' <summary>
	''' MoveJiki1_1 does nothing unless this is 1 or 2.
	''' </summary>
	Public ch_Jiki1_1_Active As Integer

	''' <summary>
	''' Step value that the Set_ methods compare against 1 + Jst001 * 3, so slot group 2 fires when
	''' it equals 7.
	''' </summary>
	Public ch_Jiki1_1_Shot1_1_Py_St As Integer

	Public Const ch_Teki1_1_V_Val1_1_0_MAX As Integer = 71
    ''' <summary>
    ''' Acts in stages 1 to 3 only on the exact ticks 2500, 3499 and 3500, so a tick that is skipped
    ''' or repeated skips or repeats that placement. The PutTeki1_1p positions are read from
    ''' ch_Back0_0_5_Ob_Px/Py after PutBack_Ob_0_0_5 has run, so the layout follows wherever that
    ''' call leaves the object.
    ''' </summary>
    Public Sub PtnMoveBack_Ob_0_0_5()

        '戦車 196

        '背景1
        If m_Back_No = 1 Then
            If m_GameTime = 1200 Then
            End If
            If m_GameTime = 1700 Then
            End If
            If m_GameTime = 2300 Then
            End If
            If m_GameTime = 2500 Then
                ' Ids 305 to 317 form a pattern symmetric about the column at Px + 196: pairs at
                ' ±64, ±94 and ±180, plus five ids on the column itself. The - 600 + 600 cancels,
                ' so 305 lands at Py + 453 and 316 at Py - 182. CInt rounds the Double sum back to
                ' Integer.
                PutBack_Ob_0_0_5(0, 189, -1440, 0, 4)
                PutTeki1_1p(305, CInt(ch_Back0_0_5_Ob_Px(0) + 196# - 64#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 + 453, 0, 4)
                PutTeki1_1p(306, CInt(ch_Back0_0_5_Ob_Px(0) + 196# + 64#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 + 453, 0, 4)
                PutTeki1_1p(307, CInt(ch_Back0_0_5_Ob_Px(0) + 196#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 + 308, 0, 4)
                PutTeki1_1p(308, CInt(ch_Back0_0_5_Ob_Px(0) + 196# - 94#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(309, CInt(ch_Back0_0_5_Ob_Px(0) + 196# + 94#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(310, CInt(ch_Back0_0_5_Ob_Px(0) + 196# - 180#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(311, CInt(ch_Back0_0_5_Ob_Px(0) + 196# + 180#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(312, CInt(ch_Back0_0_5_Ob_Px(0) + 196# - 64#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 453, 0, 4)
                PutTeki1_1p(313, CInt(ch_Back0_0_5_Ob_Px(0) + 196# + 64#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 453, 0, 4)
                PutTeki1_1p(314, CInt(ch_Back0_0_5_Ob_Px(0) + 196#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 308, 0, 4)
                PutTeki1_1p(315, CInt(ch_Back0_0_5_Ob_Px(0) + 196#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 + 168, 0, 4)
                PutTeki1_1p(316, CInt(ch_Back0_0_5_Ob_Px(0) + 196#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 168 - 14, 0, 4)
                PutTeki1_1p(317, CInt(ch_Back0_0_5_Ob_Px(0) + 196#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 15, 0, 4)
            End If
            ' Runs one tick before the same ids 305 to 317 are placed again, this time around
            ' object slot 1.
            If m_GameTime = 3499 Then
                InitTeki1_1_Hou_305_317()
            End If
            If m_GameTime = 3500 Then
                ' Same layout as at tick 2500, but read from object slot 1 instead of slot 0.
                PutBack_Ob_0_0_5(1, 189, -1440, 0, 4)
                PutTeki1_1p(305, CInt(ch_Back0_0_5_Ob_Px(1) + 196# - 64#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 + 453, 0, 4)
                PutTeki1_1p(306, CInt(ch_Back0_0_5_Ob_Px(1) + 196# + 64#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 + 453, 0, 4)
                PutTeki1_1p(307, CInt(ch_Back0_0_5_Ob_Px(1) + 196#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 + 308, 0, 4)
                PutTeki1_1p(308, CInt(ch_Back0_0_5_Ob_Px(1) + 196# - 94#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(309, CInt(ch_Back0_0_5_Ob_Px(1) + 196# + 94#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(310, CInt(ch_Back0_0_5_Ob_Px(1) + 196# - 180#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(311, CInt(ch_Back0_0_5_Ob_Px(1) + 196# + 180#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(312, CInt(ch_Back0_0_5_Ob_Px(1) + 196# - 64#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 453, 0, 4)
                PutTeki1_1p(313, CInt(ch_Back0_0_5_Ob_Px(1) + 196# + 64#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 453, 0, 4)
                PutTeki1_1p(314, CInt(ch_Back0_0_5_Ob_Px(1) + 196#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 308, 0, 4)
                PutTeki1_1p(315, CInt(ch_Back0_0_5_Ob_Px(1) + 196#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 + 168, 0, 4)
                PutTeki1_1p(316, CInt(ch_Back0_0_5_Ob_Px(1) + 196#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 168 - 14, 0, 4)
                PutTeki1_1p(317, CInt(ch_Back0_0_5_Ob_Px(1) + 196#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 15, 0, 4)
            End If
        End If

        '背景2
        If m_Back_No = 2 Then
            If m_GameTime = 1200 Then
            End If
            If m_GameTime = 1700 Then
            End If
            If m_GameTime = 2300 Then
            End If
            If m_GameTime = 2500 Then
                ' The object x and the column offset change from stage to stage but always sum to
                ' 385: 189 + 196, 200 + 185 and 80 + 305.
                PutBack_Ob_0_0_5(0, 200, -1440, 0, 4)
                PutTeki1_1p(305, CInt(ch_Back0_0_5_Ob_Px(0) + 185# - 64#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 + 453, 0, 4)
                PutTeki1_1p(306, CInt(ch_Back0_0_5_Ob_Px(0) + 185# + 64#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 + 453, 0, 4)
                PutTeki1_1p(307, CInt(ch_Back0_0_5_Ob_Px(0) + 185#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 + 308, 0, 4)
                PutTeki1_1p(308, CInt(ch_Back0_0_5_Ob_Px(0) + 185# - 94#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(309, CInt(ch_Back0_0_5_Ob_Px(0) + 185# + 94#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(310, CInt(ch_Back0_0_5_Ob_Px(0) + 185# - 180#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(311, CInt(ch_Back0_0_5_Ob_Px(0) + 185# + 180#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(312, CInt(ch_Back0_0_5_Ob_Px(0) + 185# - 64#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 453, 0, 4)
                PutTeki1_1p(313, CInt(ch_Back0_0_5_Ob_Px(0) + 185# + 64#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 453, 0, 4)
                PutTeki1_1p(314, CInt(ch_Back0_0_5_Ob_Px(0) + 185#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 308, 0, 4)
                PutTeki1_1p(315, CInt(ch_Back0_0_5_Ob_Px(0) + 185#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 + 168, 0, 4)
                PutTeki1_1p(316, CInt(ch_Back0_0_5_Ob_Px(0) + 185#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 168 - 14, 0, 4)
                PutTeki1_1p(317, CInt(ch_Back0_0_5_Ob_Px(0) + 185#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 15, 0, 4)
            End If
            If m_GameTime = 3499 Then
                InitTeki1_1_Hou_305_317()
            End If
            If m_GameTime = 3500 Then
                PutBack_Ob_0_0_5(1, 200, -1440, 0, 4)
                PutTeki1_1p(305, CInt(ch_Back0_0_5_Ob_Px(1) + 185# - 64#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 + 453, 0, 4)
                PutTeki1_1p(306, CInt(ch_Back0_0_5_Ob_Px(1) + 185# + 64#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 + 453, 0, 4)
                PutTeki1_1p(307, CInt(ch_Back0_0_5_Ob_Px(1) + 185#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 + 308, 0, 4)
                PutTeki1_1p(308, CInt(ch_Back0_0_5_Ob_Px(1) + 185# - 94#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(309, CInt(ch_Back0_0_5_Ob_Px(1) + 185# + 94#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(310, CInt(ch_Back0_0_5_Ob_Px(1) + 185# - 180#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(311, CInt(ch_Back0_0_5_Ob_Px(1) + 185# + 180#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(312, CInt(ch_Back0_0_5_Ob_Px(1) + 185# - 64#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 453, 0, 4)
                PutTeki1_1p(313, CInt(ch_Back0_0_5_Ob_Px(1) + 185# + 64#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 453, 0, 4)
                PutTeki1_1p(314, CInt(ch_Back0_0_5_Ob_Px(1) + 185#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 308, 0, 4)
                PutTeki1_1p(315, CInt(ch_Back0_0_5_Ob_Px(1) + 185#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 + 168, 0, 4)
                PutTeki1_1p(316, CInt(ch_Back0_0_5_Ob_Px(1) + 185#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 168 - 14, 0, 4)
                PutTeki1_1p(317, CInt(ch_Back0_0_5_Ob_Px(1) + 185#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 15, 0, 4)
            End If
        End If

        '背景3
        If m_Back_No = 3 Then
            If m_GameTime = 1200 Then
            End If
            If m_GameTime = 1700 Then
            End If
            If m_GameTime = 2300 Then
            End If
            If m_GameTime = 2500 Then
                PutBack_Ob_0_0_5(0, 80, -1440, 0, 4)
                PutTeki1_1p(305, CInt(ch_Back0_0_5_Ob_Px(0) + 305# - 64#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 + 453, 0, 4)
                PutTeki1_1p(306, CInt(ch_Back0_0_5_Ob_Px(0) + 305# + 64#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 + 453, 0, 4)
                PutTeki1_1p(307, CInt(ch_Back0_0_5_Ob_Px(0) + 305#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 + 308, 0, 4)
                PutTeki1_1p(308, CInt(ch_Back0_0_5_Ob_Px(0) + 305# - 94#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(309, CInt(ch_Back0_0_5_Ob_Px(0) + 305# + 94#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(310, CInt(ch_Back0_0_5_Ob_Px(0) + 305# - 180#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(311, CInt(ch_Back0_0_5_Ob_Px(0) + 305# + 180#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(312, CInt(ch_Back0_0_5_Ob_Px(0) + 305# - 64#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 453, 0, 4)
                PutTeki1_1p(313, CInt(ch_Back0_0_5_Ob_Px(0) + 305# + 64#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 453, 0, 4)
                PutTeki1_1p(314, CInt(ch_Back0_0_5_Ob_Px(0) + 305#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 308, 0, 4)
                PutTeki1_1p(315, CInt(ch_Back0_0_5_Ob_Px(0) + 305#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 + 168, 0, 4)
                PutTeki1_1p(316, CInt(ch_Back0_0_5_Ob_Px(0) + 305#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 168 - 14, 0, 4)
                PutTeki1_1p(317, CInt(ch_Back0_0_5_Ob_Px(0) + 305#), ch_Back0_0_5_Ob_Py(0) - 600 + 600 - 15, 0, 4)
            End If
            If m_GameTime = 3499 Then
                InitTeki1_1_Hou_305_317()
            End If
            If m_GameTime = 3500 Then
                PutBack_Ob_0_0_5(1, 80, -1440, 0, 4)
                PutTeki1_1p(305, CInt(ch_Back0_0_5_Ob_Px(1) + 305# - 64#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 + 453, 0, 4)
                PutTeki1_1p(306, CInt(ch_Back0_0_5_Ob_Px(1) + 305# + 64#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 + 453, 0, 4)
                PutTeki1_1p(307, CInt(ch_Back0_0_5_Ob_Px(1) + 305#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 + 308, 0, 4)
                PutTeki1_1p(308, CInt(ch_Back0_0_5_Ob_Px(1) + 305# - 94#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(309, CInt(ch_Back0_0_5_Ob_Px(1) + 305# + 94#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(310, CInt(ch_Back0_0_5_Ob_Px(1) + 305# - 180#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(311, CInt(ch_Back0_0_5_Ob_Px(1) + 305# + 180#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 30, 0, 4)
                PutTeki1_1p(312, CInt(ch_Back0_0_5_Ob_Px(1) + 305# - 64#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 453, 0, 4)
                PutTeki1_1p(313, CInt(ch_Back0_0_5_Ob_Px(1) + 305# + 64#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 453, 0, 4)
                PutTeki1_1p(314, CInt(ch_Back0_0_5_Ob_Px(1) + 305#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 308, 0, 4)
                PutTeki1_1p(315, CInt(ch_Back0_0_5_Ob_Px(1) + 305#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 + 168, 0, 4)
                PutTeki1_1p(316, CInt(ch_Back0_0_5_Ob_Px(1) + 305#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 168 - 14, 0, 4)
                PutTeki1_1p(317, CInt(ch_Back0_0_5_Ob_Px(1) + 305#), ch_Back0_0_5_Ob_Py(1) - 600 + 600 - 15, 0, 4)
            End If
        End If

        '背景1~
        If m_Back_No >= 1 And m_Back_No <= 5 Or m_Back_No >= 6 And m_Back_No <= 8 Then
            ' All forty slots, 0 to 39, are moved on each call, not just slots 0 and 1 that are
            ' placed above.
            MoveBack_Ob_0_0_5(0)
            MoveBack_Ob_0_0_5(1)
            MoveBack_Ob_0_0_5(2)
            MoveBack_Ob_0_0_5(3)
            MoveBack_Ob_0_0_5(4)
            MoveBack_Ob_0_0_5(5)
            MoveBack_Ob_0_0_5(6)
            MoveBack_Ob_0_0_5(7)
            MoveBack_Ob_0_0_5(8)
            MoveBack_Ob_0_0_5(9)
            MoveBack_Ob_0_0_5(10)
            MoveBack_Ob_0_0_5(11)
            MoveBack_Ob_0_0_5(12)
            MoveBack_Ob_0_0_5(13)
            MoveBack_Ob_0_0_5(14)
            MoveBack_Ob_0_0_5(15)
            MoveBack_Ob_0_0_5(16)
            MoveBack_Ob_0_0_5(17)
            MoveBack_Ob_0_0_5(18)
            MoveBack_Ob_0_0_5(19)
            MoveBack_Ob_0_0_5(20)
            MoveBack_Ob_0_0_5(21)
            MoveBack_Ob_0_0_5(22)
            MoveBack_Ob_0_0_5(23)
            MoveBack_Ob_0_0_5(24)
            MoveBack_Ob_0_0_5(25)
            MoveBack_Ob_0_0_5(26)
            MoveBack_Ob_0_0_5(27)
            MoveBack_Ob_0_0_5(28)
            MoveBack_Ob_0_0_5(29)
            MoveBack_Ob_0_0_5(30)
            MoveBack_Ob_0_0_5(31)
            MoveBack_Ob_0_0_5(32)
            MoveBack_Ob_0_0_5(33)
            MoveBack_Ob_0_0_5(34)
            MoveBack_Ob_0_0_5(35)
            MoveBack_Ob_0_0_5(36)
            MoveBack_Ob_0_0_5(37)
            MoveBack_Ob_0_0_5(38)
            MoveBack_Ob_0_0_5(39)
        End If
    End Sub
	''' <summary>
	''' Ticks 1 to 290 script the entry in stages 1 and up. After that the stored Dx and Dy move the
	''' ship, and the clamps keep it within limits.
	''' </summary>
	Public Sub MoveJiki1_1()

		If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_Active = 2) Then

			If m_Back_No >= 1 Then
				If m_GameTime >= 1 And m_GameTime <= 200 Then
					' m_Screen_Width - 60 is also the right clamp limit, so this centres the ship in its
					' allowed range. CInt rounds halves to even: m_Screen_Width = 271 gives 211 / 2 = 105.5,
					' which is stored as 106.
					ch_Jiki1_1_Px = CInt((m_Screen_Width - 60) / 2)
					' Ticks 1 to 200 hold the ship 100 above m_Screen_Height.
					ch_Jiki1_1_Py = m_Screen_Height - 100
				End If
				If m_GameTime >= 201 And m_GameTime <= 220 Then
					ch_Jiki1_1_Px = CInt((m_Screen_Width - 60) / 2)
					' Ticks 201 to 220 hold the ship 280 below m_Screen_Height before it flies in.
					ch_Jiki1_1_Py = m_Screen_Height + 280
				End If
				If m_GameTime >= 221 And m_GameTime <= 290 Then
					' Over ticks 221 to 290 (70 ticks) the ship rises 6 a tick, 420 in all, going
					' from m_Screen_Height + 280 to m_Screen_Height - 140. The clamps further down already apply during
					' this climb.
					ch_Jiki1_1_Dx = 0
					' Odd and even stages both get -6. A stage above 8 leaves Dy as it was.
					If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
						ch_Jiki1_1_Dy = -6
					End If
					If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
						ch_Jiki1_1_Dy = -6
					End If
					ch_Jiki1_1_Px += ch_Jiki1_1_Dx
					ch_Jiki1_1_Py += ch_Jiki1_1_Dy
				End If
				' Zeroing Dy at the end of the climb stops the shared move from tick 291 from
				' carrying the ship on upward.
				If m_GameTime = 290 Then
					ch_Jiki1_1_Dy = 0
				End If
			End If
			' Dy is set in any stage, but only stages 1 and up apply it below. Over 300 ticks that
			' moves the ship 3000 upward, and no top clamp applies after tick 3900.
			If m_GameTime >= 5101 And m_GameTime <= 5400 Then
				ch_Jiki1_1_Dy = -10
			End If
			If m_Back_No >= 1 Then
				' From tick 291 the ship moves by whatever Dx and Dy hold.
				If m_GameTime >= 291 Then
					ch_Jiki1_1_Px += ch_Jiki1_1_Dx
					ch_Jiki1_1_Py += ch_Jiki1_1_Dy
				End If
			End If
            ' These countdowns run on every call, whatever the tick or stage.
            ch_Jiki1_1_Sx1_1 -= 1
            If ch_Jiki1_1_Sx1_1 <= 0 Then ch_Jiki1_1_Sx1_1 = 0
            ch_Jiki1_1_Sy1_1 -= 1
            If ch_Jiki1_1_Sy1_1 <= 0 Then ch_Jiki1_1_Sy1_1 = 0
            ch_Jiki1_1_Sx1_2 -= 1
            If ch_Jiki1_1_Sx1_2 <= 0 Then ch_Jiki1_1_Sx1_2 = 0
            ch_Jiki1_1_Sy1_2 -= 1
            If ch_Jiki1_1_Sy1_2 <= 0 Then ch_Jiki1_1_Sy1_2 = 0
            ' Clamps start at 221 so the fixed placements at ticks 1 to 220, including m_Screen_Height + 280,
            ' are not pulled back.
            If m_GameTime >= 221 Then
				If ch_Jiki1_1_Px <= 0 Then
					ch_Jiki1_1_Px = 0
				End If
				If ch_Jiki1_1_Px >= m_Screen_Width - 60 Then
					ch_Jiki1_1_Px = m_Screen_Width - 60
				End If
				If m_GameTime >= 221 And m_GameTime <= 3900 Then
					' The top limit of 260 holds until tick 3900. If m_Screen_Height is below 400,
					' the climb's end point of m_Screen_Height - 140 lies above 260, so the climb
					' stops at 260 instead; a height of 380 gives 240, which is clamped to 260.
					If ch_Jiki1_1_Py <= 260 Then
						ch_Jiki1_1_Py = 260
					End If
				End If
				' Inside the outer check this means ticks 221 to 290. The lower limit is m_Screen_Height +
				' 320 while the ship rises in from below; from 291 it tightens to m_Screen_Height - 60.
				If m_GameTime >= 0 And m_GameTime <= 290 Then
					If ch_Jiki1_1_Py >= m_Screen_Height + 320 Then
						ch_Jiki1_1_Py = m_Screen_Height + 320
					End If
				End If
				If m_GameTime >= 291 Then
					If ch_Jiki1_1_Py >= m_Screen_Height - 60 Then
						ch_Jiki1_1_Py = m_Screen_Height - 60
					End If
				End If
			End If
			' Runs from tick 71 in stages 1 and up, or on ticks 151 to
			' 200 in stage 0.
			If (m_Back_No = 0 And (m_GameTime >= 151 And m_GameTime <= 200)) Or (m_Back_No >= 1 And m_GameTime >= 71 + 0) Then
				' The phase advances toward 20. Phases 1 to 10 raise the value and 11 to 20 lower
				' it, and phase 20 resets to 0, so every 20 ticks the value goes up 10 and back to
				' where it started. A phase above 20 is reset to 0 without changing the value.
				If ch_Jiki1_1_BkfCt1_1 >= 0 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
					ch_Jiki1_1_BkfCt1_1 += 1
				End If
				If ch_Jiki1_1_BkfCt1_1 >= 1 And ch_Jiki1_1_BkfCt1_1 <= 10 Then
					ch_Jiki1_1_BkfCnt1_1 += 1
				End If
				If ch_Jiki1_1_BkfCt1_1 >= 11 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
					ch_Jiki1_1_BkfCnt1_1 -= 1
				End If
				If ch_Jiki1_1_BkfCt1_1 >= 20 Then
					ch_Jiki1_1_BkfCt1_1 = 0
				End If
			End If
		End If
	End Sub
	''' <summary>
	''' Fills shot slot m_Suu 15 to the right of and 30 above the ship's position with zero steps,
	''' overwriting whatever the slot held. m_Suu must lie within the bounds of the shot arrays.
	''' </summary>
	Private Sub PutJiki1_1Shot1_1(ByVal m_Suu As Integer)

        ch_Jiki1_1_Shot1_1_Px(m_Suu) = CInt(ch_Jiki1_1_Px + 15#)
        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py - 30
        ch_Jiki1_1_Shot1_1_Dx(m_Suu) = 0
        ch_Jiki1_1_Shot1_1_Dy(m_Suu) = 0
        ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0
        ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
        ch_Jiki1_1_Shot1_1_Acnt(m_Suu) = 0
        ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1

    End Sub
	''' <summary>
	''' Fires one shot in slot Jst001 when the step equals 1 + Jst001 * 3, so Jst001 = 0 fires at 1
	''' and Jst001 = 4 at 13.
	''' </summary>
	Public Sub Set_Ptn1_Jiki_No_1_Shot1_1(ByVal Jst001 As Integer)

		If ch_Jiki1_1_Shot1_1_Py_St = 1 + Jst001 * 3 Then
			PutJiki1_1Shot1_1(Jst001)
		End If
	End Sub
	''' <summary>
	''' Same trigger, but fills slots Jst001, Jst001 + 10 and Jst001 + 20. The three shots are
	''' identical, since PutJiki1_1Shot1_1 gives each the same position and steps.
	''' </summary>
	Public Sub Set_Ptn2_Jiki_No_1_Shot1_1(ByVal Jst001 As Integer)

		If ch_Jiki1_1_Shot1_1_Py_St = 1 + Jst001 * 3 Then
            PutJiki1_1Shot1_1(Jst001)
            PutJiki1_1Shot1_1(Jst001 + 10)
            PutJiki1_1Shot1_1(Jst001 + 20)
        End If

	End Sub
	''' <summary>
	''' Five slots spaced 10 apart. For Jst001 from 0 to 9, the groups for different Jst001 never
	''' share a slot.
	''' </summary>
	Public Sub Set_Ptn1_Jiki_No_2_Shot1_1(ByVal Jst001 As Integer)

		If ch_Jiki1_1_Shot1_1_Py_St = 1 + Jst001 * 3 Then
			PutJiki1_1Shot1_1(Jst001 + 0)
			PutJiki1_1Shot1_1(Jst001 + 10)
			PutJiki1_1Shot1_1(Jst001 + 20)
			PutJiki1_1Shot1_1(Jst001 + 30)
			PutJiki1_1Shot1_1(Jst001 + 40)
		End If
	End Sub
	''' <summary>
	''' Seven slots, up to Jst001 + 60, so Jst001 = 9 writes slot 69 and the shot arrays must reach
	''' that index.
	''' </summary>
	Public Sub Set_Ptn1_Jiki_No_3_Shot1_1(ByVal Jst001 As Integer)

		If ch_Jiki1_1_Shot1_1_Py_St = 1 + Jst001 * 3 Then
			PutJiki1_1Shot1_1(Jst001 + 0)
			PutJiki1_1Shot1_1(Jst001 + 10)
			PutJiki1_1Shot1_1(Jst001 + 20)
			PutJiki1_1Shot1_1(Jst001 + 30)
			PutJiki1_1Shot1_1(Jst001 + 40)
			PutJiki1_1Shot1_1(Jst001 + 50)
			PutJiki1_1Shot1_1(Jst001 + 60)
		End If
	End Sub

End Class
