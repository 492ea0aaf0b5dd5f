Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field initializer in this class runs inside New before InitializeComponent. That
    ''' includes every array allocation below. Building the form therefore allocates more than 5 MB
    ''' of arrays up front, and a second Form1 instance allocates all of them again.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "変数"

    '-----------------------------
    '   変数
    '-----------------------------

    '背景No,機体No,残機数
    Private m_Back_No As Integer = 0
    ''' <summary>
    ''' m_Jiki_No starts at 1 while m_Back_No starts at 0. The two selectors therefore begin from
    ''' different values. Any code that uses m_Jiki_No directly as an array index reads entry 1, not
    ''' entry 0, until the field is changed.
    ''' </summary>
    Private m_Jiki_No As Integer = 1
    ''' <summary>
    ''' m_Jiki_Suu starts at 5 and, as a plain Integer, has no floor. Decrementing it from 0 gives
    ''' -1 rather than stopping there. A step larger than one can also jump past exactly 0, so a
    ''' test written as = 0 misses that case while a test written as &lt;= 0 catches it.
    ''' </summary>
    Private m_Jiki_Suu As Integer = 5
    ''' <summary>
    ''' m_Jiki_Suu_Gage_On and the other *_On fields near it are Integers, not Booleans, and most of
    ''' them start at 1. An Integer flag can hold any value. A test written as = 1 and a test
    ''' written as &lt;&gt; 0 agree only while the field stays at 0 or 1; once some writer stores 2,
    ''' the two tests disagree. Every reader and writer of one flag has to use the same convention.
    ''' </summary>
    Private m_Jiki_Suu_Gage_On As Integer = 1
    ''' <summary>
    ''' m_Lock_On and m_Lock_On_No are separate fields. Setting the flag to 0 leaves m_Lock_On_No at
    ''' whatever it held, which is 1 at construction, so the number survives the flag being turned
    ''' off and on again.
    ''' </summary>
    Private m_Lock_On As Integer = 1
    Private m_Lock_On_No As Integer = 1
    ''' <summary>
    ''' m_Laser_On and m_Laser_On_No are split the same way as the lock pair above. Changing the
    ''' flag leaves the number untouched, and both start at 1.
    ''' </summary>
    Private m_Laser_On As Integer = 1
    Private m_Laser_On_No As Integer = 1
    ''' <summary>
    ''' m_Lock_Panel_On is its own Integer, independent of m_Lock_On. Either can be 0 while the
    ''' other is 1, and nothing in these declarations keeps them in step.
    ''' </summary>
    Private m_Lock_Panel_On As Integer = 1
    ''' <summary>
    ''' This starts negative, so counting up by one it takes 1200 steps to reach zero.
    ''' </summary>
    Private m_GameTime As Integer = -1200
    ''' <summary>
    ''' The score is an Integer. With VB's default overflow checking, going past 2,147,483,647
    ''' throws OverflowException instead of wrapping.
    ''' </summary>
    Private m_Score As Integer = 0
    ''' <summary>
    ''' m_Score_On is a separate Integer from m_Score. Changing this flag does not change the stored
    ''' score, and resetting m_Score leaves this flag as it was.
    ''' </summary>
    Private m_Score_On As Integer = 1
    ''' <summary>
    ''' m_Gekituisuu, m_Itemusuu and m_CoinItemusuu are instance fields initialized to 0. Each Form1
    ''' starts its own counts at zero, and a second form neither shares nor continues the first
    ''' form's values.
    ''' </summary>
    Private m_Gekituisuu As Integer = 0
    Private m_Itemusuu As Integer = 0
    ''' <summary>
    ''' m_CoinItemusuu is held apart from m_Itemusuu, and nothing here keeps the two in step.
    ''' Reading one tells nothing about the other, so a figure that needs both has to add them
    ''' explicitly. m_HiScore below is also an instance field that starts at 0, so these
    ''' declarations carry no high score over from an earlier form.
    ''' </summary>
    Private m_CoinItemusuu As Integer = 0
    ''' <summary>
    ''' Like the score, this total throws OverflowException past 2,147,483,647 under default
    ''' overflow checking.
    ''' </summary>
    Private m_Totalsuu As Integer = 0
    ''' <summary>
    ''' The high score has the same Integer limit as m_Score, so comparing the two never needs a
    ''' wider type.
    ''' </summary>
    Private m_HiScore As Integer = 0

    '画面サイズ
    Private WG1366 As Integer = 1366
    ''' <summary>
    ''' WG1366 and HG768 hold the numbers in their names. Changing a value leaves a name that no
    ''' longer matches it.
    ''' </summary>
    Private HG768 As Integer = 768
    ''' <summary>
    ''' m_Screen_Width and m_Screen_Height start at 800 by 600, while WG1366 and HG768 give 1366 by
    ''' 768. Mapping one size onto the other takes two different factors: 1366 / 800 = 1.7075 across
    ''' and 768 / 600 = 1.28 down. With Integer division, 1366 \ 800 and 768 \ 600 both give 1, so
    ''' integer scaling between the two sizes loses the fraction entirely.
    ''' </summary>
    Private m_Screen_Width As Integer = 800
    ''' <summary>
    ''' Width and height are separate fields. Writing one leaves the other at its old value, so the
    ''' pair describes a single size only when both are updated together.
    ''' </summary>
    Private m_Screen_Height As Integer = 600

    'shot_typeNo
    Dim igs1_1 As Integer = -1
    ''' <summary>
    ''' Fields declared with Dim at class level are Private, the same as the m_ fields declared
    ''' Private above.
    ''' </summary>
    Dim igs_max1_1 As Integer = 0
    ''' <summary>
    ''' igs1_1 starts at -1, which is below the lower bound 0 of every array in this class. Indexing
    ''' any of them with igs1_1 before it is assigned throws IndexOutOfRangeException. igs_max1_1
    ''' and iwfs1_1 start at 0, which is a valid index for every array here that has a literal
    ''' bound.
    ''' </summary>
    Dim iwfs1_1 As Integer = 0

    'Draw2redraw2
    Dim D2_1D As Integer = 1

    'click_no
    Dim Click_Jiki_No As Integer = 0
    ''' <summary>
    ''' Click_Shot_No starts at 0 like Click_Jiki_No, whereas m_Jiki_No starts at 1. Right after
    ''' construction, comparing Click_Jiki_No with m_Jiki_No therefore gives unequal.
    ''' </summary>
    Dim Click_Shot_No As Integer = 0

    '読み込み時点滅
    Dim Tenmetu As Integer = 1

    'ムテキ
    '自機の無敵・移動速度モード
    Dim m_Muteki_Mode As Integer = 0
    ''' <summary>
    ''' m_SpeedUp_On and m_BackFire_On start at 1, while m_Muteki_Mode starts at 0. Because the mode
    ''' field is an Integer, it can carry more than two states, and a test against 1 alone treats
    ''' every other value the same.
    ''' </summary>
    Dim m_SpeedUp_On As Integer = 1
    Dim m_BackFire_On As Integer = 1

    'Er

    Dim Er5550 As Integer = -5550
    ''' <summary>
    ''' Er5550 and Er6550 are Dim fields, not Const, so unlike ch_Teki1_1_56_Bakuhatuen1_1_0_MAX
    ''' further down they can be reassigned at run time. Their starting values, -5550 and -6550, are
    ''' exactly 1000 apart.
    ''' </summary>
    Dim Er6550 As Integer = -6550

    'On
    Dim On_Cnt As Integer = 0
    ''' <summary>
    ''' On_Cnt, On_Px and On_Py all start at 0, so the On_Px, On_Py pair reads (0, 0) until some
    ''' code writes it. As Integers, the two coordinates hold whole numbers only.
    ''' </summary>
    Dim On_Px As Integer = 0
    Dim On_Py As Integer = 0
    ''' <summary>
    ''' m_Di_Blend_On starts at 0 while m_Blend_Level starts at 2. They are independent fields, so
    ''' the level keeps its value whatever the flag holds, and setting the flag does not reset the
    ''' level.
    ''' </summary>
    Dim m_Di_Blend_On As Integer = 0

    'gage
    Dim m_Gage_On As Integer = 0
    ''' <summary>
    ''' m_Gage_On and m_Gage_Y both start at 0. Because m_Gage_Y is an Integer, a fractional amount
    ''' computed as a Double has to be converted before it is stored, and that conversion rounds the
    ''' same way as for the Integer arrays paired with the Double dr arrays below.
    ''' </summary>
    Dim m_Gage_Y As Integer = 0


    'mouse
    Dim m_Mouse_On As Integer = 1

    'Level
    Dim m_Game_Level As Integer = 5

    'AutoPlay
    Dim m_AutoPlay_On As Integer = 0

    'RePlay
    Dim m_RePlay_Memo_On As Integer = 0
    ''' <summary>
    ''' m_RePlay_On and m_RePlay_Memo_On start at 0, as does m_AutoPlay_On. They are three separate
    ''' Integers, and nothing in these declarations stops two of them from being nonzero at once.
    ''' Code that treats them as mutually exclusive has to enforce that itself.
    ''' </summary>
    Dim m_RePlay_On As Integer = 0

    '敵爆縁
    Dim m_Teki_Bakuen_On As Integer = 1

    'Blend
    Dim m_Blend_Level As Integer = 2

    '背景スピード
    Dim m_Back_Speed_Level As Integer = 0

    ' 背景オブジェクト
    Dim m_Back_Object_Level As Integer = 4

    '自機スピード
    Dim m_Jiki_Speed_Level As Integer = 0

    ' Itemu
    Dim m_Itemu_On As Integer = 1

    '  BladeCircle
    Dim m_Jiki_BladeCircle As Integer = 1

    'STStfr
    Dim m_Kz_Stfr_On As Integer = 1

    'CdCgLf
    Dim m_CdCg_Lf_On As Integer = 1

    'VersionNo
    Dim m_Version_No As Integer = 0

    'Back0_0_5_Oku_Scr01_1
    Dim ch_Back3_0_0_Oku_Scr01_1_Px(4) As Integer
    ''' <summary>
    ''' The Back3 arrays have 5 entries each, indices 0 to 4.
    ''' </summary>
    Dim ch_Back3_0_0_Oku_Scr01_1_Py(4) As Integer
    Dim ch_Back3_0_0_Oku_Scr01_1_Dx(4) As Integer
    ''' <summary>
    ''' Entry i of the four Back3 arrays, Px, Py, Dx and Dy, together make one record. A loop For i
    ''' = 0 To 4 visits all five records, and i = 5 throws IndexOutOfRangeException in each of the
    ''' four arrays.
    ''' </summary>
    Dim ch_Back3_0_0_Oku_Scr01_1_Dy(4) As Integer
    ''' <summary>
    ''' The Back5 Oku_Scr01_1 arrays have 8 entries each, while the plain Back5_0_0 arrays below
    ''' have 5. A loop bound must come from the group being walked.
    ''' </summary>
    Dim ch_Back5_0_0_Oku_Scr01_1_Px(7) As Integer
    Dim ch_Back5_0_0_Oku_Scr01_1_Py(7) As Integer
    Dim ch_Back5_0_0_Oku_Scr01_1_Dx(7) As Integer
    ''' <summary>
    ''' Each index from 0 to 7 in the four Oku_Scr01_1 arrays forms one record. A loop For i = 0 To
    ''' 7 covers them all, but reusing the same loop on ch_Back5_0_0_Px throws as soon as i reaches
    ''' 5.
    ''' </summary>
    Dim ch_Back5_0_0_Oku_Scr01_1_Dy(7) As Integer
    Dim ch_Back5_0_0_Px(4) As Integer
    Dim ch_Back5_0_0_Py(4) As Integer
    Dim ch_Back5_0_0_Dx(4) As Integer
    Dim ch_Back5_0_0_Dy(4) As Integer
    ''' <summary>
    ''' ch_Back5_0_0_Cnt and ch_Back5_0_0_Cn give the plain Back5_0_0 group two per-entry counters
    ''' that the Oku_Scr01_1 group does not have. Code shared between the two groups can only touch
    ''' Px, Py, Dx and Dy.
    ''' </summary>
    Dim ch_Back5_0_0_Cnt(4) As Integer
    Dim ch_Back5_0_0_Cn(4) As Integer
    ''' <summary>
    ''' The Back0_0_5 Ob arrays have 40 entries each, indices 0 to 39.
    ''' </summary>
    Dim ch_Back0_0_5_Ob_Active(39) As Integer
    ''' <summary>
    ''' ch_Back0_0_5_Ob_Active holds one state value for each of the 40 entries. All five Ob arrays
    ''' start zero-filled, so every entry starts with Active, Px, Py, Dx and Dy at 0 and stays that
    ''' way until some code writes a different value.
    ''' </summary>
    Dim ch_Back0_0_5_Ob_Px(39) As Integer
    Dim ch_Back0_0_5_Ob_Py(39) As Integer
    Dim ch_Back0_0_5_Ob_Dx(39) As Integer
    ''' <summary>
    ''' Dx and Dy here are Integers, like Px and Py, so they hold only whole values. A Double stored
    ''' into them is rounded first, so a value such as 0.4 becomes 0.
    ''' </summary>
    Dim ch_Back0_0_5_Ob_Dy(39) As Integer

    'Jiki1_1_Shot1_1
    'Jiki1_2_Shot1_1
    Dim ch_Jiki1_1_Shot1_1_Px(69) As Integer
    ''' <summary>
    ''' All arrays in this group have bound 69, so they have 70 entries each and one index addresses
    ''' the same slot in every one. Resizing one without the others makes that shared index throw in
    ''' the smaller array.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Py(69) As Integer
    Dim ch_Jiki1_1_Shot1_1_Dx(69) As Integer
    Dim ch_Jiki1_1_Shot1_1_Dy(69) As Integer
    ''' <summary>
    ''' Drt is an Integer while the Dr declared next to it is a Double. Both are addressed by the
    ''' same shot slot from 0 to 69, so a value moved between them changes type, and it is rounded
    ''' when it goes from Dr into Drt.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Drt(69) As Integer
    ''' <summary>
    ''' Dr is Double while Px, Py, Dx and Dy are Integer, and the same split holds for every dr
    ''' array below. Assigning a Double to an Integer array rounds to the nearest whole number with
    ''' ties to even. Under Option Strict On it needs an explicit conversion.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Dr(69) As Double
    ''' <summary>
    ''' Arrays start zero-filled, so every Active entry is 0 until code writes to it.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Active(69) As Integer
    ''' <summary>
    ''' Acnt and Stf start at 0 for every slot, like Active. Reusing a slot index does not clear the
    ''' parallel arrays. A slot given new Px and Py values keeps any old Acnt or Stf value from its
    ''' previous use unless code writes those entries too.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Acnt(69) As Integer
    Dim ch_Jiki1_1_Shot1_1_Stf(69) As Integer
    ''' <summary>
    ''' The bounds are (69, 322), the reverse of the (322, 69, 7) tables below. The first index runs
    ''' 0 to 69 and the second 0 to 322, so passing a value above 69 as the first index throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Stb(69, ch_Teki1_1_MAX) As Integer
    ''' <summary>
    ''' Class-level Dim fields are Private, but these two are Public and can be read or changed from
    ''' outside the form.
    ''' </summary>
    Public ch_Jiki1_1_Shot1_1_No As Integer = 1
    ''' <summary>
    ''' ch_Jiki1_2_Shot1_1_No is Public and starts at 1, like ch_Jiki1_1_Shot1_1_No. Both are
    ''' instance fields, so outside code needs a reference to the particular Form1 instance to read
    ''' them, and each form has its own pair.
    ''' </summary>
    Public ch_Jiki1_2_Shot1_1_No As Integer = 1

    'Jiki1_1_Stb1_1_Shot1_1
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Px(ch_Teki1_1_MAX, 69, 7) As Integer
    ''' <summary>
    ''' Like Px above, each of these six arrays holds 323 × 70 × 8 = 180,880 Integers. That is
    ''' 723,520 bytes apiece and 4,341,120 bytes for the six. Each is far above 85,000 bytes, so the
    ''' runtime places it on the large object heap.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Py(ch_Teki1_1_MAX, 69, 7) As Integer
    ''' <summary>
    ''' Like the other Stb1_1 arrays, Dx is indexed as (first, shot, k), with the shot index from 0
    ''' to 69 and k from 0 to 7. The middle bound matches the 70-slot Shot1_1 arrays, so a shot
    ''' index that is valid there is also valid here.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dx(ch_Teki1_1_MAX, 69, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dy(ch_Teki1_1_MAX, 69, 7) As Integer
    ''' <summary>
    ''' .NET stores these three-dimensional arrays in row-major order, with the last index varying
    ''' fastest. For a fixed first index and shot, (f, s, 0) through (f, s, 7) sit next to each
    ''' other, and (f, s, 7) is followed by (f, s + 1, 0). A loop with k innermost therefore walks
    ''' memory in order.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Active(ch_Teki1_1_MAX, 69, 7) As Integer
    ''' <summary>
    ''' Sxyct has the same three bounds as Px through Active, so one (first, shot, k) triple
    ''' addresses the matching slot in all six arrays. Resizing any one of them alone breaks that
    ''' shared triple.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(ch_Teki1_1_MAX, 69, 7) As Integer

    'Jiki1_1_Bakuhatuen1_1
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_x(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
    ''' <summary>
    ''' This group has bound 128, so it holds 129 entries, indices 0 to 128, unlike the bounds
    ''' ending in 9 elsewhere. A loop that stops at 127 never reaches the last entry.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_y(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
    ''' <summary>
    ''' Every Jiki1_1_Bakuhatuen1_1_0 array takes its bound from the one name
    ''' ch_Jiki1_1_Bakuhatuen1_1_0_MAX. Changing that bound resizes the whole group at once and
    ''' keeps an index valid in every member.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dx(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dy(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
    ''' <summary>
    ''' dr is the only Double in this group; x, y, dx, dy and the rest are Integer. Moving a dr
    ''' value into dx or dy rounds it, so a fraction such as 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dr(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Double
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_drt(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_acnt(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
    ''' <summary>
    ''' bonbon and bonbon_cnt are two separate per-entry Integers that both start at 0. Writing one
    ''' leaves the other unchanged.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon_cnt(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_active(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
    ''' <summary>
    ''' ch_Jiki1_1_Bakuhatuen1_1_0_cnt is a single Integer for the whole group, not an array, so it
    ''' holds one count shared by every entry. The Teki1_1_Bakuhatuen group further down keeps one
    ''' cnt for each first index instead.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_cnt As Integer

    'Jiki1_1_Lock1_1
    Dim ch_Jiki1_1_Lock1_1_x(ch_Teki1_1_MAX) As Integer
    ''' <summary>
    ''' The Lock arrays have 323 entries, indices 0 to 322, the same bound as the 322-row tables, so
    ''' an index valid for one is valid for the other.
    ''' </summary>
    Dim ch_Jiki1_1_Lock1_1_y(ch_Teki1_1_MAX) As Integer
    ''' <summary>
    ''' Lock cnt and cn are per-entry Integers parallel to x and y. Both start at 0 for every index
    ''' and are sized by the same ch_Teki1_1_MAX bound, so one index reaches the same entry in all
    ''' five Lock arrays.
    ''' </summary>
    Dim ch_Jiki1_1_Lock1_1_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Jiki1_1_Lock1_1_cn(ch_Teki1_1_MAX) As Integer
    ''' <summary>
    ''' Lock Active starts zero-filled, so no entry holds a nonzero state until some code sets one.
    ''' Because it shares its bound with the Teki1_1_ arrays, an index taken from those arrays needs
    ''' no range check here.
    ''' </summary>
    Dim ch_Jiki1_1_Lock1_1_Active(ch_Teki1_1_MAX) As Integer

    'Jiki1_1_Ray2_ww1_
    Dim sp_bl_1y_Ray2_ww1_x(ch_Teki1_1_MAX, 21) As Double
    ''' <summary>
    ''' The Ray2 tables share bounds (322, 21), giving 323 × 22 = 7,106 entries each. Each Double
    ''' table takes 56,848 bytes.
    ''' </summary>
    Dim sp_bl_1y_Ray2_ww1_y(ch_Teki1_1_MAX, 21) As Double
    ''' <summary>
    ''' sp_bl_1y_Ray2_ww1_active is an Integer, while the x and y beside it are Doubles. Positions
    ''' in this group keep their fractions, unlike the Integer Px and Py of the shot arrays, and
    ''' copying an x here into an Integer Px rounds it.
    ''' </summary>
    Dim sp_bl_1y_Ray2_ww1_active(ch_Teki1_1_MAX, 21) As Integer
    Dim bl_Ray2_ww1_Dr(ch_Teki1_1_MAX, 21) As Double
    Dim bl_Ray2_ww1_Dr2(ch_Teki1_1_MAX, 21) As Double
    Dim bl_Ray2_ww1_D_Mt(ch_Teki1_1_MAX, 21) As Double
    ''' <summary>
    ''' Apart from active, every Ray2 table is a Double, so Dr, Dr2, D_Mt, rot, dx, dy and D_Mv all
    ''' keep fractional values between writes. With the second index running from 0 to 21 in each
    ''' table, one (first, k) pair addresses the matching slot in every one of them.
    ''' </summary>
    Dim sp_bl_1y_Ray2_ww1_rot(ch_Teki1_1_MAX, 21) As Double
    Dim bl_Ray2_ww1_dx(ch_Teki1_1_MAX, 21) As Double
    Dim bl_Ray2_ww1_dy(ch_Teki1_1_MAX, 21) As Double
    ''' <summary>
    ''' D_Mv is the last (first, 21) Ray2 table. Row-major order puts (f, 21) directly before (f +
    ''' 1, 0), so with 22 slots per row, element (2, 5) is flat position 2 × 22 + 5 = 49.
    ''' </summary>
    Dim bl_Ray2_ww1_D_Mv(ch_Teki1_1_MAX, 21) As Double
    ''' <summary>
    ''' These one-dimensional Ray2 arrays have 323 entries, one per first index of the (322, 21)
    ''' tables.
    ''' </summary>
    Dim bl_Ray2_ww1_St(ch_Teki1_1_MAX) As Integer
    ''' <summary>
    ''' bl_Ray2_ww1_Set_Active is an Integer like St, while On, Suugi100 and Suugi100_2 are Doubles.
    ''' A test against On compares a Double, so a stored value such as 0.5 is neither 0 nor 1 and
    ''' fails both an = 0 test and an = 1 test.
    ''' </summary>
    Dim bl_Ray2_ww1_Set_Active(ch_Teki1_1_MAX) As Integer
    Dim bl_Ray2_ww1_On(ch_Teki1_1_MAX) As Double
    Dim bl_Ray2_ww1_Suugi100(ch_Teki1_1_MAX) As Double
    Dim bl_Ray2_ww1_Suugi100_2(ch_Teki1_1_MAX) As Double
    ''' <summary>
    ''' ch_jiki1_Ray2_ww1_x and _y are one-dimensional Doubles keyed by the same first index as the
    ''' Ray2 tables. Each first index therefore holds a single x, y pair here next to its 22 table
    ''' slots.
    ''' </summary>
    Dim ch_jiki1_Ray2_ww1_x(ch_Teki1_1_MAX) As Double
    Dim ch_jiki1_Ray2_ww1_y(ch_Teki1_1_MAX) As Double
    ''' <summary>
    ''' The RayShot1_1 tables have the same shape as the Stb1_1 Shot1_1 tables above, except that
    ''' the middle dimension has 22 slots instead of 70. A loop written for Shot1_1 that runs the
    ''' middle index up to 69 throws here from 22 onward.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Px(ch_Teki1_1_MAX, 21, 7) As Integer
    ''' <summary>
    ''' Like Px above, each of these six arrays holds 323 × 22 × 8 = 56,848 Integers, or 227,392
    ''' bytes. The first two bounds match the (322, 21) Ray2 tables, so one pair of indices is valid
    ''' for both.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Py(ch_Teki1_1_MAX, 21, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(ch_Teki1_1_MAX, 21, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(ch_Teki1_1_MAX, 21, 7) As Integer
    ''' <summary>
    ''' RayShot Active starts zero-filled in all its slots, like the other five RayShot arrays, so a
    ''' (first, k, j) triple reads 0 in each of them until written.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Active(ch_Teki1_1_MAX, 21, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Sxyct(ch_Teki1_1_MAX, 21, 7) As Integer

    'Teki1_1_Toujyou_
    Dim ch_Teki1_1_Toujyou_Px(4) As Integer
    ''' <summary>
    ''' The Toujyou arrays hold only 5 entries, indices 0 to 4, separate from the 323-entry tables.
    ''' An index taken from those tables throws here once it is above 4.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_Py(4) As Integer
    ''' <summary>
    ''' Toujyou arrays at the same index make one record across all 32 arrays, Px through Acn1_1.
    ''' There are only five records, so index 4 is the last valid one.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_Dx(4) As Integer
    Dim ch_Teki1_1_Toujyou_Dy(4) As Integer
    Dim ch_Teki1_1_Toujyou_BonBon(4) As Integer
    Dim ch_Teki1_1_Toujyou_BonBon_Cnt(4) As Integer
    Dim ch_Teki1_1_Toujyou_Active(4) As Integer
    Dim ch_Teki1_1_Toujyou_Mrt1_1(4) As Integer
    Dim ch_Teki1_1_Toujyou_Mr1_1(4) As Integer
    Dim ch_Teki1_1_Toujyou_Drt1_1(4) As Integer
    ''' <summary>
    ''' Dr1_1 here is an Integer, not a Double like the dr arrays elsewhere, so it holds whole
    ''' numbers only. A Double assigned to it is rounded, with 1.5 becoming 2 and 2.5 also becoming
    ''' 2.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_Dr1_1(4) As Integer
    Dim ch_Teki1_1_Toujyou_Rt1_1(4) As Integer
    ''' <summary>
    ''' Rt1_1 through Rt1_3 each have a matching Rot array, while Rt1_4 through Rt1_9 have none.
    ''' Code that handles Rt and Rot in pairs can only go up to 3.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_Rot1_1(4) As Integer
    Dim ch_Teki1_1_Toujyou_Rt1_2(4) As Integer
    Dim ch_Teki1_1_Toujyou_Rot1_2(4) As Integer
    Dim ch_Teki1_1_Toujyou_Rt1_3(4) As Integer
    Dim ch_Teki1_1_Toujyou_Rot1_3(4) As Integer
    Dim ch_Teki1_1_Toujyou_Rt1_4(4) As Integer
    Dim ch_Teki1_1_Toujyou_Rt1_5(4) As Integer
    Dim ch_Teki1_1_Toujyou_Rt1_6(4) As Integer
    Dim ch_Teki1_1_Toujyou_Rt1_7(4) As Integer
    Dim ch_Teki1_1_Toujyou_Rt1_8(4) As Integer
    Dim ch_Teki1_1_Toujyou_Rt1_9(4) As Integer
    ''' <summary>
    ''' Sxyt1_1, Sx1_1, Sx1_2, Sy1_1 and Sy1_2 are five separate Integer arrays. The x and y values
    ''' come in _1 and _2 variants, while Sxyt has only _1.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_Sxyt1_1(4) As Integer
    Dim ch_Teki1_1_Toujyou_Sx1_1(4) As Integer
    Dim ch_Teki1_1_Toujyou_Sx1_2(4) As Integer
    Dim ch_Teki1_1_Toujyou_Sy1_1(4) As Integer
    Dim ch_Teki1_1_Toujyou_Sy1_2(4) As Integer
    ''' <summary>
    ''' BkfCt1_1 and BkfCnt1_1 are distinct arrays despite their similar names. Writing one does not
    ''' change the other, and both start at 0.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_BkfCt1_1(4) As Integer
    Dim ch_Teki1_1_Toujyou_BkfCnt1_1(4) As Integer
    Dim ch_Teki1_1_Toujyou_Acnt1_1(4) As Integer
    ''' <summary>
    ''' The Toujyou field list matches the Teki1_1_ group below name for name, from Px through
    ''' Acn1_1, but holds five entries instead of using the ch_Teki1_1_MAX bound. A copy from a
    ''' Teki1_1_ entry into a Toujyou entry can use the same field names, but it needs a destination
    ''' index from 0 to 4.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_Acn1_1(4) As Integer

    'Teki1_1_Toujyou_56_St1_
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_x(49) As Integer
    ''' <summary>
    ''' Each Toujyou_56 block has its own length. V5 has 50 entries, V20_En6 120, V36 36, St2_V7 70,
    ''' St2_V30_En6 180, St2_V40 40, St3_V9 90, St3_V40_En6 240 and St3_V60 60. Each loop must use
    ''' its own block's bound.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_y(49) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dx(49) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dy(49) As Integer
    ''' <summary>
    ''' At 50 entries, each Integer array in this block takes 200 bytes of element data and the
    ''' Double dr takes 400. The ten Integer arrays and one dr of the _0_0 set therefore come to
    ''' 2,400 bytes of elements.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_dr(49) As Double
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_drt(49) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_acnt(49) As Integer
    ''' <summary>
    ''' Only some Toujyou_56 blocks carry a stf array. The V5, V20_En6, V7, V30_En6, V9 and V40_En6
    ''' blocks have one, while V36, St2_V40 and V60 do not. Code written for one block cannot assume
    ''' the other block has the same arrays.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_stf(49) As Integer
    ''' <summary>
    ''' bonbon and bonbon_cnt sit alongside active in every Toujyou_56 block, including the blocks
    ''' without stf, so code limited to x, y, dx, dy, dr, drt, acnt, bonbon, bonbon_cnt and active
    ''' fits every block.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_bonbon(49) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_bonbon_cnt(49) As Integer
    ''' <summary>
    ''' active is the last array of the V5 _0_0 set. The _0_1 set that follows repeats the same
    ''' eleven names with the same bound of 49.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_0_active(49) As Integer
    ''' <summary>
    ''' The _0_1 set has the same 50 entries as the _0_0 set but is a separate group of arrays, so
    ''' writing one never changes the other.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_x(49) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_y(49) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dx(49) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dy(49) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_dr(49) As Double
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_drt(49) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_acnt(49) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_stf(49) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_bonbon(49) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_bonbon_cnt(49) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V5_Val0_0_1_active(49) As Integer
    ''' <summary>
    ''' V20_En6 has 120 entries per array, indices 0 to 119, more than twice the 50 of V5. Its _0_0
    ''' set is ten Integer arrays of 480 bytes each plus one Double of 960 bytes, 5,760 bytes of
    ''' elements.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dx(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dy(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dr(119) As Double
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_drt(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_acnt(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_stf(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_bonbon(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_bonbon_cnt(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_active(119) As Integer
    ''' <summary>
    ''' The V20_En6 _0_1 set repeats the _0_0 names and bound. A loop over one set can serve the
    ''' other only by switching every array name, because the sets share no storage.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dx(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dy(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dr(119) As Double
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_drt(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_acnt(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_stf(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_bonbon(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_bonbon_cnt(119) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_active(119) As Integer
    ''' <summary>
    ''' V36 has no stf, so each of its sets is nine Integer arrays of 144 bytes plus a 288-byte dr,
    ''' 1,584 bytes of elements. A loop copied from V5 that writes stf has no V36 array to write to.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dx(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dy(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dr(35) As Double
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_drt(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_acnt(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_bonbon(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_bonbon_cnt(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_active(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dx(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dy(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dr(35) As Double
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_drt(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_acnt(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_bonbon(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_bonbon_cnt(35) As Integer
    Dim ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_active(35) As Integer
    ''' <summary>
    ''' In these blocks the bounds follow the number after V. V5, V7 and V9 hold ten times that
    ''' number (50, 70 and 90 entries). The En6 blocks hold six times it (V20_En6 120, V30_En6 180,
    ''' V40_En6 240). V36, V40 and V60 hold exactly that number.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_x(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_y(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dx(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dy(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_dr(69) As Double
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_drt(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_acnt(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_stf(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_bonbon(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_bonbon_cnt(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_0_active(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_y(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dx(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dy(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(69) As Double
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_drt(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_acnt(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_stf(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_bonbon(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_bonbon_cnt(69) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_active(69) As Integer
    ''' <summary>
    ''' St2_V30_En6 has 180 entries per array. Its _0_0 set is ten Integer arrays of 720 bytes plus
    ''' a 1,440-byte dr, 8,640 bytes of elements.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_y(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dx(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dy(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dr(179) As Double
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_drt(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_acnt(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_stf(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_bonbon(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_bonbon_cnt(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_active(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_y(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dx(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dy(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dr(179) As Double
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_drt(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_acnt(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_stf(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_bonbon(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_bonbon_cnt(179) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_active(179) As Integer
    ''' <summary>
    ''' St2_V40 has 40 entries and no stf. Each set is nine Integer arrays of 160 bytes plus a
    ''' 320-byte dr, 1,760 bytes of elements.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_x(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_y(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dx(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dy(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_dr(39) As Double
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_drt(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_acnt(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_bonbon(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_bonbon_cnt(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_0_active(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_x(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_y(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dx(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dy(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_dr(39) As Double
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_drt(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_acnt(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_bonbon(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_bonbon_cnt(39) As Integer
    Dim ch_Teki1_1_Toujyou_56_St2_V40_Val0_0_1_active(39) As Integer
    ''' <summary>
    ''' St3_V9 has 90 entries per array, indices 0 to 89, and carries stf. Like every Toujyou_56
    ''' block, it comes as a _0_0 set and a _0_1 set with matching names.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_x(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_y(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dx(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dy(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_dr(89) As Double
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_drt(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_acnt(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_stf(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_bonbon(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_bonbon_cnt(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_0_active(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_x(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_y(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dx(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dy(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_dr(89) As Double
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_drt(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_acnt(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_stf(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_bonbon(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_bonbon_cnt(89) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V9_Val0_0_1_active(89) As Integer
    ''' <summary>
    ''' St3_V40_En6 is the largest Toujyou_56 block, at 240 entries. Each set is ten Integer arrays
    ''' of 960 bytes plus a 1,920-byte dr, 11,520 bytes of elements.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_x(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_y(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dx(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dy(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_dr(239) As Double
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_drt(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_acnt(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_stf(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_bonbon(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_bonbon_cnt(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_0_active(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_y(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dx(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dy(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dr(239) As Double
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_drt(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_acnt(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_stf(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_bonbon(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_bonbon_cnt(239) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_active(239) As Integer
    ''' <summary>
    ''' St3_V60 has 60 entries and no stf. Each set is nine Integer arrays of 240 bytes plus a
    ''' 480-byte dr, 2,640 bytes of elements.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_x(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_y(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dx(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dy(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dr(59) As Double
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_drt(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_acnt(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_bonbon(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_bonbon_cnt(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_active(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_x(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_y(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dx(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dy(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dr(59) As Double
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_drt(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_acnt(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_bonbon(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_bonbon_cnt(59) As Integer
    Dim ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_active(59) As Integer

    'Teki1_1_
    Dim ch_Teki1_1_Px(ch_Teki1_1_MAX) As Integer
    ''' <summary>
    ''' The Teki1_1_ arrays hold 323 entries, indices 0 to 322. Every two-dimensional table that
    ''' follows uses 322 as its first bound, so an index valid here is valid for their first
    ''' dimension.
    ''' </summary>
    Dim ch_Teki1_1_Py(ch_Teki1_1_MAX) As Integer
    ''' <summary>
    ''' Dx and Dy in the Teki1_1_ group are Integers, as are Px and Py, so this group stores
    ''' positions and steps in whole units, unlike the Double x and y of the Ray2 tables.
    ''' </summary>
    Dim ch_Teki1_1_Dx(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Dy(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_BonBon(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_BonBon_Cnt(ch_Teki1_1_MAX) As Integer
    ''' <summary>
    ''' ch_Teki1_1_Active starts zero-filled, so every entry up to the ch_Teki1_1_MAX bound holds 0
    ''' until written. Its index is the same first index used by every two-dimensional Teki1_1 table
    ''' below.
    ''' </summary>
    Dim ch_Teki1_1_Active(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Mrt1_1(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Mr1_1(ch_Teki1_1_MAX) As Integer
    ''' <summary>
    ''' Drt1_1 and Dr1_1 are both Integers in this group, not an Integer/Double pair as in the shot
    ''' arrays. Anything stored in Dr1_1 loses its fraction.
    ''' </summary>
    Dim ch_Teki1_1_Drt1_1(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Dr1_1(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Rt1_1(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Rot1_1(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Rt1_2(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Rot1_2(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Rt1_3(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Rot1_3(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Rt1_4(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Rt1_5(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Rt1_6(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Rt1_7(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Rt1_8(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Rt1_9(ch_Teki1_1_MAX) As Integer
    ''' <summary>
    ''' Sxyt1_1 through Acn1_1 complete the Teki1_1_ record, so one index reaches the same record in
    ''' all 32 one-dimensional arrays of this group.
    ''' </summary>
    Dim ch_Teki1_1_Sxyt1_1(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Sx1_1(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Sx1_2(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Sy1_1(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Sy1_2(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_BkfCt1_1(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_BkfCnt1_1(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Acnt1_1(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_Acn1_1(ch_Teki1_1_MAX) As Integer

    'Teki1_1_
    Dim ch_Teki1_1_Bakuhatuen1_1_0_x(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
    ''' <summary>
    ''' Each array in this group has 323 × 65 = 20,995 entries. The Double dr array takes 167,960
    ''' bytes.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_y(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
    ''' <summary>
    ''' The second bound of this group is ch_Teki1_1_Bakuhatuen1_1_0_MAX, a different name from the
    ''' ch_Jiki1_1_Bakuhatuen1_1_0_MAX used by the Jiki group. The two groups are sized
    ''' independently, so a slot index that is valid in one need not be valid in the other.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Double
    Dim ch_Teki1_1_Bakuhatuen1_1_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
    ''' <summary>
    ''' active here is two-dimensional, (first, slot), so clearing the slots of one first index
    ''' means looping over the whole second dimension for that index. Other first indices are left
    ''' as they were.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_active(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
    ''' <summary>
    ''' This cnt array is one-dimensional, with 323 entries, one per first index of the (322, 64)
    ''' tables above it. It takes that first index only. The cnt arrays after the later tables
    ''' follow the same rule.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_M_Val1_1_0
    Dim ch_Teki1_1_M_Val1_1_0_x(ch_Teki1_1_MAX, 16) As Integer
    ''' <summary>
    ''' Each array here has 323 × 17 = 5,491 entries, and the second index runs 0 to 16.
    ''' </summary>
    Dim ch_Teki1_1_M_Val1_1_0_y(ch_Teki1_1_MAX, 16) As Integer
    ''' <summary>
    ''' M_Val1_1_0 has no stf array. With 17 slots per row in row-major order, element (2, 5) is
    ''' flat position 2 × 17 + 5 = 39, and (1, 16) is directly followed by (2, 0).
    ''' </summary>
    Dim ch_Teki1_1_M_Val1_1_0_dx(ch_Teki1_1_MAX, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_dy(ch_Teki1_1_MAX, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_dr(ch_Teki1_1_MAX, 16) As Double
    Dim ch_Teki1_1_M_Val1_1_0_drt(ch_Teki1_1_MAX, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_acnt(ch_Teki1_1_MAX, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_bonbon(ch_Teki1_1_MAX, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_bonbon_cnt(ch_Teki1_1_MAX, 16) As Integer
    Dim ch_Teki1_1_M_Val1_1_0_active(ch_Teki1_1_MAX, 16) As Integer
    ''' <summary>
    ''' ch_Teki1_1_M_Val1_1_0_cnt gives each first index its own count, separate from the cnt arrays
    ''' of every other Teki1_1 table group.
    ''' </summary>
    Dim ch_Teki1_1_M_Val1_1_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V_Val1_1_0
    Dim ch_Teki1_1_V_Val1_1_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V_Val1_1_0_MAX) As Integer
    ''' <summary>
    ''' Each array here has 323 × 72 = 23,256 entries, and the second index runs 0 to 71.
    ''' </summary>
    Dim ch_Teki1_1_V_Val1_1_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V_Val1_1_0_MAX) As Integer
    ''' <summary>
    ''' V_Val1_1_0 takes its second bound from the name ch_Teki1_1_V_Val1_1_0_MAX and, unlike
    ''' M_Val1_1_0, carries a stf table.
    ''' </summary>
    Dim ch_Teki1_1_V_Val1_1_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V_Val1_1_0_MAX) As Integer
    Dim ch_Teki1_1_V_Val1_1_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V_Val1_1_0_MAX) As Integer
    Dim ch_Teki1_1_V_Val1_1_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V_Val1_1_0_MAX) As Double
    Dim ch_Teki1_1_V_Val1_1_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V_Val1_1_0_MAX) As Integer
    Dim ch_Teki1_1_V_Val1_1_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V_Val1_1_0_MAX) As Integer
    Dim ch_Teki1_1_V_Val1_1_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V_Val1_1_0_MAX) As Integer
    Dim ch_Teki1_1_V_Val1_1_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V_Val1_1_0_MAX) As Integer
    Dim ch_Teki1_1_V_Val1_1_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V_Val1_1_0_MAX) As Integer
    Dim ch_Teki1_1_V_Val1_1_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V_Val1_1_0_MAX) As Integer
    ''' <summary>
    ''' cnt for V_Val1_1_0 is one-dimensional and shares only the first index with the tables above
    ''' it. The second index does not apply to it.
    ''' </summary>
    Dim ch_Teki1_1_V_Val1_1_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V3_
    Dim ch_Teki1_1_V3_Val0_0_0_x(ch_Teki1_1_MAX, 29) As Integer
    ''' <summary>
    ''' The V3 tables have 30 slots per first index, 323 × 30 = 9,690 entries per array. They come
    ''' in three sets, Val0_0_0, Val0_0_1 and Val0_0_2, and each set has its own cnt array.
    ''' </summary>
    Dim ch_Teki1_1_V3_Val0_0_0_y(ch_Teki1_1_MAX, 29) As Integer
    ''' <summary>
    ''' V3 has 30 slots per row, so element (1, 29) sits at flat position 59 and (2, 0) at 60. The
    ''' three sets Val0_0_0, Val0_0_1 and Val0_0_2 differ only in their last digit.
    ''' </summary>
    Dim ch_Teki1_1_V3_Val0_0_0_dx(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_0_dy(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_0_dr(ch_Teki1_1_MAX, 29) As Double
    Dim ch_Teki1_1_V3_Val0_0_0_drt(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_0_acnt(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_0_stf(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_0_bonbon(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_0_active(ch_Teki1_1_MAX, 29) As Integer
    ''' <summary>
    ''' Writing ch_Teki1_1_V3_Val0_0_0_cnt(r) leaves the Val0_0_1 and Val0_0_2 counts for the same r
    ''' untouched, because each cnt belongs to one set.
    ''' </summary>
    Dim ch_Teki1_1_V3_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_V3_Val0_0_1_x(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_1_y(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_1_dx(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_1_dy(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_1_dr(ch_Teki1_1_MAX, 29) As Double
    Dim ch_Teki1_1_V3_Val0_0_1_drt(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_1_acnt(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_1_stf(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_1_bonbon(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_1_bonbon_cnt(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_1_active(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_1_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_V3_Val0_0_2_x(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_2_y(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_2_dx(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_2_dy(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_2_dr(ch_Teki1_1_MAX, 29) As Double
    Dim ch_Teki1_1_V3_Val0_0_2_drt(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_2_acnt(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_2_stf(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_2_bonbon(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_2_bonbon_cnt(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_2_active(ch_Teki1_1_MAX, 29) As Integer
    Dim ch_Teki1_1_V3_Val0_0_2_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V4_
    Dim ch_Teki1_1_V4_Val0_0_0_x(ch_Teki1_1_MAX, 39) As Integer
    ''' <summary>
    ''' The V4 tables have 40 slots per first index, 12,920 entries per array, in two sets that each
    ''' have a cnt array.
    ''' </summary>
    Dim ch_Teki1_1_V4_Val0_0_0_y(ch_Teki1_1_MAX, 39) As Integer
    ''' <summary>
    ''' V4 has 40 slots per row, indices 0 to 39, and carries stf. Its two sets are Val0_0_0 and
    ''' Val0_0_1.
    ''' </summary>
    Dim ch_Teki1_1_V4_Val0_0_0_dx(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_0_dy(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_0_dr(ch_Teki1_1_MAX, 39) As Double
    Dim ch_Teki1_1_V4_Val0_0_0_drt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_0_acnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_0_stf(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_0_bonbon(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_0_active(ch_Teki1_1_MAX, 39) As Integer
    ''' <summary>
    ''' The V4 Val0_0_0 cnt closes the first set. Code that fills the Val0_0_1 tables updates the
    ''' separate cnt that follows that set.
    ''' </summary>
    Dim ch_Teki1_1_V4_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_V4_Val0_0_1_x(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_1_y(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_1_dx(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_1_dy(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_1_dr(ch_Teki1_1_MAX, 39) As Double
    Dim ch_Teki1_1_V4_Val0_0_1_drt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_1_acnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_1_stf(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_1_bonbon(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_1_bonbon_cnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_1_active(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Val0_0_1_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V5_
    Dim ch_Teki1_1_V5_Val0_0_0_x(ch_Teki1_1_MAX, 49) As Integer
    ''' <summary>
    ''' The V5 tables have 50 slots per first index, 16,150 entries per array, in three sets.
    ''' </summary>
    Dim ch_Teki1_1_V5_Val0_0_0_y(ch_Teki1_1_MAX, 49) As Integer
    ''' <summary>
    ''' V5 has 50 slots per row. Together with V3's 30 and V4's 40, this plain V family holds ten
    ''' times the number after V, but V6 below does not.
    ''' </summary>
    Dim ch_Teki1_1_V5_Val0_0_0_dx(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_0_dy(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_0_dr(ch_Teki1_1_MAX, 49) As Double
    Dim ch_Teki1_1_V5_Val0_0_0_drt(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_0_acnt(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_0_stf(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_0_bonbon(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_0_active(ch_Teki1_1_MAX, 49) As Integer
    ''' <summary>
    ''' Each V5 set has its own one-dimensional cnt, so the three sets keep three independent counts
    ''' for every first index.
    ''' </summary>
    Dim ch_Teki1_1_V5_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_V5_Val0_0_1_x(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_1_y(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_1_dx(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_1_dy(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_1_dr(ch_Teki1_1_MAX, 49) As Double
    Dim ch_Teki1_1_V5_Val0_0_1_drt(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_1_acnt(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_1_stf(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_1_bonbon(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_1_bonbon_cnt(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_1_active(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_1_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_V5_Val0_0_2_x(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_2_y(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_2_dx(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_2_dy(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_2_dr(ch_Teki1_1_MAX, 49) As Double
    Dim ch_Teki1_1_V5_Val0_0_2_drt(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_2_acnt(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_2_stf(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_2_bonbon(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_2_bonbon_cnt(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_2_active(ch_Teki1_1_MAX, 49) As Integer
    Dim ch_Teki1_1_V5_Val0_0_2_cnt(ch_Teki1_1_MAX) As Integer


    'Teki1_1_V6_
    Dim ch_Teki1_1_V6_Val0_0_0_x(ch_Teki1_1_MAX, 35) As Integer
    ''' <summary>
    ''' The V6 tables have 36 slots per first index, 11,628 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V6_Val0_0_0_y(ch_Teki1_1_MAX, 35) As Integer
    ''' <summary>
    ''' V6 has 36 slots per row, not the 60 used by V6_Tw, V6_Yw and V6_Bw. A second index from 40
    ''' to 59 that is valid in those tables throws here.
    ''' </summary>
    Dim ch_Teki1_1_V6_Val0_0_0_dx(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V6_Val0_0_0_dy(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V6_Val0_0_0_dr(ch_Teki1_1_MAX, 35) As Double
    Dim ch_Teki1_1_V6_Val0_0_0_drt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V6_Val0_0_0_acnt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V6_Val0_0_0_stf(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V6_Val0_0_0_bonbon(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V6_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V6_Val0_0_0_active(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V6_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V8_
    Dim ch_Teki1_1_V8_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V8_Val0_0_0_MAX) As Integer
    ''' <summary>
    ''' The V8 tables have 48 slots per first index, 15,504 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V8_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V8_Val0_0_0_MAX) As Integer
    ''' <summary>
    ''' V8 takes its second bound from ch_Teki1_1_V8_Val0_0_0_MAX rather than a literal, so resizing
    ''' the group means changing only that one bound.
    ''' </summary>
    Dim ch_Teki1_1_V8_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V8_Val0_0_0_MAX) As Integer
    Dim ch_Teki1_1_V8_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V8_Val0_0_0_MAX) As Integer
    Dim ch_Teki1_1_V8_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V8_Val0_0_0_MAX) As Double
    Dim ch_Teki1_1_V8_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V8_Val0_0_0_MAX) As Integer
    Dim ch_Teki1_1_V8_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V8_Val0_0_0_MAX) As Integer
    Dim ch_Teki1_1_V8_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V8_Val0_0_0_MAX) As Integer
    Dim ch_Teki1_1_V8_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V8_Val0_0_0_MAX) As Integer
    Dim ch_Teki1_1_V8_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V8_Val0_0_0_MAX) As Integer
    Dim ch_Teki1_1_V8_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V8_Val0_0_0_MAX) As Integer
    Dim ch_Teki1_1_V8_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V8_1_
    Dim ch_Teki1_1_V8_1_Val0_0_0_x(ch_Teki1_1_MAX, 35) As Integer
    ''' <summary>
    ''' V8_1 has 36 slots per first index, not the 48 of V8 above, so V8 loop bounds do not fit it.
    ''' </summary>
    Dim ch_Teki1_1_V8_1_Val0_0_0_y(ch_Teki1_1_MAX, 35) As Integer
    ''' <summary>
    ''' V8_1 uses the literal 35 for its second bound, while V8 uses a name. The two groups are
    ''' resized independently.
    ''' </summary>
    Dim ch_Teki1_1_V8_1_Val0_0_0_dx(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V8_1_Val0_0_0_dy(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V8_1_Val0_0_0_dr(ch_Teki1_1_MAX, 35) As Double
    Dim ch_Teki1_1_V8_1_Val0_0_0_drt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V8_1_Val0_0_0_acnt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V8_1_Val0_0_0_stf(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V8_1_Val0_0_0_bonbon(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V8_1_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V8_1_Val0_0_0_active(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V8_1_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V18_
    Dim ch_Teki1_1_V18_En_Val0_0_0_x(ch_Teki1_1_MAX, 35) As Integer
    ''' <summary>
    ''' V18_En has 36 slots per first index, 11,628 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V18_En_Val0_0_0_y(ch_Teki1_1_MAX, 35) As Integer
    ''' <summary>
    ''' V18_En is a single set with stf and its own cnt. Its 36 slots per row match V6, V8_1 and
    ''' V36.
    ''' </summary>
    Dim ch_Teki1_1_V18_En_Val0_0_0_dx(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V18_En_Val0_0_0_dy(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V18_En_Val0_0_0_dr(ch_Teki1_1_MAX, 35) As Double
    Dim ch_Teki1_1_V18_En_Val0_0_0_drt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V18_En_Val0_0_0_acnt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V18_En_Val0_0_0_stf(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V18_En_Val0_0_0_bonbon(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V18_En_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V18_En_Val0_0_0_active(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V18_En_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

    ''' <summary>
    ''' V18_108 has 108 slots per first index, 34,884 entries per array. Each Integer array takes
    ''' 139,536 bytes and each dr array 279,072 bytes.
    ''' </summary>
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_x(ch_Teki1_1_MAX, 107) As Integer
    ''' <summary>
    ''' V18_108 has two sets, Val0_0_0 and Val0_0_1, and each carries stf and a cnt. With 108 slots
    ''' per row, element (3, 107) is flat position 3 × 108 + 107 = 431.
    ''' </summary>
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_y(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_dx(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_dy(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_dr(ch_Teki1_1_MAX, 107) As Double
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_drt(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_acnt(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_stf(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_bonbon(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_active(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_1_x(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_1_y(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_1_dx(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_1_dy(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_1_dr(ch_Teki1_1_MAX, 107) As Double
    Dim ch_Teki1_1_V18_108_En_Val0_0_1_drt(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_1_acnt(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_1_stf(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_1_bonbon(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_1_bonbon_cnt(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_1_active(ch_Teki1_1_MAX, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_1_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V36_
    Dim ch_Teki1_1_V36_Val0_0_0_x(ch_Teki1_1_MAX, 35) As Integer
    ''' <summary>
    ''' V36 has 36 slots per first index and no stf array.
    ''' </summary>
    Dim ch_Teki1_1_V36_Val0_0_0_y(ch_Teki1_1_MAX, 35) As Integer
    ''' <summary>
    ''' V36 comes in two sets, each with a cnt, and its rows hold 36 slots. Row-major order puts (f,
    ''' 35) directly before (f + 1, 0).
    ''' </summary>
    Dim ch_Teki1_1_V36_Val0_0_0_dx(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_dy(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_dr(ch_Teki1_1_MAX, 35) As Double
    Dim ch_Teki1_1_V36_Val0_0_0_drt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_acnt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_bonbon(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_active(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_x(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_y(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_dx(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_dy(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_dr(ch_Teki1_1_MAX, 35) As Double
    Dim ch_Teki1_1_V36_Val0_0_1_drt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_acnt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_bonbon(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_active(ch_Teki1_1_MAX, 35) As Integer
    Dim ch_Teki1_1_V36_Val0_0_1_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V40_
    Dim ch_Teki1_1_V40_Val0_0_0_x(ch_Teki1_1_MAX, 39) As Integer
    ''' <summary>
    ''' V40 has the same 40 slots as V4 but no stf array, so code shared between the two cannot
    ''' touch stf.
    ''' </summary>
    Dim ch_Teki1_1_V40_Val0_0_0_y(ch_Teki1_1_MAX, 39) As Integer
    ''' <summary>
    ''' V40 comes in two sets, Val0_0_0 and Val0_0_1, each with its own cnt.
    ''' </summary>
    Dim ch_Teki1_1_V40_Val0_0_0_dx(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_0_dy(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_0_dr(ch_Teki1_1_MAX, 39) As Double
    Dim ch_Teki1_1_V40_Val0_0_0_drt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_0_acnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_0_bonbon(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_0_active(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_V40_Val0_0_1_x(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_1_y(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_1_dx(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_1_dy(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_1_dr(ch_Teki1_1_MAX, 39) As Double
    Dim ch_Teki1_1_V40_Val0_0_1_drt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_1_acnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_1_bonbon(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_1_bonbon_cnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_1_active(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V40_Val0_0_1_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V2_C_Tw_
    Dim ch_Teki1_1_V2_C_Tw_Val0_0_0_x(ch_Teki1_1_MAX, 19) As Integer
    ''' <summary>
    ''' V2_C_Tw has 20 slots per first index, 6,460 entries per array, in two sets, Val0 and Val1.
    ''' </summary>
    Dim ch_Teki1_1_V2_C_Tw_Val0_0_0_y(ch_Teki1_1_MAX, 19) As Integer
    ''' <summary>
    ''' The V2_C_Tw sets are named Val0_0_0 and Val1_0_0, so the changing digit comes right after
    ''' Val, not at the end as in V3 or V5. Code that builds names by varying the last digit picks
    ''' the wrong arrays here.
    ''' </summary>
    Dim ch_Teki1_1_V2_C_Tw_Val0_0_0_dx(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val0_0_0_dy(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val0_0_0_dr(ch_Teki1_1_MAX, 19) As Double
    Dim ch_Teki1_1_V2_C_Tw_Val0_0_0_drt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val0_0_0_acnt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val0_0_0_stf(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val0_0_0_active(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer
    ''' <summary>
    ''' The Val1_0_0 set repeats all twelve names of Val0_0_0, cnt included, with the same 20-slot
    ''' rows.
    ''' </summary>
    Dim ch_Teki1_1_V2_C_Tw_Val1_0_0_x(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val1_0_0_y(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val1_0_0_dx(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val1_0_0_dy(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val1_0_0_dr(ch_Teki1_1_MAX, 19) As Double
    Dim ch_Teki1_1_V2_C_Tw_Val1_0_0_drt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val1_0_0_acnt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val1_0_0_stf(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val1_0_0_bonbon_cnt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val1_0_0_active(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_C_Tw_Val1_0_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V2_Tw_
    Dim ch_Teki1_1_V2_Tw_Val0_0_0_x(ch_Teki1_1_MAX, 19) As Integer
    ''' <summary>
    ''' V2_Tw has 20 slots per first index, in two sets, Val0 and Val1.
    ''' </summary>
    Dim ch_Teki1_1_V2_Tw_Val0_0_0_y(ch_Teki1_1_MAX, 19) As Integer
    ''' <summary>
    ''' V2_Tw has the same shape as V2_C_Tw, with 20 slots per row, stf, and sets Val0_0_0 and
    ''' Val1_0_0, but it is separate storage, so writing one table group never shows up in the
    ''' other.
    ''' </summary>
    Dim ch_Teki1_1_V2_Tw_Val0_0_0_dx(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val0_0_0_dy(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val0_0_0_dr(ch_Teki1_1_MAX, 19) As Double
    Dim ch_Teki1_1_V2_Tw_Val0_0_0_drt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val0_0_0_acnt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val0_0_0_stf(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val0_0_0_bonbon(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val0_0_0_active(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_V2_Tw_Val1_0_0_x(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val1_0_0_y(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val1_0_0_dx(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val1_0_0_dy(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val1_0_0_dr(ch_Teki1_1_MAX, 19) As Double
    Dim ch_Teki1_1_V2_Tw_Val1_0_0_drt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val1_0_0_acnt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val1_0_0_stf(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val1_0_0_bonbon(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val1_0_0_bonbon_cnt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val1_0_0_active(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Tw_Val1_0_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V4_Tw_
    Dim ch_Teki1_1_V4_Tw_Val0_0_0_x(ch_Teki1_1_MAX, 39) As Integer
    ''' <summary>
    ''' V4_Tw has 40 slots per first index, in three sets, Val0, Val1 and Val2.
    ''' </summary>
    Dim ch_Teki1_1_V4_Tw_Val0_0_0_y(ch_Teki1_1_MAX, 39) As Integer
    ''' <summary>
    ''' V4_Tw's three sets are Val0_0_0, Val1_0_0 and Val2_0_0, with the digit after Val changing.
    ''' V6_Tw below instead uses Val0_0_0, Val0_0_1 and Val0_0_2.
    ''' </summary>
    Dim ch_Teki1_1_V4_Tw_Val0_0_0_dx(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val0_0_0_dy(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val0_0_0_dr(ch_Teki1_1_MAX, 39) As Double
    Dim ch_Teki1_1_V4_Tw_Val0_0_0_drt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val0_0_0_acnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val0_0_0_stf(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val0_0_0_bonbon(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val0_0_0_active(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_V4_Tw_Val1_0_0_x(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val1_0_0_y(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val1_0_0_dx(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val1_0_0_dy(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_Teki1_1_MAX, 39) As Double
    Dim ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val1_0_0_acnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val1_0_0_stf(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val1_0_0_bonbon(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val1_0_0_bonbon_cnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val1_0_0_active(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val1_0_0_cnt(ch_Teki1_1_MAX) As Integer
    ''' <summary>
    ''' Val2_0_0 is the third V4_Tw set, with 40 slots per row and its own cnt, like the other two.
    ''' </summary>
    Dim ch_Teki1_1_V4_Tw_Val2_0_0_x(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val2_0_0_y(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val2_0_0_dx(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val2_0_0_dy(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val2_0_0_dr(ch_Teki1_1_MAX, 39) As Double
    Dim ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val2_0_0_acnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val2_0_0_stf(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val2_0_0_bonbon(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val2_0_0_bonbon_cnt(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val2_0_0_active(ch_Teki1_1_MAX, 39) As Integer
    Dim ch_Teki1_1_V4_Tw_Val2_0_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V6_Tw_
    Dim ch_Teki1_1_V6_Tw_Val0_0_0_x(ch_Teki1_1_MAX, 59) As Integer
    ''' <summary>
    ''' V6_Tw has 60 slots per first index, 19,380 entries per array, in three sets.
    ''' </summary>
    Dim ch_Teki1_1_V6_Tw_Val0_0_0_y(ch_Teki1_1_MAX, 59) As Integer
    ''' <summary>
    ''' V6_Tw's sets are Val0_0_0, Val0_0_1 and Val0_0_2, the last digit changing, unlike the V4_Tw
    ''' pattern above. With 60 slots per row, element (2, 59) is flat position 179.
    ''' </summary>
    Dim ch_Teki1_1_V6_Tw_Val0_0_0_dx(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_0_dy(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_0_dr(ch_Teki1_1_MAX, 59) As Double
    Dim ch_Teki1_1_V6_Tw_Val0_0_0_drt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_0_acnt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_0_stf(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_0_bonbon(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_0_active(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_1_x(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_1_y(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_1_dx(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_1_dy(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_1_dr(ch_Teki1_1_MAX, 59) As Double
    Dim ch_Teki1_1_V6_Tw_Val0_0_1_drt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_1_acnt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_1_stf(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_1_bonbon(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_1_bonbon_cnt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_1_active(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_1_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_2_x(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_2_y(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_2_dx(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_2_dy(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_2_dr(ch_Teki1_1_MAX, 59) As Double
    Dim ch_Teki1_1_V6_Tw_Val0_0_2_drt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_2_acnt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_2_stf(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_2_bonbon(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_2_bonbon_cnt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_2_active(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Tw_Val0_0_2_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V8_Tw_
    Dim ch_Teki1_1_V8_Tw_Val0_0_0_x(ch_Teki1_1_MAX, 79) As Integer
    ''' <summary>
    ''' V8_Tw has 80 slots per first index, 25,840 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V8_Tw_Val0_0_0_y(ch_Teki1_1_MAX, 79) As Integer
    ''' <summary>
    ''' The Tw groups hold ten times the number after V: V2 20, V4 40, V6 60, V8 80, V10 100 and V12
    ''' 120 slots per row.
    ''' </summary>
    Dim ch_Teki1_1_V8_Tw_Val0_0_0_dx(ch_Teki1_1_MAX, 79) As Integer
    Dim ch_Teki1_1_V8_Tw_Val0_0_0_dy(ch_Teki1_1_MAX, 79) As Integer
    Dim ch_Teki1_1_V8_Tw_Val0_0_0_dr(ch_Teki1_1_MAX, 79) As Double
    Dim ch_Teki1_1_V8_Tw_Val0_0_0_drt(ch_Teki1_1_MAX, 79) As Integer
    Dim ch_Teki1_1_V8_Tw_Val0_0_0_acnt(ch_Teki1_1_MAX, 79) As Integer
    Dim ch_Teki1_1_V8_Tw_Val0_0_0_stf(ch_Teki1_1_MAX, 79) As Integer
    Dim ch_Teki1_1_V8_Tw_Val0_0_0_bonbon(ch_Teki1_1_MAX, 79) As Integer
    Dim ch_Teki1_1_V8_Tw_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 79) As Integer
    Dim ch_Teki1_1_V8_Tw_Val0_0_0_active(ch_Teki1_1_MAX, 79) As Integer
    Dim ch_Teki1_1_V8_Tw_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V10_Tw_
    Dim ch_Teki1_1_V10_Tw_Val0_0_0_x(ch_Teki1_1_MAX, 99) As Integer
    ''' <summary>
    ''' V10_Tw has 100 slots per first index, 32,300 entries per array.
    ''' </summary>
    Dim ch_Teki1_1_V10_Tw_Val0_0_0_y(ch_Teki1_1_MAX, 99) As Integer
    ''' <summary>
    ''' V10_Tw is a single set. With 100 slots per row, element (r, k) is flat position r × 100 + k,
    ''' so (4, 99) sits at 499.
    ''' </summary>
    Dim ch_Teki1_1_V10_Tw_Val0_0_0_dx(ch_Teki1_1_MAX, 99) As Integer
    Dim ch_Teki1_1_V10_Tw_Val0_0_0_dy(ch_Teki1_1_MAX, 99) As Integer
    Dim ch_Teki1_1_V10_Tw_Val0_0_0_dr(ch_Teki1_1_MAX, 99) As Double
    Dim ch_Teki1_1_V10_Tw_Val0_0_0_drt(ch_Teki1_1_MAX, 99) As Integer
    Dim ch_Teki1_1_V10_Tw_Val0_0_0_acnt(ch_Teki1_1_MAX, 99) As Integer
    Dim ch_Teki1_1_V10_Tw_Val0_0_0_stf(ch_Teki1_1_MAX, 99) As Integer
    Dim ch_Teki1_1_V10_Tw_Val0_0_0_bonbon(ch_Teki1_1_MAX, 99) As Integer
    Dim ch_Teki1_1_V10_Tw_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 99) As Integer
    Dim ch_Teki1_1_V10_Tw_Val0_0_0_active(ch_Teki1_1_MAX, 99) As Integer
    Dim ch_Teki1_1_V10_Tw_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V12_Tw_
    Dim ch_Teki1_1_V12_Tw_Val0_0_0_x(ch_Teki1_1_MAX, 119) As Integer
    ''' <summary>
    ''' V12_Tw has 120 slots per first index, 38,760 entries per array. Each Integer array takes
    ''' 155,040 bytes and the dr array 310,080 bytes.
    ''' </summary>
    Dim ch_Teki1_1_V12_Tw_Val0_0_0_y(ch_Teki1_1_MAX, 119) As Integer
    ''' <summary>
    ''' V12_Tw has the widest rows among the Tw groups, with 120 slots. Element (2, 119) is flat
    ''' position 359, directly before (3, 0) at 360.
    ''' </summary>
    Dim ch_Teki1_1_V12_Tw_Val0_0_0_dx(ch_Teki1_1_MAX, 119) As Integer
    Dim ch_Teki1_1_V12_Tw_Val0_0_0_dy(ch_Teki1_1_MAX, 119) As Integer
    Dim ch_Teki1_1_V12_Tw_Val0_0_0_dr(ch_Teki1_1_MAX, 119) As Double
    Dim ch_Teki1_1_V12_Tw_Val0_0_0_drt(ch_Teki1_1_MAX, 119) As Integer
    Dim ch_Teki1_1_V12_Tw_Val0_0_0_acnt(ch_Teki1_1_MAX, 119) As Integer
    Dim ch_Teki1_1_V12_Tw_Val0_0_0_stf(ch_Teki1_1_MAX, 119) As Integer
    Dim ch_Teki1_1_V12_Tw_Val0_0_0_bonbon(ch_Teki1_1_MAX, 119) As Integer
    Dim ch_Teki1_1_V12_Tw_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 119) As Integer
    Dim ch_Teki1_1_V12_Tw_Val0_0_0_active(ch_Teki1_1_MAX, 119) As Integer
    Dim ch_Teki1_1_V12_Tw_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V2_Yw_
    Dim ch_Teki1_1_V2_Yw_Val0_0_0_x(ch_Teki1_1_MAX, 19) As Integer
    ''' <summary>
    ''' V2_Yw has 20 slots per first index.
    ''' </summary>
    Dim ch_Teki1_1_V2_Yw_Val0_0_0_y(ch_Teki1_1_MAX, 19) As Integer
    ''' <summary>
    ''' V2_Yw has 20 slots per row, like V2_Tw and V2_Bw, and is a single set with stf and a cnt.
    ''' </summary>
    Dim ch_Teki1_1_V2_Yw_Val0_0_0_dx(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Yw_Val0_0_0_dy(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Yw_Val0_0_0_dr(ch_Teki1_1_MAX, 19) As Double
    Dim ch_Teki1_1_V2_Yw_Val0_0_0_drt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Yw_Val0_0_0_acnt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Yw_Val0_0_0_stf(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Yw_Val0_0_0_bonbon(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Yw_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Yw_Val0_0_0_active(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Yw_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V6_Yw_
    Dim ch_Teki1_1_V6_Yw_Val0_0_0_x(ch_Teki1_1_MAX, 59) As Integer
    ''' <summary>
    ''' V6_Yw has 60 slots per first index.
    ''' </summary>
    Dim ch_Teki1_1_V6_Yw_Val0_0_0_y(ch_Teki1_1_MAX, 59) As Integer
    ''' <summary>
    ''' V6_Yw has 60 slots per row, matching V6_Tw and V6_Bw but not the 36 of plain V6.
    ''' </summary>
    Dim ch_Teki1_1_V6_Yw_Val0_0_0_dx(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Yw_Val0_0_0_dy(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Yw_Val0_0_0_dr(ch_Teki1_1_MAX, 59) As Double
    Dim ch_Teki1_1_V6_Yw_Val0_0_0_drt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Yw_Val0_0_0_acnt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Yw_Val0_0_0_stf(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Yw_Val0_0_0_bonbon(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Yw_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Yw_Val0_0_0_active(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Yw_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V2_Bw_
    Dim ch_Teki1_1_V2_Bw_Val0_0_0_x(ch_Teki1_1_MAX, 19) As Integer
    ''' <summary>
    ''' V2_Bw has 20 slots per first index.
    ''' </summary>
    Dim ch_Teki1_1_V2_Bw_Val0_0_0_y(ch_Teki1_1_MAX, 19) As Integer
    ''' <summary>
    ''' V2_Bw is a single 20-slot set with stf and a cnt, separate from the V2_Tw and V2_Yw tables
    ''' of the same size.
    ''' </summary>
    Dim ch_Teki1_1_V2_Bw_Val0_0_0_dx(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Bw_Val0_0_0_dy(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Bw_Val0_0_0_dr(ch_Teki1_1_MAX, 19) As Double
    Dim ch_Teki1_1_V2_Bw_Val0_0_0_drt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Bw_Val0_0_0_acnt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Bw_Val0_0_0_stf(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Bw_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Bw_Val0_0_0_active(ch_Teki1_1_MAX, 19) As Integer
    Dim ch_Teki1_1_V2_Bw_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_V6_Bw_
    Dim ch_Teki1_1_V6_Bw_Val0_0_0_x(ch_Teki1_1_MAX, 59) As Integer
    ''' <summary>
    ''' V6_Bw has 60 slots per first index, in two sets, Val0 and Val1.
    ''' </summary>
    Dim ch_Teki1_1_V6_Bw_Val0_0_0_y(ch_Teki1_1_MAX, 59) As Integer
    ''' <summary>
    ''' V6_Bw's two sets are Val0_0_0 and Val1_0_0, the digit after Val changing, each with 60 slots
    ''' per row and its own cnt.
    ''' </summary>
    Dim ch_Teki1_1_V6_Bw_Val0_0_0_dx(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val0_0_0_dy(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val0_0_0_dr(ch_Teki1_1_MAX, 59) As Double
    Dim ch_Teki1_1_V6_Bw_Val0_0_0_drt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val0_0_0_acnt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val0_0_0_stf(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val0_0_0_bonbon(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val0_0_0_active(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer
    Dim ch_Teki1_1_V6_Bw_Val1_0_0_x(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val1_0_0_y(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val1_0_0_dx(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val1_0_0_dy(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val1_0_0_dr(ch_Teki1_1_MAX, 59) As Double
    Dim ch_Teki1_1_V6_Bw_Val1_0_0_drt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val1_0_0_acnt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val1_0_0_stf(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val1_0_0_bonbon(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val1_0_0_bonbon_cnt(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val1_0_0_active(ch_Teki1_1_MAX, 59) As Integer
    Dim ch_Teki1_1_V6_Bw_Val1_0_0_cnt(ch_Teki1_1_MAX) As Integer

    'Teki1_1_56_BackFire1_1
    Dim ch_Teki1_1_56_BackFire1_1_0_x(99) As Integer
    ''' <summary>
    ''' BackFire is one-dimensional, with 100 entries, indices 0 to 99.
    ''' </summary>
    Dim ch_Teki1_1_56_BackFire1_1_0_y(99) As Integer
    ''' <summary>
    ''' The BackFire arrays are one-dimensional with literal bound 99, so they are not tied to the
    ''' ch_Teki1_1_MAX bound. The Integer arrays take 400 bytes of elements each and the dr array
    ''' 800.
    ''' </summary>
    Dim ch_Teki1_1_56_BackFire1_1_0_dx(99) As Integer
    Dim ch_Teki1_1_56_BackFire1_1_0_dy(99) As Integer
    Dim ch_Teki1_1_56_BackFire1_1_0_dr(99) As Double
    Dim ch_Teki1_1_56_BackFire1_1_0_drt(99) As Integer
    Dim ch_Teki1_1_56_BackFire1_1_0_acnt(99) As Integer
    Dim ch_Teki1_1_56_BackFire1_1_0_bonbon(99) As Integer
    Dim ch_Teki1_1_56_BackFire1_1_0_bonbon_cnt(99) As Integer
    Dim ch_Teki1_1_56_BackFire1_1_0_active(99) As Integer
    ''' <summary>
    ''' ch_Teki1_1_56_BackFire1_1_0_cnt is a single Integer for all 100 entries, not one count per
    ''' entry.
    ''' </summary>
    Dim ch_Teki1_1_56_BackFire1_1_0_cnt As Integer

    'Teki1_1_56_Bakuhatuen1_1
    Const ch_Teki1_1_56_Bakuhatuen1_1_0_MAX As Integer = 319
    ''' <summary>
    ''' Only the _0 set is sized by the named Const. The _1 and _2 sets use the literal 159, so
    ''' editing ch_Teki1_1_56_Bakuhatuen1_1_0_MAX changes _0 alone.
    ''' </summary>
    Dim ch_Teki1_1_56_Bakuhatuen1_1_0_x(ch_Teki1_1_56_Bakuhatuen1_1_0_MAX) As Integer
    ''' <summary>
    ''' The 56_Bakuhatuen sets differ in length: _0 has 320 entries, while _1 and _2 have 160 each.
    ''' A loop bounded by _0's length overruns _1 and _2 from index 160 on.
    ''' </summary>
    Dim ch_Teki1_1_56_Bakuhatuen1_1_0_y(ch_Teki1_1_56_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_0_dx(ch_Teki1_1_56_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_0_dy(ch_Teki1_1_56_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_0_dr(ch_Teki1_1_56_Bakuhatuen1_1_0_MAX) As Double
    Dim ch_Teki1_1_56_Bakuhatuen1_1_0_drt(ch_Teki1_1_56_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_0_acnt(ch_Teki1_1_56_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_0_bonbon(ch_Teki1_1_56_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_0_bonbon_cnt(ch_Teki1_1_56_Bakuhatuen1_1_0_MAX) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_0_active(ch_Teki1_1_56_Bakuhatuen1_1_0_MAX) As Integer
    ''' <summary>
    ''' Each of the three 56_Bakuhatuen sets ends with its own scalar cnt, so there are three
    ''' separate counts, one per set.
    ''' </summary>
    Dim ch_Teki1_1_56_Bakuhatuen1_1_0_cnt As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_1_x(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_1_y(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_1_dx(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_1_dy(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_1_dr(159) As Double
    Dim ch_Teki1_1_56_Bakuhatuen1_1_1_drt(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_1_acnt(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_1_bonbon(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_1_bonbon_cnt(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_1_active(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_1_cnt As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_2_x(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_2_y(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_2_dx(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_2_dy(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_2_dr(159) As Double
    Dim ch_Teki1_1_56_Bakuhatuen1_1_2_drt(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_2_acnt(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_2_bonbon(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_2_bonbon_cnt(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_2_active(159) As Integer
    Dim ch_Teki1_1_56_Bakuhatuen1_1_2_cnt As Integer

    'Teki1_1_56_V36_
    Dim ch_Teki1_1_56_V36_Val0_0_0_x(35) As Integer
    ''' <summary>
    ''' Both 56_V36 sets have 36 entries and no stf array.
    ''' </summary>
    Dim ch_Teki1_1_56_V36_Val0_0_0_y(35) As Integer
    ''' <summary>
    ''' Both 56_V36 sets are one-dimensional with 36 entries, unlike the two-dimensional Teki1_1_V36
    ''' tables. An index from 0 to 35 addresses them directly, with no first index.
    ''' </summary>
    Dim ch_Teki1_1_56_V36_Val0_0_0_dx(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_0_dy(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_0_dr(35) As Double
    Dim ch_Teki1_1_56_V36_Val0_0_0_drt(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_0_acnt(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_0_bonbon(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_0_bonbon_cnt(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_0_active(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_1_x(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_1_y(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_1_dx(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_1_dy(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_1_dr(35) As Double
    Dim ch_Teki1_1_56_V36_Val0_0_1_drt(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_1_acnt(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_1_bonbon(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_1_bonbon_cnt(35) As Integer
    Dim ch_Teki1_1_56_V36_Val0_0_1_active(35) As Integer

    'Teki1_1_56_St1_
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_x(19) As Integer
    ''' <summary>
    ''' The St1 blocks are sized 20 for V2, 40 for V4 and 80 for V8.
    ''' </summary>
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_y(19) As Integer
    ''' <summary>
    ''' St1 holds five sets: V2_Tw_Enk twice, V4_Tw_Enk once, V2_Yw_Enk once and V8_Yw_Enk twice.
    ''' None of them has stf.
    ''' </summary>
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_0_active(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_x(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_y(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dx(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dy(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_dr(19) As Double
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_drt(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_acnt(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Tw_Enk_Val0_0_1_active(19) As Integer
    Dim ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_x(39) As Integer
    Dim ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_y(39) As Integer
    Dim ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dx(39) As Integer
    Dim ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dy(39) As Integer
    Dim ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_dr(39) As Double
    Dim ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_drt(39) As Integer
    Dim ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_acnt(39) As Integer
    Dim ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_bonbon(39) As Integer
    Dim ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_bonbon_cnt(39) As Integer
    Dim ch_Teki1_1_56_St1_V4_Tw_Enk_Val0_0_0_active(39) As Integer
    Dim ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_x(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_y(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St1_V2_Yw_Enk_Val0_0_0_active(19) As Integer
    ''' <summary>
    ''' St1_V8_Yw_Enk has 80 entries per array. Its _0_0 set is nine Integer arrays of 320 bytes
    ''' plus a 640-byte dr, 3,520 bytes of elements.
    ''' </summary>
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_x(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_y(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dx(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dy(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_dr(79) As Double
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_drt(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_acnt(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_bonbon(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_bonbon_cnt(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_0_active(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_x(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_y(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dx(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dy(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_dr(79) As Double
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_drt(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_acnt(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_bonbon(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_bonbon_cnt(79) As Integer
    Dim ch_Teki1_1_56_St1_V8_Yw_Enk_Val0_0_1_active(79) As Integer

    'Teki1_1_56_St2_
    Dim ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_x(19) As Integer
    ''' <summary>
    ''' The St2 blocks are sized 20 for V2, 60 for V6 and 40 for V4.
    ''' </summary>
    Dim ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_y(19) As Integer
    ''' <summary>
    ''' St2 has one set each of V2_Tw_Enk, V6_Tw_Enk, V4_Tw_Enk and V2_Yw_Enk, plus two sets of
    ''' V2_Bw_Enk.
    ''' </summary>
    Dim ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Tw_Enk_Val0_0_0_active(19) As Integer
    Dim ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_x(59) As Integer
    Dim ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_y(59) As Integer
    Dim ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dx(59) As Integer
    Dim ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dy(59) As Integer
    Dim ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_dr(59) As Double
    Dim ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_drt(59) As Integer
    Dim ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_acnt(59) As Integer
    Dim ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_bonbon(59) As Integer
    Dim ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_bonbon_cnt(59) As Integer
    Dim ch_Teki1_1_56_St2_V6_Tw_Enk_Val0_0_0_active(59) As Integer
    Dim ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_x(39) As Integer
    Dim ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_y(39) As Integer
    Dim ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dx(39) As Integer
    Dim ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dy(39) As Integer
    Dim ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_dr(39) As Double
    Dim ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_drt(39) As Integer
    Dim ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_acnt(39) As Integer
    Dim ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_bonbon(39) As Integer
    Dim ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_bonbon_cnt(39) As Integer
    Dim ch_Teki1_1_56_St2_V4_Tw_Enk_Val0_0_0_active(39) As Integer
    Dim ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_x(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_y(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Yw_Enk_Val0_0_0_active(19) As Integer
    ''' <summary>
    ''' The St2 V2_Bw_Enk sets vary the last digit, Val0_0_0 and Val0_0_1, while the St3 sets below
    ''' vary the digit after Val.
    ''' </summary>
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_x(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_y(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_0_active(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_x(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_y(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dx(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dy(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_dr(19) As Double
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_drt(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_acnt(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St2_V2_Bw_Enk_Val0_0_1_active(19) As Integer

    'Teki1_1_56_St3_
    Dim ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_x(19) As Integer
    ''' <summary>
    ''' The St3 blocks are sized 20 for V2, 60 for V6 and 36 for V36.
    ''' </summary>
    Dim ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_y(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Tw_Enk_Val0_0_0_active(19) As Integer
    ''' <summary>
    ''' The St3 V2_Bw_Enk sets are numbered Val1_0_0, Val2_0_0 and Val3_0_0, starting from Val1. A
    ''' name built from Val0 matches the St3 V2_Tw_Enk set above, not a Bw set.
    ''' </summary>
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_x(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_y(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val1_0_0_active(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_x(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_y(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val2_0_0_active(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_x(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_y(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St3_V2_Bw_Enk_Val3_0_0_active(19) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_x(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_y(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dx(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dy(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_dr(59) As Double
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_drt(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_acnt(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_bonbon(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_bonbon_cnt(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val0_0_0_active(59) As Integer
    ''' <summary>
    ''' St3_V36 holds two one-dimensional 36-entry sets without stf, matching the 56_V36 blocks in
    ''' shape but stored separately.
    ''' </summary>
    Dim ch_Teki1_1_56_St3_V36_Val0_0_0_x(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_0_y(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_0_dx(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_0_dy(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_0_dr(35) As Double
    Dim ch_Teki1_1_56_St3_V36_Val0_0_0_drt(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_0_acnt(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_0_bonbon(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_0_bonbon_cnt(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_0_active(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_1_x(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_1_y(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_1_dx(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_1_dy(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_1_dr(35) As Double
    Dim ch_Teki1_1_56_St3_V36_Val0_0_1_drt(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_1_acnt(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_1_bonbon(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_1_bonbon_cnt(35) As Integer
    Dim ch_Teki1_1_56_St3_V36_Val0_0_1_active(35) As Integer
    ''' <summary>
    ''' The second St3 V6_Tw_Enk set is named Val1_0_0. It sits after the V36 sets, not next to the
    ''' Val0_0_0 set, and has the same 60 entries.
    ''' </summary>
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dx(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dy(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dr(59) As Double
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_drt(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_acnt(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_bonbon(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_bonbon_cnt(59) As Integer
    Dim ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_active(59) As Integer

    'Teki1_1_56_St4_
    Dim ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_x(19) As Integer
    ''' <summary>
    ''' The St4 blocks are sized 20 for V2, 30 for V3, 40 for V4, 120 for V20_En6 and 36 for V36.
    ''' </summary>
    Dim ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_y(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_active(19) As Integer
    ''' <summary>
    ''' St4 has four V2_Tw_Enk sets, Val0_0_0 through Val3_0_0, each with 20 entries, so a loop over
    ''' all four sets touches 80 entries in total.
    ''' </summary>
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_x(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_y(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val0_0_0_active(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_x(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_y(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val1_0_0_active(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_x(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_y(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val2_0_0_active(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_x(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_y(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dx(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dy(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_dr(19) As Double
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_drt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_acnt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_bonbon(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_bonbon_cnt(19) As Integer
    Dim ch_Teki1_1_56_St4_V2_Tw_Enk_Val3_0_0_active(19) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_0_x(29) As Integer
    ''' <summary>
    ''' St4_V3 and St4_V20_En6 are the only 56_St blocks with a stf array. Every Enk block and every
    ''' V36 block lacks one.
    ''' </summary>
    Dim ch_Teki1_1_56_St4_V3_Val0_0_0_y(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_0_dx(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_0_dy(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_0_dr(29) As Double
    Dim ch_Teki1_1_56_St4_V3_Val0_0_0_drt(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_0_acnt(29) As Integer
    ''' <summary>
    ''' Each St4_V3 set has 30 entries, and the Double dr takes 240 bytes. The ten Integer arrays,
    ''' stf included, add 1,200 bytes, 1,440 bytes of elements per set.
    ''' </summary>
    Dim ch_Teki1_1_56_St4_V3_Val0_0_0_stf(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_0_bonbon(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_0_bonbon_cnt(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_0_active(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_1_x(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_1_y(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_1_dx(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_1_dy(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_1_dr(29) As Double
    Dim ch_Teki1_1_56_St4_V3_Val0_0_1_drt(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_1_acnt(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_1_stf(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_1_bonbon(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_1_bonbon_cnt(29) As Integer
    Dim ch_Teki1_1_56_St4_V3_Val0_0_1_active(29) As Integer
    Dim ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_x(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_y(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dx(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dy(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_dr(39) As Double
    Dim ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_drt(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_acnt(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_bonbon(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_bonbon_cnt(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Tw_Enk_Val0_0_0_active(39) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_0_x(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_0_y(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dx(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dy(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_0_dr(119) As Double
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_0_drt(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_0_acnt(119) As Integer
    ''' <summary>
    ''' St4_V20_En6 matches the Toujyou_56 St1_V20_En6 block in size, 120 entries with stf, but it
    ''' is separate storage under different names.
    ''' </summary>
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_0_stf(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_0_bonbon(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_0_bonbon_cnt(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_0_active(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_1_x(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_1_y(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dx(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dy(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_1_dr(119) As Double
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_1_drt(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_1_acnt(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_1_stf(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_1_bonbon(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_1_bonbon_cnt(119) As Integer
    Dim ch_Teki1_1_56_St4_V20_En6_Val0_0_1_active(119) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_0_x(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_0_y(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_0_dx(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_0_dy(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_0_dr(35) As Double
    Dim ch_Teki1_1_56_St4_V36_Val0_0_0_drt(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_0_acnt(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_0_bonbon(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_0_bonbon_cnt(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_0_active(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_1_x(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_1_y(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_1_dx(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_1_dy(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_1_dr(35) As Double
    Dim ch_Teki1_1_56_St4_V36_Val0_0_1_drt(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_1_acnt(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_1_bonbon(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_1_bonbon_cnt(35) As Integer
    Dim ch_Teki1_1_56_St4_V36_Val0_0_1_active(35) As Integer
    ''' <summary>
    ''' St4_V4_Yw_Enk is the last 56 block. It has 40 entries and no stf.
    ''' </summary>
    Dim ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_x(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_y(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dx(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dy(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_dr(39) As Double
    Dim ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_drt(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_acnt(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_bonbon(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_bonbon_cnt(39) As Integer
    Dim ch_Teki1_1_56_St4_V4_Yw_Enk_Val0_0_0_active(39) As Integer

    'Item1_1_
    'Jiki1_1_
    Dim ch_Item1_1_Jiki1_1_Speed As Integer = 0
    ''' <summary>
    ''' The Item tables have 9 slots per first index, indices 0 to 8, so 323 × 9 = 2,907 entries per
    ''' array.
    ''' </summary>
    Dim ch_Item1_1_x(ch_Teki1_1_MAX, 8) As Integer
    ''' <summary>
    ''' The Item x and y tables are Integers and share the (first, slot) shape of ch_Item1_1_x, with
    ''' slots 0 to 8. In row-major order, element (2, 8) is flat position 26.
    ''' </summary>
    Dim ch_Item1_1_y(ch_Teki1_1_MAX, 8) As Integer
    Dim ch_Item1_1_dx(ch_Teki1_1_MAX, 8) As Integer
    Dim ch_Item1_1_dy(ch_Teki1_1_MAX, 8) As Integer
    ''' <summary>
    ''' cnt1_1 and cn1_1 are two separate per-slot Integers, both zero-filled, and neither is
    ''' derived from the other in these declarations.
    ''' </summary>
    Dim ch_Item1_1_cnt1_1(ch_Teki1_1_MAX, 8) As Integer
    Dim ch_Item1_1_cn1_1(ch_Teki1_1_MAX, 8) As Integer
    Dim ch_Item1_1_drt1_1(ch_Teki1_1_MAX, 8) As Integer
    ''' <summary>
    ''' dr1_1 is the only Double among the Item tables. Assigning it into the Integer drt1_1 or dx
    ''' rounds, so 4.5 becomes 4 and 5.5 becomes 6.
    ''' </summary>
    Dim ch_Item1_1_dr1_1(ch_Teki1_1_MAX, 8) As Double
    Dim ch_Item1_1_acnt(ch_Teki1_1_MAX, 8) As Integer
    Dim ch_Item1_1_acn(ch_Teki1_1_MAX, 8) As Integer
    ''' <summary>
    ''' Item Active is two-dimensional and zero-filled, so checking one item means supplying both
    ''' its first index and a slot from 0 to 8.
    ''' </summary>
    Dim ch_Item1_1_Active(ch_Teki1_1_MAX, 8) As Integer
    ''' <summary>
    ''' Active and Active2 are two separate arrays, both zero-filled at the start. Setting one
    ''' leaves the other unchanged.
    ''' </summary>
    Dim ch_Item1_1_Active2(ch_Teki1_1_MAX, 8) As Integer

    'GameOver_
    Dim ch_GameOver_Scnt As Integer = 0

#End Region

End Class
