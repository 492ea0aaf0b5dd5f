' Runs one frame of game logic and drawing on each Timer1 tick. It advances the shared clock
' m_GameTime, updates backgrounds and the Jiki routines, and paints every layer onto a fresh
' Bitmap of m_Screen_Width by m_Screen_Height that DrawDisplay_UpDate presents. After that it
' calls the enemy placement pattern for the current m_Back_No and then advances m_Back_No and
' m_HiScore at clock thresholds set by m_Version_No. Last it moves the numbered Teki slots and,
' stage by stage, calls Set routines when m_GameTime, m_Game_Level and a trigger slot's Py fall
' inside fixed windows, each followed by its Move routine. All of this works on Form1 fields
' shared with the called routines, so Teki moved or started late in a tick appear only in the next
' tick's picture.
Imports System.Runtime.InteropServices     'DLL化の為 ※1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the bitmap presented on the last tick so it stays alive after Timer1_Tick returns;
    ''' each tick disposes the previous one only after presenting its replacement, so at most two of
    ''' these bitmaps exist at once.
    ''' </summary>
    Private m_SG_Prev As Bitmap             '前回表示した仮想スクリーン


    ''' <summary>
    ''' Each call is one full frame: logic that must be visible now runs before the draw section,
    ''' and Teki movement, spawning and stage changes run after the frame is shown. A new Bitmap is
    ''' built from m_Screen_Width and m_Screen_Height on every call, so both must be positive or the
    ''' Bitmap constructor throws before any game state changes.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim hdc As System.Drawing.Graphics       'グラフィックスデバイスハンドル
        Dim I                   'ループ用

        '仮想スクリーンSGの生成
        Dim SG As New Bitmap(m_Screen_Width, m_Screen_Height)
        Dim SGhdc As System.Drawing.Graphics    'グラフィックスデバイスハンドル

        ' Tested before the clock advances, so InitData1_1 runs on the tick that starts at exactly
        ' 200. The stage changes below set m_GameTime to 200 when they move m_Back_No, so the next
        ' tick runs InitData1_1 once and then moves the clock to 201. After a reset to -1200 or 0
        ' the clock later ends a tick at 200, and the following tick takes this same path.
        If m_GameTime = 200 Then Call InitData1_1()

        'ゲーム時間の更新
        m_GameTime += 1


        '「ゲーム開始です」　表示
        If m_Back_No = 1 And m_GameTime = 201 Then
            ' Reached only on the tick right after InitData1_1 when the stage is 1: the tick
            ' starts at 200, InitData1_1 runs, the clock becomes 201, and then the score and the
            ' four counters are zeroed. Later stages also restart at 200/201 but keep their score,
            ' because they fail the m_Back_No = 1 test.
            m_Score = 0
            m_Gekituisuu = 0
            m_Itemusuu = 0
            m_CoinItemusuu = 0
            m_Totalsuu = 0
        End If

        '全オブジェクトの移動

        Call MoveBack0_0_0()                 '   背景０移動
        ' The background Move routines take no bitmap and run before any Draw routine, so the
        ' Draw_Back calls below use whatever these calls changed on this same tick.
        ' PtnMoveBack_Ob_0_0_5 is the single move call for the three Draw_Back_Ob_0_0_5 draws.
        Call MoveBack3_0_0_Oku_Scr01_1() '   背景３移動　小文字用スクロール　見える方
        Call MoveBack5_0_0_Oku_Scr01_1() '   背景５移動　大文字用スクロール　隠れる方
        Call MoveBack4_0_0()                 '   背景４ -星-　移動
        Call MoveBack5_0_0()                 '   背景５移動　-空-移動
        Call PtnMoveBack_Ob_0_0_5()     '   背景など　背景処理×3組　移動

        ' Every Jiki update runs here, before drawing, so the frame shows the Jiki side as of this
        ' tick. The Teki slots are moved only after DrawDisplay_UpDate, so Teki sprites always
        ' show the state left by the previous tick.
        Call MoveJiki1_1()                       '   自機移動
        ' SetJiki1_1Shot1_1 runs before MoveJiki1_1Shot1_1, so anything it starts this tick is
        ' moved once by the next call before Draw_Jiki1_1_Shot1_1 first paints it.
        Call SetJiki1_1Shot1_1()             '   自機発射　実体　Shot1_1
        Call MoveJiki1_1Shot1_1()            '   自機発射の移動　Shot1_1
        Call MoveJiki1_1_Stb1_1_Shot1_1()    '  自機スタビ砲発射　Shot1_1
        ' PutJiki1_1_Lock1_1 runs between the shot moves and the two laser moves, so
        ' MoveJiki1_1_Ray1_1 and MoveJiki1_1_Stb1_1_RayShot1_1 see whatever it set on this same
        ' tick.
        Call PutJiki1_1_Lock1_1()            '  自機ロック用カーソル　Lock1_1
        Call MoveJiki1_1_Ray1_1()            '   自機レーザー発射　Ray1_1
        Call MoveJiki1_1_Stb1_1_RayShot1_1() '   スタビ砲レーザー　Ray1_1

        ' The Jiki explosion is updated after all other Jiki moves and before drawing, so
        ' DrawJiki1_1_Bakuhatuen1_1_0 below paints its state from this tick.
        Call MoveJiki1_1_Bakuhatuen1_1_0()   '   自機爆発　Bakuhatuen1_1_0
        '表示部
        Call Draw_Back0_0_0(SG)                      '   背景１移動すよ
        ' Every Draw routine from here on paints onto the same SG bitmap in call order, so a later
        ' call covers an earlier one where they overlap. Draw_Back0_0_0 through Draw_Back4_0_0
        ' come first and form the bottom layers.
        Call Draw_Back1_0_0(SG)                      '   星１
        Call Draw_Back2_0_0(SG)                      '   星２
        Call Draw_Back3_0_0(SG)                          '   背景３計算表示すよ
        Call Draw_Back4_0_0(SG)                          '   背景４星
        ' The three Draw_Back_Ob_0_0_5 variants all draw after the star and scroll layers and
        ' before DrawBackObject1_1_1, so the object drawn by the last one sits above them.
        Call Draw_Back_Ob_0_0_5_St1(SG)          '   背景など　背景処理×3組
        Call Draw_Back_Ob_0_0_5_St2(SG)          '   背景など　背景処理×3組
        Call Draw_Back_Ob_0_0_5_St3(SG)          '   背景など　背景処理×3組
        Call DrawBackObject1_1_1(SG)                  '  背景オブジェクト　book1_1急降下小物-1_1

        ' Drawn before any Teki body, so what Draw_Teki1_1_56_BackFire1_1_0 paints lies under
        ' every Teki sprite drawn below.
        Call Draw_Teki1_1_56_BackFire1_1_0(SG)   '   敵バックファイア

        ' DisplayTeki_0_125 and the Toujyou display come ahead of the explosion draws, so
        ' explosions drawn by the next four calls cover them.
        Call DisplayTeki_0_125(SG)                '   テスト用第1敵
        Call DisplayTeki1_1_56_Toujyou_0_4(SG)   '   DisplayTeki1_1_56_Toujyou_0_4　登場中だよLv-1 
        ' The four Teki explosion draws come before DrawItem1_1 and before every Teki family draw,
        ' so items and Teki bodies are painted over any explosion they overlap.
        Call Draw_Teki1_1_Bakuhatuen1_1_0(SG)          '   敵爆発-弾消滅-Draw_Teki1_1_Bakuhatuen1_1_0　敵に当った時の爆発
        Call Draw_Teki1_1_56_Bakuhatuen1_1_1(SG)   '   敵爆発-弾消滅-Draw_Teki1_1_56_Bakuhatuen1_1_1　敵に当った時の爆発
        Call Draw_Teki1_1_56_Bakuhatuen1_1_2(SG)   '   敵爆発-弾消滅-Draw_Teki1_1_56_Bakuhatuen1_1_2　敵に当った時の爆発
        Call Draw_Teki1_1_56_Bakuhatuen1_1_0(SG) '   敵爆発-残り部分-　Draw_Teki1_1_56_Bakuhatuen1_1_0 　"20－20"--

        ' Items are drawn under all Teki family sprites and under every Jiki layer, because all of
        ' those calls come later on the same bitmap.
        Call DrawItem1_1(SG)                                '   アイテム取得用　DrawItem1_1

        ' The Teki families are drawn in this fixed order, one call per family or variant. Adding
        ' a family takes a Draw call here plus its Set and Move calls after the frame is
        ' presented, since nothing else in this method draws a family.
        Call DrawTeki1_1_V2_C_Tw_Val0_0_0(SG)                 '   ★32　でんでん虫飛来　DrawTeki1_1_V2_C_Tw_Val0_0_0
        Call DrawTeki1_1_V2_C_Tw_Val1_0_0(SG)                 '   ★32　でんでん虫飛来　DrawTeki1_1_V2_C_Tw_Val1_0_0
        Call DrawTeki1_1_V2_Tw_Val0_0_0(SG)                   '   登場 <-> ■25　でんでん虫飛来　DrawTeki1_1_V2_Tw_Val0_0_0
        Call DrawTeki1_1_V2_Tw_Val1_0_0(SG)                   '   登場 <-> ■25　でんでん虫飛来　DrawTeki1_1_V2_Tw_Val1_0_0
        Call DrawTeki1_1_V4_Tw_Val0_0_0(SG)                   '   登場 <-> ■27　夜這い虫　DrawTeki1_1_V4_Tw_Val0_0_0
        Call DrawTeki1_1_V4_Tw_Val1_0_0(SG)                   '   登場 <-> ■28　夜這い虫　DrawTeki1_1_V4_Tw_Val1_0_0
        Call DrawTeki1_1_V4_Tw_Val2_0_0(SG)                   '   登場 <-> ■26　夜這い虫　DrawTeki1_1_V4_Tw_Val2_0_0
        Call DrawTeki1_1_V6_Tw_Val0_0_0(SG)                   '   登場 <-> ■15　でんでん虫飛来　DrawTeki1_1_V6_Tw_Val0_0_0
        Call DrawTeki1_1_V6_Tw_Val0_0_1(SG)                   '   登場 <-> ■15　でんでん虫飛来　DrawTeki1_1_V6_Tw_Val0_0_1
        Call DrawTeki1_1_V6_Tw_Val0_0_2(SG)                   '   登場 <-> ■16　でんでん虫飛来　DrawTeki1_1_V6_Tw_Val0_0_2
        Call DrawTeki1_1_V8_Tw_Val0_0_0(SG)                   '   登場 <-> ■21　襲撃虫飛来　DrawTeki1_1_V8_Tw_Val0_0_0
        Call DrawTeki1_1_V10_Tw_Val0_0_0(SG)                  '   登場 <-> ■31　横切り虫　DrawTeki1_1_V10_Tw_Val0_0_0
        Call DrawTeki1_1_V12_Tw_Val0_0_0(SG)                  '   登場 <-> ■45　リッパー　DrawTeki1_1_V12_Tw_Val0_0_0
        ' The three V3 draws (Val0_0_0, _1, _2) each pair with their own Move routine later in
        ' this method, so all three are painted every tick, including stages where only some of
        ' them are ever started.
        Call DrawTeki1_1_V3_Val0_0_0(SG)                      '   Toujyo<-> ■30　蟻　DrawTeki1_1_V3_Val0_0_0
        Call DrawTeki1_1_V3_Val0_0_1(SG)                      '   Toujyo<-> ■31　蟻　DrawTeki1_1_V3_Val0_0_1
        Call DrawTeki1_1_V3_Val0_0_2(SG)                      '   Toujyo<-> ■32　蟻　DrawTeki1_1_V3_Val0_0_2
        Call DrawTeki1_1_V2_Yw_Val0_0_0(SG)                   '   Toujyo<-> ■40　魚　DrawTeki1_1_V2_Yw_Val0_0_0
        Call DrawTeki1_1_V5_Val0_0_0(SG)                      '   Toujyo<-> ■31　急降下　DrawTeki1_1_V5_Val0_0_0
        Call DrawTeki1_1_V5_Val0_0_1(SG)                      '   Toujyo<-> ■35　急降下　DrawTeki1_1_V5_Val0_0_1
        Call DrawTeki1_1_V5_Val0_0_2(SG)                      '   Toujyo<-> ■36　急降下　DrawTeki1_1_V5_Val0_0_2
        Call DrawTeki1_1_V6_Yw_Val0_0_0(SG)                   '   Toujyo<-> ■15　でんでん動虫２匹　DrawTeki1_1_V6_Yw_Val0_0_0
        Call DrawTeki1_1_V4_Val0_0_0(SG)                      '   Toujyo<-> ■10　生体ロケット　DrawTeki1_1_V4_Val0_0_0
        Call DrawTeki1_1_V8_1_Val0_0_0(SG)                    '   Toujyo<-> ■10(20)　戦列の戦列引き抜きＶ８  DrawTeki1_1_V8_1_Val0_0_0
        Call DrawTeki1_1_V8_Val0_0_0(SG)                      '   Toujyo<-> ■10　戦列の戦列引き抜きＶ８　DrawTeki1_1_V8_Val0_0_0
        Call DrawTeki1_1_V6_Val0_0_0(SG)                      '   Toujyo<-> ■10　甲殻虫　DrawTeki1_1_V6_Val0_0_0

        ' DrawTeki1_1_V_Val1_1_0 draws the objects that the loop over every slot starts through
        ' SetTeki1_1_V_Val1_1_0; that loop is the only spawner that has no stage test, so this
        ' family can appear in any stage.
        Call DrawTeki1_1_V_Val1_1_0(SG)                       '   Toujyo<-> 直進Lv1　DrawTeki1_1_V_Val1_1_0

        Call DrawTeki1_1_V2_Bw_Val0_0_0(SG)                  '   攻撃<-> ■51　生体宇宙船　逃げ　ー　攻撃　ーまで　DrawTeki1_1_V2_Bw_Val0_0_0

        ' The V18 draws are followed by the paired V18_108 Val0_0_0 and Val0_0_1 draws, matching
        ' the two Set calls that always fire together for one slot in stages 4 and 5.
        Call DrawTeki1_1_V18_En_Val0_0_0(SG)                  '   攻撃 <-> ■ X　敵爆撃機　移動<->爆撃もー  Val1_1_0がある

        Call DrawTeki1_1_V18_108_En_Val0_0_0(SG)         '   攻撃<-> ■108　移動<->爆撃もー　爆撃をする絨毯  Val1_1_0がある
        Call DrawTeki1_1_V18_108_En_Val0_0_1(SG)         '   攻撃<-> ■108　移動<->爆撃もー　爆撃をする絨毯  Val1_1_0がある

        Call DrawTeki1_1_56_St4_V20_En6_Val0_0_0(SG) '   攻撃<-> ■60　移動<->爆撃もー　爆撃をする機雷  1_1_Val1_1_0がある
        Call DrawTeki1_1_56_St4_V20_En6_Val0_0_1(SG) '   攻撃<-> ■60　移動<->爆撃もー　爆撃をする機雷  1_1_Val1_1_0がある


        ' V36 and V40 draws match the only families gated by m_Game_Level 5 or more further down;
        ' at lower levels they paint only objects started earlier.
        Call DrawTeki1_1_V36_Val0_0_0(SG)                     '   Toujyo <-> ■6スタビ　Dr   Val0_0_0
        Call DrawTeki1_1_V36_Val0_0_1(SG)                     '   Toujyo <-> ■10 スタビ　Dr   Val0_0_1


        ' Two V40 draws, Val0_0_0 and Val0_0_1, match two Move calls, although only
        ' SetTeki1_1_V40_Val0_0_0 is called from this method.
        Call DrawTeki1_1_V40_Val0_0_0(SG)                     '   Toujyo <-> ■66　小惑星　ドーン　回転Val0_0_0　体当たり効果無し
        Call DrawTeki1_1_V40_Val0_0_1(SG)                     '   Toujyo <-> ■66　小惑星　ドーン　回転Val0_0_1　体当たり効果あり

        ' V6_Bw Val0_0_0 and Val1_0_0 are drawn back to back; Val0_0_0 is started in stages 2 and
        ' 4 and Val1_0_0 in stages 4 and 5 further down.
        Call DrawTeki1_1_V6_Bw_Val0_0_0(SG)                  '  寄生虫　VA  -> Vb  Val0_0_0
        Call DrawTeki1_1_V6_Bw_Val1_0_0(SG)                  '  寄生虫　VA  -> Vb  Val1_0_0


        ' The Toujyou_56 families are started only from the position of a Toujyou object
        ' (ch_Teki1_1_Toujyou_Py), not from a numbered Teki slot, so they can appear only after
        ' PutTeki1_1_Toujyou_p has placed that object at clock 3100.
        Call DrawTeki1_1_Toujyou_56_St1_V5_Val0_0_0(SG)  '   Toujyo 止まる <->  ■8移動芋虫　Val0_0_0
        Call DrawTeki1_1_Toujyou_56_St1_V5_Val0_0_1(SG)  '   Toujyo 止まる <->  ■8　Dr   Val0_0_1　-　枝を動く
        Call DrawTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0(SG) '   Toujyo 止まる <->   ■60  機雷投射Val0_0_0　6匹の
        Call DrawTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1(SG) '   Toujyo 止まる <->   ■60  機雷投射Val0_0_1　　落ちる
        Call DrawTeki1_1_Toujyou_56_St1_V36_Val0_0_0(SG)     '   Toujyo 止まる <-> ■6スタビ　Dr   Val0_0_0　枝
        Call DrawTeki1_1_Toujyou_56_St1_V36_Val0_0_1(SG)     '   Toujyo 止まる <-> ■10 スタビ　Dr   Val0_0_1　枝
        Call DrawTeki1_1_Toujyou_56_St2_V7_Val0_0_0(SG)      '   Toujyo 止まる <->   ■10 プランタ　Dr   Val0_0_0
        Call DrawTeki1_1_Toujyou_56_St2_V7_Val0_0_1(SG)      '   Toujyo 止まる <->   ■10 プランタ　Dr   Val0_0_1
        Call DrawTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0(SG) '   Toujyo 止まる <->   ■20  機雷投射Val0_0_0　6匹の
        Call DrawTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1(SG) '   Toujyo 止まる <->   ■20  機雷投射Val0_0_1　　落ちる
        Call DrawTeki1_1_Toujyou_56_St2_V40_Val0_0_0(SG)     '   Toujyo 止まる <->   ■20  小惑星　ドーン　回転Val0_0_0　0
        Call DrawTeki1_1_Toujyou_56_St2_V40_Val0_0_1(SG)     '   Toujyo 止まる <->   ■20  小惑星　ドーン　回転Val0_0_1　2
        Call DrawTeki1_1_Toujyou_56_St3_V9_Val0_0_0(SG)      '   Toujyo 止まる <-> ■30  ランチャー　Val0_0_0　止まる　移動移動
        Call DrawTeki1_1_Toujyou_56_St3_V9_Val0_0_1(SG)      '   Toujyo 止まる <-> ■31  ランチャー　Val0_0_1　止まる　移動移動
        Call DrawTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0(SG) '   Toujyo 止まる <->   ■40  小惑星　ドーン　回転Val0_0_0　0
        Call DrawTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1(SG) '   Toujyo 止まる <->   ■40  小惑星　ドーン　回転Val0_0_1　2
        Call DrawTeki1_1_Toujyou_56_St3_V60_Val0_0_0(SG)     '   Toujyo 止まる <-> ■降下物　　　-　移動　投下します
        Call DrawTeki1_1_Toujyou_56_St3_V60_Val0_0_1(SG)     '   Toujyo 止まる <-> ■降下物　　　-　移動　投下します

        ' The 56 families are all started from slot 56's Py, inside clock windows that open at
        ' 2030, 3100 or 3530 and close at 5800, later than the 3200 limit used by the slot-range
        ' spawners.
        Call DrawTeki1_1_56_St1_V2_Tw_Enk_Val0_0_0(SG)       '   ■登場<-> ■25　ぴょんぴょん座礁　Val0_0_0
        Call DrawTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1(SG)       '   ■登場<-> ■25　ぴょんぴょん座礁　Val0_0_1
        Call DrawTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0(SG)       '   Toujyo<-> ■60　ピチカート!-Val0_0_0　連続空中キック
        Call DrawTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1(SG)       '   Toujyo<-> ■60　ピチカート!-Val0_0_1　連続空中キック
        Call DrawTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0(SG)     '   登場<-> ■27　夜這い虫　→　ピチカート!-Val0_0_0
        Call DrawTeki1_1_56_St1_V2_Yw_Enk_Val0_0_0(SG)       '   Toujyo<-> ■40　ピチカート!-Val0_0_0
        Call DrawTeki1_1_56_St2_V2_Tw_Enk_Val0_0_0(SG)      '   登場<-> ■35　恩讐　Val0_0_0
        Call DrawTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0(SG)       '   登場<-> ■15　でんでん虫飛来-　恩讐　Val0_0_0
        Call DrawTeki1_1_56_St2_V4_Tw_Enk_Val0_0_0(SG)      '   登場<-> ■27　夜這い虫　→　恩讐　Val0_0_0
        ' The V36 Brain draws come in pairs (Val0_0_0, Val0_0_1) because each stage block below
        ' calls one Set routine but moves both halves every tick.
        Call DrawTeki1_1_56_V36_Val0_0_0(SG)                 '   止まる<-> ■36　ブレイン Val0_0_0 Grだけ　回る
        Call DrawTeki1_1_56_V36_Val0_0_1(SG)                 '   止まる<-> ■36　ブレイン Val0_0_1  Gr1　追加のGr1　止まる
        Call DrawTeki1_1_56_St2_V2_Yw_Enk_Val0_0_0(SG)        '   ■攻撃<-> ■51　生体宇宙船　逃げ　ー　攻撃　ーまで　DrawTeki1_1_V2_Yw_Val0_0_0
        Call DrawTeki1_1_56_St2_V2_Bw_Enk_Val0_0_0(SG)       '   攻撃<-> ■51　生体宇宙船　逃げ　恩讐　DrawTeki1_1_V7_Bw_Val0_0_0
        Call DrawTeki1_1_56_St2_V2_Bw_Enk_Val0_0_1(SG)       '   攻撃<-> ■51　生体宇宙船　逃げ　恩讐　DrawTeki1_1_V7_Bw_Val0_0_1
        Call DrawTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0(SG)      '   登場<-> ■15　でんでん虫飛来-　恩讐　Val0_0_0
        Call DrawTeki1_1_56_St3_V2_Tw_Enk_Val0_0_0(SG)      '   登場<-> ■35　恩讐　Val0_0_0
        Call DrawTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0(SG)       '   登場<-> ■16　でんでん虫飛来-　恩讐　Val1_0_0
        Call DrawTeki1_1_56_St3_V36_Val0_0_0(SG)         '   止まる<-> ■36　ブレイン Val0_0_0 Gr1 回る
        Call DrawTeki1_1_56_St3_V36_Val0_0_1(SG)         '   止まる<-> ■36　ブレイン Val0_0_0 Gr1　追加GR1　止まる
        Call DrawTeki1_1_56_St3_V2_Bw_Enk_Val1_0_0(SG)      '   攻撃<-> ■51　生体宇宙船　逃げ　恩讐　Val1_0_0
        Call DrawTeki1_1_56_St3_V2_Bw_Enk_Val2_0_0(SG)       '   攻撃<-> ■51　生体宇宙船　逃げ　恩讐　Val2_0_0
        Call DrawTeki1_1_56_St3_V2_Bw_Enk_Val3_0_0(SG)       '   攻撃<-> ■51　生体宇宙船　逃げ　恩讐　Val3_0_0
        Call DrawTeki1_1_56_St4_V2_Yw_Enk_Val0_0_0(SG)       '   Toujyo<-> ■40　恩讐　Val0_0_0
        Call DrawTeki1_1_56_St4_V2_Tw_Enk_Val0_0_0(SG)      '   登場<-> ■35　恩讐　Val0_0_0
        Call DrawTeki1_1_56_St4_V2_Tw_Enk_Val1_0_0(SG)       '   登場<-> ■35　恩讐　Val1_0_0
        Call DrawTeki1_1_56_St4_V2_Tw_Enk_Val2_0_0(SG)      '   登場<-> ■35　恩讐　Val2_0_0
        Call DrawTeki1_1_56_St4_V2_Tw_Enk_Val3_0_0(SG)      '   登場<-> ■35　恩讐　Val2_0_0
        Call DrawTeki1_1_56_St4_V3_Val0_0_0(SG)              '   止まる<-> ■64　放射状　回転　Val0_0_0
        Call DrawTeki1_1_56_St4_V3_Val0_0_1(SG)              '   止まる<-> ■64　放射状　回転　Val0_0_1
        Call DrawTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0(SG)      '   登場<-> ■27　夜這い虫　→　恩讐　Val0_0_0
        Call DrawTeki1_1_56_St4_V36_Val0_0_0(SG)            '   止まる<-> ■36　ブレイン Val0_0_0 Gr1 回る
        Call DrawTeki1_1_56_St4_V36_Val0_0_1(SG)            '   止まる<-> ■36　ブレイン Val0_0_0 Gr1　追加GR1　止まる
        Call DrawTeki1_1_56_St4_V4_Yw_Enk_Val0_0_0(SG)       '   登場<-> ■37　走り虫-　ピチカート　奔走！　Val0_0_0 


        ' All Jiki sprites, the lock cursor and the lock panel are drawn after every Teki family,
        ' so they cover Teki where they overlap.
        Call Draw_JikiSelect0_0_1(SG)           'タイトル　Draw_Select
        Call Draw_Jiki1_1_Stb1_1_Shot1_1(SG)  '  自機スタビ砲発射　Shot1_1
        Call Draw_Jiki1_1(SG)                    '   自機表示>Draw_Jiki
        Call Draw_Jiki1_1_Shot1_1(SG)        '   自機発射　実態　Shot1_1　Draw_Jiki1_1_Shot1_1
        Call Draw_Jiki1_1_BladeCircele1_1_1(SG) '   　Draw_Jiki1_1_BladeCircele1_1_1　自機の隊列
        Call DrawJiki1_1_LockLaser(SG)       '   自機レーザー　Ray1_1
        Call DrawJiki1_1_Bakuhatuen1_1_0(SG)      '   自機爆発　Bakuhatuen1_1_0
        Call DrawJiki1_1_Lock1_1(SG)         '   自機ロック　Lock1_1
        Call DrawJikiLockPanel1_1_1(SG)          '   照準・機番表示　DrawJikilockPanel1_1_1
        Call DrawEndCg1_1_1(SG)                     '   エンドロール　DrawEndCg1_1_1
        ' DrawBack5_0_0 is a background-named draw placed after the Jiki sprites, so whatever it
        ' paints lies over them, unlike Draw_Back0_0_0 through Draw_Back4_0_0 at the bottom of the
        ' stack.
        Call DrawBack5_0_0(SG)                        '   背景５表示>Draw_Back5
        Call DrawText_CdCg01(SG)                     'DrawText_CdCg01() 'A5_Kai1.aviの表示


        ' Staff roll, record table, ranking and layer image are drawn after DrawBack5_0_0, so they
        ' sit above both the play field and that layer.
        Call DrawStaffRoll1_1_1(SG)                  'スタッフロール　Layer1_1　DrawStuffRoll、全部描く
        Call DrawKirokuhyou1_1_1(SG)                  '記録表　DrawKirokuhyou1_1_1
        Call DrawScoreRanking1_1_1(SG)               'スコアランキング DrawScoreRanking1_1_1
        Call DrawLayerImage1_1_1(SG)                 '　DrawLayerImage1_1_1

        ' The stage banners (all clear, warnings, stage number, start, game over) come after the
        ' roll screens and before the gauge, count and score, so those three stay on top of any
        ' banner.
        Call DrawAllClear1_1_1(SG)                    '   オールクリア！　DrawAllClear1_1_1()
        Call DrawFinalWarning1_1_1(SG)               '   ファイナル警報　DrawFinalWarning1_1_1
        Call DrawFinalStage1_1_1(SG)                 '   ファイナルステージ　DrawFinalStage1_1_1
        Call DrawNextStage1_1_1(SG)                    '   ネクストステージ　DrawNextStage1_1_1
        Call DrawGameClear1_1_1(SG)                    '   ゲームクリア　DrawGameClear1_1_1
        Call DrawWarning1_1_1(SG)                      '   警告 DrawWarning1_1_1
        Call DrawStageNo1_1_1(SG)                      '   DrawStageNo1_1_1()  
        Call DrawGameStart1_1_1(SG)                    '   スタート　DrawGameStart1_1_1
        Call DisplayGameOver1_1_1(SG)                  '   Draw_Text_GameOver()
        ' Shot gauge, Jiki count and score follow every banner, so they are covered only by the
        ' select and title layers drawn after them.
        Call DrawJikiShotGage1_1_1(SG)               '   自機の発射レベルを表示してる　DrawJikiShotGage1_1_1
        Call DrawJikiSuu1_1_1(SG)                    '   自機の数表示　　DrawJikiSuu1_1_1
        Call DrawScore1_1_1(SG)                       '   得点表示　DrawScore1_1_1 - int : SG

        ' The select, play-text and start-text layers come after the score, so a select or title
        ' screen covers the score display.
        Call Draw_JikiSelect0_0_2(SG)                     '   セレクト部　3.5*'Draw_JikiSelect0_0_2
        Call Draw_JikiSelect0_0_0(SG)                    '   Draw_JikiSelect0_0_0 ★演出処理
        Call Draw_PlayText1_1_1(SG)                      '   ★新らしいテキスト画像　Draw_PlayText1_1で表示する　DrawPlayText1_1_1()
        Call Draw_StartText1_1_1(SG)                     '   ★新らしいテキスト画像　Draw_StartText1_1で表示する　DrawStartText1_1_1();
        ' DrawTitleCg1_1_1 is the final paint before presenting, so the title graphic covers
        ' everything drawn earlier in this frame.
        Call DrawTitleCg1_1_1(SG)                        '   タイトルCG DrawTitleCg1_1_1

        '仮想画面を、メインスクリーンに表示
        Call DrawDisplay_UpDate(SG)                      '   画面へ出力する部分-DrawDisplay_UpDate
        ' The previous tick's bitmap is released only after the new one has been presented, so
        ' DrawDisplay_UpDate never receives a disposed image and SG stays valid after this method
        ' returns. On the first tick m_SG_Prev is Nothing and nothing is disposed.
        If m_SG_Prev IsNot Nothing Then m_SG_Prev.Dispose()
        ' SG now belongs to m_SG_Prev and must not be disposed elsewhere in this tick; the next
        ' tick disposes it at the line above.
        m_SG_Prev = SG

        'バックコード
        If m_Back_No >= 1 And m_Back_No <= 3 Then Call Put_Ptn_Teki_No_01()        '   1面　パターン　敵の初期配置パターン
        If m_Back_No = 4 Then Call Put_Ptn_Teki_No_04()        '   1面　パターン　敵の初期配置パターン
        If m_Back_No = 5 Then Call Put_Ptn_Teki_No_05()        '   1面　パターン　敵の初期配置パターン

        'ステージの進行　ハイスコア更新
        If m_Version_No = 0 Then
            ' Version 0 handles only stage 0 and stages 1 or higher; the blocks below either move
            ' stage 0 to 1 or send any stage back to 0, so within this method version 0 alternates
            ' between stages 0 and 1.
            If m_Back_No = 0 Then
                If m_Score > m_HiScore Then m_HiScore = m_Score
                ' Trace: after a reset the clock is -1200; it ends the tick at 200 after 1400
                ' ticks, m_Back_No becomes 1 and the clock is set to 200 (already its value), so
                ' the next tick runs InitData1_1 and clears the score at 201.
                If Not (m_GameTime < 200) Then
                    m_Back_No += 1
                    m_GameTime = 200
                End If
            End If
            ' Runs right after the stage 0 block on the same tick, so on the tick 0 becomes 1 this
            ' block also runs, but with the clock at 200 it only refreshes m_HiScore.
            If Not (m_Back_No < 1) Then
                If m_Score > m_HiScore Then m_HiScore = m_Score
                ' Stage 1 lasts from clock 200 until the end of the tick that reaches 6000, 5800
                ' ticks. The clock is then set to -1200, giving 1400 ticks in stage 0 before stage
                ' 1 starts again.
                If Not (m_GameTime < 6000) Then
                    m_Back_No = 0
                    m_GameTime = -1200
                End If
            End If
        End If

        ' Version 1 walks stages 0 to 8 in order. Each If is separate but the stage reached on a
        ' tick starts with the clock at 200 or 0, below every threshold, so only one stage advance
        ' happens per tick.
        If m_Version_No = 1 Then
            If m_Back_No = 0 Then
                If m_Score > m_HiScore Then m_HiScore = m_Score
                ' Same stage 0 rule as version 0: the tick that ends with the clock at 200 moves
                ' to stage 1, and the next tick calls InitData1_1 and zeroes the score.
                If Not (m_GameTime < 200) Then
                    m_Back_No += 1
                    m_GameTime = 200
                End If
            End If
            ' Stages 1 to 4 each run from clock 200 to 6000, 5800 ticks, then advance by one and
            ' restart the clock at 200. Trace: stage 2 at 6000 becomes stage 3 with clock 200; the
            ' stage 5 block below is not reached this tick.
            If m_Back_No >= 1 And m_Back_No <= 4 Then
                If m_Score > m_HiScore Then m_HiScore = m_Score
                If Not (m_GameTime < 6000) Then
                    m_Back_No += 1
                    m_GameTime = 200
                End If
            End If
            ' Stage 5 uses the same 6000 limit as stages 1 to 4 but in its own block; moving to
            ' stage 6 restarts the clock at 200.
            If m_Back_No = 5 Then
                If m_Score > m_HiScore Then m_HiScore = m_Score
                If Not (m_GameTime < 6000) Then
                    m_Back_No += 1
                    m_GameTime = 200
                End If
            End If
            ' Stage 6 ends at 5600, 5400 ticks after its start at 200.
            If m_Back_No = 6 Then
                If m_Score > m_HiScore Then m_HiScore = m_Score
                If Not (m_GameTime < 5600) Then
                    m_Back_No += 1
                    m_GameTime = 200
                End If
            End If
            ' Stage 7 ends at 3800, 3600 ticks from 200.
            If m_Back_No = 7 Then
                If m_Score > m_HiScore Then m_HiScore = m_Score
                If Not (m_GameTime < 3800) Then
                    ' Unlike the other advances, stage 8 starts with the clock at 0, so it runs
                    ' 200 ticks before the clock ends a tick at 200 and InitData1_1 runs on the
                    ' tick after.
                    m_GameTime = 0
                    m_Back_No += 1
                End If
            End If
            ' Stage 8 counts from 0 to 6600, 6600 ticks, then returns to stage 0 with the clock at
            ' -1200, the same reset version 0 uses. m_HiScore is refreshed every tick in all nine
            ' stages.
            If m_Back_No = 8 Then
                If m_Score > m_HiScore Then m_HiScore = m_Score
                If Not (m_GameTime < 6600) Then
                    m_GameTime = -1200
                    m_Back_No = 0
                End If
            End If
        End If

        ' Each MoveTeki1_1 call handles one numbered Teki slot and runs every tick in every stage.
        ' The slot-range spawn checks later in this method read ch_Teki1_1_Py after these calls,
        ' so they see positions already moved this tick.
        Call MoveTeki1_1(0)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(1)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(2)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(3)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(4)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(5)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(6)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(7)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        ' Slots are visited in the order written: 0 to 7, then 11, 8, 12, 9, 13, 10, and from 14
        ' upward in order. Anything one call reads from another slot therefore depends on this
        ' order, not on numeric order.
        Call MoveTeki1_1(11)      '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(8)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(12)      '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(9)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(13)      '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(10)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(14)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(15)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(16)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(17)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(18)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(19)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(20)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(21)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(22)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(23)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(24)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(25)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(26)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(27)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(28)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(29)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(30)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(31)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(32)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(33)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(34)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(35)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(36)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(37)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(38)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(39)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(40)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(41)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(42)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(43)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(44)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(45)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(46)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(47)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(48)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        ' Slot 56 is moved every tick here; the 56 families below are all started from
        ' ch_Teki1_1_Py(56), so their triggers depend on this call.
        Call MoveTeki1_1(56)       '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目
        Call MoveTeki1_1(126)      '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目 
        Call MoveTeki1_1(127)      '   ※敵キャラ移動　Teki1_1④　No.とV1_1レベルの2番目

        ' Slots 128 to 130 are moved by the same routine as the Teki slots, in every stage.
        Call MoveTeki1_1(128)      '   Jiki1_1_Bakuhatuen1_1_0.Val0_0_0  　自機爆発　Be01u用 
        Call MoveTeki1_1(129)      '   Jiki1_1_Bakuhatuen1_1_0.Val0_0_1  　自機爆発　Be01u1用 
        Call MoveTeki1_1(130)      '   Jiki1_1_Bakuhatuen1_1_0.Val0_0_2  　自機爆発　Be01u1用 

        ' Slots 136 to 139 and 146 to 158 are moved every tick in every stage, after 128 to 130.
        Call MoveTeki1_1(136)      '   お送りします
        Call MoveTeki1_1(137)      '   お送りします
        Call MoveTeki1_1(138)      '   お送りします
        Call MoveTeki1_1(139)      '   お送りします
        Call MoveTeki1_1(146)      '   お送りします
        Call MoveTeki1_1(147)      '   お送りします
        Call MoveTeki1_1(148)      '   ※敵キャラ移動　自機狙い機雷投射Val0_0_1_b1_1 
        Call MoveTeki1_1(149)      '   ※敵キャラ移動　自機狙い機雷投射Val0_0_1_b1_1 
        Call MoveTeki1_1(150)      '   ※敵キャラ移動　自機狙い機雷投射Val0_0_1_b1_1 
        Call MoveTeki1_1(157)      '   フリーチャンク
        Call MoveTeki1_1(158)      '   ※敵キャラ移動　Teki ver01 ※

        ' Slots 305 to 321 and slot ch_Teki1_1_MAX are moved only in stages 1 to 3; in other
        ' stages those slots are left as they are.
        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 3 Then  'もし1面〜3面なら...

            Call MoveTeki1_1(305)      '  ※敵キャラ移動　低速直進　首ふり　1匹　VA-2
            Call MoveTeki1_1(306)      '  ※敵キャラ移動　低速直進　首ふり　1匹　VA-2
            Call MoveTeki1_1(307)      '  ※敵キャラ移動　低速直進　首ふり　1匹　VA-2
            Call MoveTeki1_1(308)      '  ※敵キャラ移動　低速直進　首ふり　1匹　VA-3
            Call MoveTeki1_1(309)      '  ※敵キャラ移動　低速直進　首ふり　1匹　VA-3
            Call MoveTeki1_1(310)      '  ※敵キャラ移動　低速直進　首ふり　1匹　VA-3
            Call MoveTeki1_1(311)      '  ※敵キャラ移動　　登場-高速直進　Val0_0_0 -VA-1-1列進む
            Call MoveTeki1_1(312)      '  ※敵キャラ移動　　登場-高速直進　Val0_0_0 -VA-1-2列進む
            Call MoveTeki1_1(313)      '  ※敵キャラ移動　　登場-高速直進　Val0_0_0 -VA-1-3列進む
            Call MoveTeki1_1(314)      '  ※敵キャラ移動　　登場-高速直進　Val0_0_0 -VA-1-4列  
            Call MoveTeki1_1(315)      '  ※敵キャラ移動　　登場-高速直進　Val0_0_0 -VA-1-5列
            Call MoveTeki1_1(316)      '  ※敵キャラ移動　　登場-高速直進　Val0_0_piyo -VA-1  piyo
            Call MoveTeki1_1(317)      '    お送りします
            Call MoveTeki1_1(318)      '    お送りします
            Call MoveTeki1_1(319)      '  敵爆発-弾消滅-Draw_Teki1_1_56_Bakuhatuen1_1_0 敵に当った時の爆発　移動　小文字
            Call MoveTeki1_1(320)      '  敵爆発-弾消滅-Draw_Teki1_1_56_Bakuhatuen1_1_0 敵に当った時の爆発　移動　大文字
            Call MoveTeki1_1(321)      '  敵爆発-弾消滅-Draw_Teki1_1_56_Bakuhatuen1_1_0 敵に当った時の爆発　移動　大文字
            ' Passes the constant ch_Teki1_1_MAX as a slot number, so that slot is moved only in
            ' stages 1 to 3, in contrast with the loops below that also reach it in every stage.
            Call MoveTeki1_1(ch_Teki1_1_MAX)

        End If

        ' The BackFire and the three Bakuhatuen moves run after the Teki slots every tick, so
        ' Draw_Teki1_1_56_BackFire1_1_0 and the explosion draws above show their state from the
        ' previous tick.
        Call MoveTeki1_1_56_BackFire1_1_0()       '    お送りします　アクティブ単位55_分離55
        Call MoveTeki1_1_Bakuhatuen1_1_0()        '   ※敵爆発　Be01用　Bakuhatuen1_1_0 at kansya no hito
        Call MoveTeki1_1_56_Bakuhatuen1_1_0()     '  敵爆発-残り部分-Draw_Teki1_1_56_Bakuhatuen1_1_0　"20－20"-each ten
        Call MoveTeki1_1_56_Bakuhatuen1_1_1()     '  敵爆発-弾消滅-Draw_Teki1_1_56_Bakuhatuen1_1_1 敵に当った時の爆発
        Call MoveTeki1_1_56_Bakuhatuen1_1_2()     '  敵爆発-弾消滅-Draw_Teki1_1_56_Bakuhatuen1_1_2 敵に当った時の爆発

        ' Each stage from 1 to 5 places its Toujyou object, at index stage number minus one, on
        ' the single tick m_GameTime equals 3100. The x is (m_Screen_Width - 30) / 2. For a width of 270
        ' that is 120. CInt rounds halves to even, so a width of 271 gives 120.5, which becomes
        ' 120. The y is m_Screen_Height + 600, 600 beyond the bitmap height.
        If m_Back_No = 1 Then
            If m_GameTime = 3100 Then
                PutTeki1_1_Toujyou_p(0, CInt((m_Screen_Width - 30) / 2), m_Screen_Height + 600, 0, 4)
            End If
            ' MoveTeki1_1_Toujyou(0) runs every stage 1 tick, before and after the placement at
            ' clock 3100, so the Toujyou object moves from the tick it is placed on. Stages 2 to 5
            ' repeat this with slots 1 to 4.
            Call MoveTeki1_1_Toujyou(0)  '   テスト用
        End If

        If m_Back_No = 2 Then
            If m_GameTime = 3100 Then
                PutTeki1_1_Toujyou_p(1, CInt((m_Screen_Width - 30) / 2), m_Screen_Height + 600, 0, 4)
            End If
            Call MoveTeki1_1_Toujyou(1)  '   テスト用
        End If

        If m_Back_No = 3 Then
            If m_GameTime = 3100 Then
                PutTeki1_1_Toujyou_p(2, CInt((m_Screen_Width - 30) / 2), m_Screen_Height + 600, 0, 4)
            End If
            Call MoveTeki1_1_Toujyou(2)  '   テスト用
        End If

        If m_Back_No = 4 Then
            If m_GameTime = 3100 Then
                PutTeki1_1_Toujyou_p(3, CInt((m_Screen_Width - 30) / 2), m_Screen_Height + 600, 0, 4)
            End If
            Call MoveTeki1_1_Toujyou(3)  '   テスト用
        End If

        If m_Back_No = 5 Then
            If m_GameTime = 3100 Then
                PutTeki1_1_Toujyou_p(4, CInt((m_Screen_Width - 30) / 2), m_Screen_Height + 600, 0, 4)
            End If
            Call MoveTeki1_1_Toujyou(4)  '   テスト用
        End If

        'Lv2-1
        'テキ登場条件1　Toujyou_Pyの値で処理の流れが変わる　全体の流れの為の部品　★

        If Not (m_Game_Level < 1) Then
            ' This loop has no stage test and needs only m_Game_Level 1 or more, so it runs in
            ' every stage, including 0 and 6 to 8, whenever the clock is in range. It is
            ' re-evaluated every tick, so one slot can meet the test on many ticks in a row; what
            ' repeated calls do is left to SetTeki1_1_V_Val1_1_0.
            For iそうし As Integer = 0 To ch_Teki1_1_MAX
                ' Visual Basic And does not short-circuit, so ch_Teki1_1_Py is indexed even when
                ' the clock is outside 200 to 3200, and the array must have an element at
                ' ch_Teki1_1_MAX. Example with m_Screen_Height 480: the Py range is 100 to 380, so
                ' Py 250 at clock 1500 triggers the call, while Py 90 or clock 3201 does not.
                If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(iそうし) >= +100 And ch_Teki1_1_Py(iそうし) <= m_Screen_Height - 100) Then

                    Call SetTeki1_1_V_Val1_1_0(iそうし)

                End If
            Next iそうし
        End If
        ' Called every tick, outside the level test, so objects already started keep moving after
        ' the window closes at 3200 or when m_Game_Level is below 1.
        Call MoveTeki1_1_V_Val1_1_0()


        If m_Back_No = 1 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 1 uses slots 28 to 30 as triggers at level 3 or more. The floor of -20
                ' means a Py from -20 to -1, above the bitmap's top row, already qualifies.
                For i2 As Integer = 28 To 30


                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then

                        Call SetTeki1_1_V5_Val0_0_0(i2)

                    End If
                Next i2

            End If
            ' MoveTeki1_1_V5_Val0_0_0 is called once in each of stages 1, 3 and 4, always outside
            ' the level test, so existing objects move even when no Set call can happen.
            Call MoveTeki1_1_V5_Val0_0_0()

        End If


        If m_Back_No = 3 Then

            If Not (m_Game_Level < 3) Then

                ' In stage 3 the trigger slots are 0 to 6, the lowest range any V5 check uses,
                ' with the same -20 floor as stage 1.
                For i2 As Integer = 0 To 6


                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then

                        Call SetTeki1_1_V5_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V5_Val0_0_0()

        End If


        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 4 uses slots 22 to 25 with a floor of 60; with a height of 480 a slot
                ' qualifies at Py 60 to 380.
                For i2 As Integer = 22 To 25


                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= +60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then

                        Call SetTeki1_1_V5_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V5_Val0_0_0()
        End If

        ' A second stage 4 block follows straight after the first, so stage 4 runs both the
        ' V5_Val0_0_0 trigger on slots 22 to 25 and the V5 Val0_0_1 and _2 pair on slots 41 to 48.
        If m_Back_No = 4 Then

            If Not (m_Game_Level < 3) Then
                For i2 As Integer = 41 To 45


                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= +90 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then

                        ' Both Set calls receive the same slot on the same tick, and each has its
                        ' own Move call, so changing this slot range or floor changes both
                        ' variants together.
                        Call SetTeki1_1_V5_Val0_0_1(i2)
                        Call SetTeki1_1_V5_Val0_0_2(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then
                ' Slots 46 to 48 repeat the 41 to 45 test with the same floor of 90; with a height
                ' of 600 both accept Py 90 to 500.
                For i2 As Integer = 46 To 48


                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= +90 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then

                        Call SetTeki1_1_V5_Val0_0_1(i2)
                        Call SetTeki1_1_V5_Val0_0_2(i2)

                    End If
                Next i2
            End If
            ' Both variants are moved every stage 4 tick, outside the level tests, in the same
            ' order as the Set calls.
            Call MoveTeki1_1_V5_Val0_0_1()
            Call MoveTeki1_1_V5_Val0_0_2()
        End If


        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then
                ' Stage 5 runs four groups with the same floor of 90 (19 to 21, 22 to 25, 41 to
                ' 45, 46 to 48), so slots 19 to 25 and 41 to 48 can all start the V5 pair.
                For i2 As Integer = 19 To 21


                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= +90 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then

                        Call SetTeki1_1_V5_Val0_0_1(i2)
                        Call SetTeki1_1_V5_Val0_0_2(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then
                For i2 As Integer = 22 To 25


                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= +90 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then

                        Call SetTeki1_1_V5_Val0_0_1(i2)
                        Call SetTeki1_1_V5_Val0_0_2(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then
                For i2 As Integer = 41 To 45


                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= +90 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then

                        Call SetTeki1_1_V5_Val0_0_1(i2)
                        Call SetTeki1_1_V5_Val0_0_2(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then
                For i2 As Integer = 46 To 48


                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= +90 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then

                        Call SetTeki1_1_V5_Val0_0_1(i2)
                        Call SetTeki1_1_V5_Val0_0_2(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V5_Val0_0_1()
            Call MoveTeki1_1_V5_Val0_0_2()
        End If


        If m_Back_No = 1 Then
            If Not (m_Game_Level < 3) Then
                ' The V3 family in stage 1 uses slots 15 to 18 with a floor of 60.
                For i2 As Integer = 15 To 18


                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= +60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then

                        Call SetTeki1_1_V3_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V3_Val0_0_0()

        End If

        If m_Back_No = 2 Then

            If Not (m_Game_Level < 3) Then

                ' Stage 2 gives the same Set routine two slot groups with different floors: 0 to 2
                ' need Py 120 or more, 28 to 30 need -20 or more. The single Move call after the
                ' second loop serves both.
                For i2 As Integer = 0 To 2
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= +120 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V3_Val0_0_0(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then
                For i2 As Integer = 28 To 30

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V3_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V3_Val0_0_0()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then
                ' The loop 40 To 40 runs once and tests only slot 40, with the highest V3 floor,
                ' 160.
                For i2 As Integer = 40 To 40
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 160 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V3_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V3_Val0_0_0()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then
                ' In stage 4 slots 41 to 45 need Py 90 or more and slots 46 to 48 need 80 or more;
                ' each qualifying slot starts both V3 Val0_0_1 and Val0_0_2.
                For i2 As Integer = 41 To 45
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 90 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V3_Val0_0_1(i2)
                        Call SetTeki1_1_V3_Val0_0_2(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then
                For i2 As Integer = 46 To 48
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 80 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V3_Val0_0_1(i2)
                        Call SetTeki1_1_V3_Val0_0_2(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V3_Val0_0_1()
            Call MoveTeki1_1_V3_Val0_0_2()

        End If

        If m_Back_No = 5 Then

            If Not (m_Game_Level < 3) Then

                ' Stage 5 uses only slots 23 to 25 for the V3 pair, with a floor of 80, narrower
                ' than its V5 groups.
                For i2 As Integer = 23 To 25
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 80 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V3_Val0_0_1(i2)
                        Call SetTeki1_1_V3_Val0_0_2(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V3_Val0_0_1()
            Call MoveTeki1_1_V3_Val0_0_2()

        End If


        If m_Back_No = 1 Then


            If Not (m_Game_Level < 3) Then
                ' The range 7 To ch_Teki1_1_MAX covers every slot from 7 up, so any of them with
                ' Py from 200 to the height minus 100 can trigger; with a height of 480 that is
                ' 200 to 380.
                For i2 As Integer = 7 To ch_Teki1_1_MAX
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 200 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Val0_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V6_Val0_0_0()

        End If


        If m_Back_No = 2 Then

            If Not (m_Game_Level < 3) Then

                ' Stage 2 uses the same open range from slot 7 but a floor of 20, so triggers
                ' happen much nearer the top than in stage 1.
                For i2 As Integer = 7 To ch_Teki1_1_MAX
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V6_Val0_0_0()

        End If


        If m_Back_No = 1 Then

            If Not (m_Game_Level < 3) Then

                ' Slots from 10 up with Py of at least 60 start V8 in stage 1; slots 7 to 9 never
                ' do here.
                For i2 As Integer = 10 To ch_Teki1_1_MAX
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V8_Val0_0_0(i2)
                    End If

                Next i2
            End If

            Call MoveTeki1_1_V8_Val0_0_0()

        End If

        If m_Back_No = 1 Then

            If Not (m_Game_Level < 3) Then

                ' V8_1 uses slots 26 and up with a floor of 40, so in stage 1 a slot from 26
                ' upward at Py 60 or more meets both this test and the V8 test above on the same
                ' tick.
                For i2 As Integer = 26 To ch_Teki1_1_MAX
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 40 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V8_1_Val0_0_0(i2)
                    End If

                Next i2
            End If


            Call MoveTeki1_1_V8_1_Val0_0_0()

        End If


        If m_Back_No = 1 Then


            If Not (m_Game_Level < 3) Then

                ' V4 in stage 1 also uses slots 7 and up, with a floor of -20, the widest range
                ' among the stage 1 open-range loops.
                For i2 As Integer = 7 To ch_Teki1_1_MAX
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V4_Val0_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V4_Val0_0_0()

        End If

        If m_Back_No = 2 Then


            If Not (m_Game_Level < 3) Then

                ' In stage 2 V4 is limited to slots 3 to 6 with a floor of 120.
                For i2 As Integer = 3 To 6
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 120 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V4_Val0_0_0(i2)
                    End If
                Next i2

            End If

            Call MoveTeki1_1_V4_Val0_0_0()

        End If

        If m_Back_No = 1 Then


            If Not (m_Game_Level < 3) Then
                ' V18_En is started only in stage 1, from slots 7 and up with a floor of 200.
                For i2 As Integer = 7 To ch_Teki1_1_MAX
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 200 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V18_En_Val0_0_0(i2)
                    End If

                Next i2
            End If


            ' Moved only in stage 1; in other stages any V18_En objects are left untouched by this
            ' method.
            Call MoveTeki1_1_V18_En_Val0_0_0()

        End If
        If m_Back_No = 4 Then


            If Not (m_Game_Level < 3) Then
                ' Stage 4 uses three groups for the V18_108 pair: 15 to 18 and 22 to 25 need Py
                ' 200 or more, 46 to 48 need 180 or more.
                For i2 As Integer = 15 To 18
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 200 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V18_108_En_Val0_0_0(i2)
                        Call SetTeki1_1_V18_108_En_Val0_0_1(i2)
                    End If

                Next i2
            End If

            If Not (m_Game_Level < 3) Then
                For i2 As Integer = 22 To 25
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 200 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V18_108_En_Val0_0_0(i2)
                        Call SetTeki1_1_V18_108_En_Val0_0_1(i2)
                    End If

                Next i2
            End If

            If Not (m_Game_Level < 3) Then
                For i2 As Integer = 46 To 48
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 180 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V18_108_En_Val0_0_0(i2)
                        Call SetTeki1_1_V18_108_En_Val0_0_1(i2)
                    End If

                Next i2
            End If

            Call MoveTeki1_1_V18_108_En_Val0_0_0()
            Call MoveTeki1_1_V18_108_En_Val0_0_1()

        End If

        If m_Back_No = 5 Then


            If Not (m_Game_Level < 3) Then
                ' Stage 5 uses slots 19 to 21 and 46 to 48, both with a floor of 180; each
                ' qualifying slot starts Val0_0_0 and Val0_0_1 together.
                For i2 As Integer = 19 To 21
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 180 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V18_108_En_Val0_0_0(i2)
                        Call SetTeki1_1_V18_108_En_Val0_0_1(i2)
                    End If

                Next i2
            End If

            If Not (m_Game_Level < 3) Then
                For i2 As Integer = 46 To 48
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 180 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V18_108_En_Val0_0_0(i2)
                        Call SetTeki1_1_V18_108_En_Val0_0_1(i2)
                    End If

                Next i2
            End If
            Call MoveTeki1_1_V18_108_En_Val0_0_0()
            Call MoveTeki1_1_V18_108_En_Val0_0_1()

        End If

        If m_Back_No = 1 Then


            If Not (m_Game_Level < 3) Then

                ' Stage 1 triggers V2_Tw from slots 19 to 22 with a floor of 20.
                For i2 As Integer = 19 To 22
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Tw_Val0_0_0(i2)

                    End If
                Next i2

            End If


            If Not (m_Game_Level < 3) Then

                ' Slots 28 to 30 also start V2_Tw in stage 1, with a floor of -20; both loops
                ' share the one Move call after them.
                For i2 As Integer = 28 To 30

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If


            Call MoveTeki1_1_V2_Tw_Val0_0_0()

        End If

        If m_Back_No = 2 Then


            If Not (m_Game_Level < 3) Then

                ' Stage 2 narrows the first group to slots 19 to 21 and keeps 28 to 30 at -20.
                For i2 As Integer = 19 To 21
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Tw_Val0_0_0(i2)

                    End If
                Next i2

            End If

            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 28 To 30
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Tw_Val0_0_0(i2)

                    End If
                Next i2

            End If

            Call MoveTeki1_1_V2_Tw_Val0_0_0()

        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 4 uses slots 22 to 25 with a floor of 20 and 41 to 45 with a floor of 120.
                For i2 As Integer = 22 To 25
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            If Not (m_Game_Level < 3) Then
                For i2 As Integer = 41 To 45
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 120 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V2_Tw_Val0_0_0()
        End If

        If m_Back_No = 5 Then

            ' This stage 5 block has no m_Game_Level test, so slots 15 to 18 and 41 to 45 start
            ' V2_Tw at any level, unlike every other slot-range spawn here.
            For i2 As Integer = 15 To 18
                If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                    Call SetTeki1_1_V2_Tw_Val0_0_0(i2)

                End If
            Next i2

            For i2 As Integer = 41 To 45
                If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                    Call SetTeki1_1_V2_Tw_Val0_0_0(i2)

                End If
            Next i2
            Call MoveTeki1_1_V2_Tw_Val0_0_0()
        End If


        '★移動　テキ登場条件1　Toujyou_Pyの値で処理の流れが変わる　全体の流れの為の部品　★
        If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 5 Then


            '★恩讐　Val1_0_0()

            If m_Back_No = 1 Or m_Back_No = 2 Then

                ' Nested inside the outer stage test, so only stages 1 and 2 reach it; slots 19 to
                ' 21 need Py 40 or more for V2_Tw Val1_0_0.
                If Not (m_Game_Level < 3) Then

                    For i2 As Integer = 19 To 21
                        If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 40 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                            Call SetTeki1_1_V2_Tw_Val1_0_0(i2)

                        End If
                    Next i2
                End If
            End If

            If m_Back_No = 1 Then

                If Not (m_Game_Level < 3) Then

                    For i2 As Integer = 28 To 30

                        If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                            Call SetTeki1_1_V2_Tw_Val1_0_0(i2)

                        End If
                    Next i2
                End If
            End If

            If m_Back_No = 2 Then

                If Not (m_Game_Level < 3) Then

                    For i2 As Integer = 28 To 30

                        If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                            Call SetTeki1_1_V2_Tw_Val1_0_0(i2)

                        End If
                    Next i2
                End If

            End If


            If m_Back_No = 4 Then

                If Not (m_Game_Level < 3) Then

                    For i2 As Integer = 19 To 21
                        If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                            Call SetTeki1_1_V2_Tw_Val1_0_0(i2)

                        End If
                    Next i2
                End If
            End If
            If m_Back_No = 5 Then

                If Not (m_Game_Level < 3) Then

                    For i2 As Integer = 46 To 48
                        If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                            Call SetTeki1_1_V2_Tw_Val1_0_0(i2)

                        End If
                    Next i2
                End If
            End If
            ' Moved only in stages 1, 2, 4 and 5 because of the enclosing If; in stage 3 existing
            ' V2_Tw Val1_0_0 objects are not moved here.
            Call MoveTeki1_1_V2_Tw_Val1_0_0()


        End If


        '★恩讐　Val2_0_0(), 　今使って無し　　Val1_0_0()

        If m_Back_No = 2 Then
            If Not (m_Game_Level < 3) Then

                ' In stage 2 V2_C_Tw Val0_0_0 uses slots 28 to 30 with a floor of -20.
                For i2 As Integer = 28 To 30
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V2_C_Tw_Val0_0_0()
        End If

        '★今回は無し　　恩讐　Val1_0_0(), 　　Val0_0_0()

        If m_Back_No = 3 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 3 uses slots 19 to 25 with a floor of 40 and then 28 to 30 with -20; slots
                ' 19 to 21 at Py 40 or more also trigger V2_C_Tw Val1_0_0 further down on the same
                ' tick.
                For i2 As Integer = 19 To 25
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 40 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val0_0_0(i2)

                    End If
                Next i2

            End If
            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 28 To 30

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then '★恩讐-ちょっとちがう
                        Call SetTeki1_1_V2_C_Tw_Val0_0_0(i2)
                    End If
                Next i2
            End If

            Call MoveTeki1_1_V2_C_Tw_Val0_0_0()

        End If


        '襲撃虫Val1_0_0

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 4 uses three groups with a floor of 60: 15 to 18, 22 to 25 and 41 to 45.
                For i2 As Integer = 15 To 18
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 22 To 25

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 41 To 45

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V2_C_Tw_Val0_0_0()
        End If

        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 5 uses four groups with a floor of 60: 15 to 18, 19 to 21, 41 to 45 and 46
                ' to 48.
                For i2 As Integer = 15 To 18
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 19 To 21

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 41 To 45

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 46 To 48

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V2_C_Tw_Val0_0_0()
        End If

        If m_Back_No = 3 Then
            If Not (m_Game_Level < 3) Then

                ' Val1_0_0 in stage 3 uses slots 19 to 21 with a floor of 40 and 28 to 30 with
                ' -20, the same slots and floors as the Val0_0_0 block for stage 3.
                For i2 As Integer = 19 To 21
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 40 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val1_0_0(i2)
                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 28 To 30

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then '★恩讐-ちょっとちがう
                        Call SetTeki1_1_V2_C_Tw_Val1_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V2_C_Tw_Val1_0_0()

        End If
        If m_Back_No = 4 Then

            If Not (m_Game_Level < 3) Then

                ' Stage 4 uses 15 to 18, 22 to 25 and 41 to 45 at a floor of 60, and 46 to 48 at
                ' 80.
                For i2 As Integer = 15 To 18
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val1_0_0(i2)

                    End If
                Next i2
            End If


            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 22 To 25

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val1_0_0(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 41 To 45

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val1_0_0(i2)

                    End If
                Next i2
            End If
            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 46 To 48

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 80 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val1_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V2_C_Tw_Val1_0_0()
        End If

        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 5 Val1_0_0 mirrors the stage 5 Val0_0_0 groups and floor of 60, so each
                ' slot that qualifies starts both variants on the same tick.
                For i2 As Integer = 15 To 18
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val1_0_0(i2)

                    End If
                Next i2
            End If


            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 19 To 21

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val1_0_0(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 41 To 45

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val1_0_0(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 46 To 48

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_C_Tw_Val1_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V2_C_Tw_Val1_0_0()
        End If

        If m_Back_No = 1 Then

            If Not (m_Game_Level < 3) Then

                ' V4_Tw in stage 1 uses slots 22 to 25 with a floor of 20.
                For i2 As Integer = 22 To 25

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V4_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V4_Tw_Val0_0_0()
        End If

        If m_Back_No = 2 Then

            If Not (m_Game_Level < 3) Then

                ' Stage 2 moves the V4_Tw trigger to slots 15 to 18, same floor of 20.
                For i2 As Integer = 15 To 18
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V4_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V4_Tw_Val0_0_0()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 4 uses slots 19 to 21 at a floor of 20 and 46 to 48 at 80.
                For i2 As Integer = 19 To 21
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V4_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 46 To 48

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 80 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V4_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V4_Tw_Val0_0_0()

        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                ' V4_Tw Val1_0_0 in stage 4 uses 19 to 21, 22 to 25 and 46 to 48 with the same
                ' floors as the Val0_0_0 block just above, so 19 to 21 and 46 to 48 start both
                ' variants on the same tick.
                For i2 As Integer = 19 To 21
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V4_Tw_Val1_0_0(i2)

                    End If
                Next i2
            End If
            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 22 To 25

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then    'これ怪しい
                        Call SetTeki1_1_V4_Tw_Val1_0_0(i2)

                    End If
                Next i2
            End If
            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 46 To 48

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 80 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then    'これ怪しい
                        Call SetTeki1_1_V4_Tw_Val1_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V4_Tw_Val1_0_0()
        End If


        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then


                ' In stage 5 V4_Tw Val1_0_0 uses only slots 46 to 48 with a floor of 80.
                For i2 As Integer = 46 To 48

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 80 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then    'これ怪しい
                        Call SetTeki1_1_V4_Tw_Val1_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V4_Tw_Val1_0_0()
        End If



        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then


                ' In stage 4 slots 46 to 48 at Py 80 or more start V4_Tw Val0_0_0, Val1_0_0 and
                ' this Val2_0_0 on the same tick, since all three blocks use that range and floor.
                For i2 As Integer = 46 To 48

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 80 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then    'これ怪しい
                        Call SetTeki1_1_V4_Tw_Val2_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V4_Tw_Val2_0_0()

        End If


        If m_Back_No = 1 Then
            If Not (m_Game_Level < 3) Then
                ' V6_Tw Val0_0_0 in stage 1 uses slots 28 to 30 with a floor of -20.
                For i2 As Integer = 28 To 30


                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Tw_Val0_0_0(i2)
                    End If
                Next i2
            End If
            Call MoveTeki1_1_V6_Tw_Val0_0_0()

        End If


        If m_Back_No = 2 Then


            If Not (m_Game_Level < 3) Then
                ' Stage 2 uses slots 15 to 18 with a floor of 95.
                For i2 As Integer = 15 To 18
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 95 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V6_Tw_Val0_0_0()

        End If


        If m_Back_No = 3 Then

            If Not (m_Game_Level < 3) Then
                ' Stage 3 uses slots 15 to 18 with a floor of 30, and slots 28 to 30 with -20.
                For i2 As Integer = 15 To 18
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 30 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then
                For i2 As Integer = 28 To 30

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Tw_Val0_0_0(i2)
                    End If
                Next i2
            End If

            Call MoveTeki1_1_V6_Tw_Val0_0_0()

        End If


        If m_Back_No = 4 Then


            If Not (m_Game_Level < 3) Then
                ' Stage 4 uses slots 15 to 18 with a floor of 120.
                For i2 As Integer = 15 To 18
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 120 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Tw_Val0_0_0(i2)

                    End If

                Next i2
            End If


            Call MoveTeki1_1_V6_Tw_Val0_0_0()


        End If


        If m_Back_No = 5 Then


            If Not (m_Game_Level < 3) Then
                ' The floor here is -220, far below the usual -20, so in stage 5 slots 41 to 45
                ' trigger from Py -220 to the height minus 100; with a height of 480 that is -220
                ' to 380.
                For i2 As Integer = 41 To 45
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -220 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If


            Call MoveTeki1_1_V6_Tw_Val0_0_0()


        End If


        If m_Back_No = 1 Then
            If Not (m_Game_Level < 3) Then

                ' V6_Tw Val0_0_1 in stage 1 uses the same slots 28 to 30 and floor -20 as
                ' Val0_0_0, so both start together.
                For i2 As Integer = 28 To 30
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Tw_Val0_0_1(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V6_Tw_Val0_0_1()


        End If


        If m_Back_No = 3 Then
            If Not (m_Game_Level < 3) Then

                ' In stage 3 Val0_0_1 needs Py 50 while Val0_0_0 needs 30 on the same slots 15 to
                ' 18, so a slot at Py 30 to 49 starts only Val0_0_0.
                For i2 As Integer = 15 To 18
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 50 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Tw_Val0_0_1(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V6_Tw_Val0_0_1()


        End If

        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 5 uses slots 46 to 48 for Val0_0_1 with a floor of 50.
                For i2 As Integer = 46 To 48
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 50 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Tw_Val0_0_1(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V6_Tw_Val0_0_1()

        End If

        If m_Back_No = 3 Then
            If Not (m_Game_Level < 3) Then

                ' V6_Tw Val0_0_2 in stage 3 uses slots 19 to 21 with a floor of 50.
                For i2 As Integer = 19 To 21
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 50 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Tw_Val0_0_2(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V6_Tw_Val0_0_2()


        End If


        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 4 uses the same slots 19 to 21 for Val0_0_2 but with a floor of 60.
                For i2 As Integer = 19 To 21
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Tw_Val0_0_2(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V6_Tw_Val0_0_2()


        End If

        If m_Back_No = 2 Then

            If Not (m_Game_Level < 3) Then

                ' V8_Tw is started only in stage 2, from slots 22 to 25 with a floor of 95.
                For i2 As Integer = 22 To 25
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 95 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V8_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V8_Tw_Val0_0_0()

        End If

        If m_Back_No = 3 Then
            If Not (m_Game_Level < 3) Then

                ' V10_Tw in stage 3 uses slots 22 to 25 with a floor of 95; stage 5 below uses 41
                ' to 45 instead.
                For i2 As Integer = 22 To 25
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 95 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V10_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V10_Tw_Val0_0_0()
        End If

        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 41 To 45
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 95 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V10_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V10_Tw_Val0_0_0()
        End If

        If m_Back_No = 2 Then
            If Not (m_Game_Level < 3) Then

                ' V12_Tw in stage 2 uses the same slots 22 to 25 and floor 95 as V8_Tw, so each
                ' qualifying slot starts both families on the same tick.
                For i2 As Integer = 22 To 25
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 95 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V12_Tw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V12_Tw_Val0_0_0()
        End If


        If m_Back_No = 1 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 1 uses the wide range 15 To 28 with a floor of 110 for V2_Yw.
                For i2 As Integer = 15 To 28

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 110 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then '★　Val0_0_0()

                        Call SetTeki1_1_V2_Yw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V2_Yw_Val0_0_0()

        End If


        If m_Back_No = 3 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 3 uses slots 15 to 18 with a low floor of 10.
                For i2 As Integer = 15 To 18
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 10 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Yw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V2_Yw_Val0_0_0()

        End If

        If m_Back_No = 4 Then

            If Not (m_Game_Level < 3) Then

                ' Stage 4 uses slots 19 to 21 and 46 to 48, both with a floor of 80.
                For i2 As Integer = 19 To 21
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 80 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Yw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 46 To 48

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 80 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Yw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V2_Yw_Val0_0_0()

        End If
        If m_Back_No = 5 Then

            If Not (m_Game_Level < 3) Then

                ' Stage 5 uses 15 to 18, 19 to 21 and 46 to 48, all with a floor of 80.
                For i2 As Integer = 15 To 18
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 80 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Yw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 19 To 21
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 80 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Yw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            If Not (m_Game_Level < 3) Then

                For i2 As Integer = 46 To 48

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 80 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Yw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V2_Yw_Val0_0_0()

        End If

        If m_Back_No = 2 Then
            If Not (m_Game_Level < 3) Then
                ' V6_Yw in stage 2 uses slots 15 to 18 with a floor of 60.
                For i2 As Integer = 15 To 18
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then '★恩讐-ちょっとちがう
                        Call SetTeki1_1_V6_Yw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V6_Yw_Val0_0_0()

        End If

        If m_Back_No = 3 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 3 uses slots 19 to 25 with a floor of 60.
                For i2 As Integer = 19 To 25

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Yw_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V6_Yw_Val0_0_0()

        End If





        If m_Back_No = 3 Then
            ' V36 needs m_Game_Level 5 or more, not 3, so below level 5 no V36 is started, though
            ' the two Move calls still run every stage 3 tick.
            If Not (m_Game_Level < 5) Then
                For i2 As Integer = 28 To 30
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= -20 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V36_Val0_0_0(i2)

                    End If

                Next i2
            End If
            ' Only SetTeki1_1_V36_Val0_0_0 is called, but Val0_0_0 and Val0_0_1 are both moved, in
            ' that order, each tick of stages 3, 4 and 5.
            Call MoveTeki1_1_V36_Val0_0_0()
            Call MoveTeki1_1_V36_Val0_0_1()

        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 5) Then

                ' Stage 4 uses 15 to 18, 22 to 25 and 41 to 45, all with a floor of 60, each
                ' behind its own level 5 test.
                For i2 As Integer = 15 To 18

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V36_Val0_0_0(i2)

                    End If

                Next i2
            End If
            If Not (m_Game_Level < 5) Then

                For i2 As Integer = 22 To 25

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V36_Val0_0_0(i2)

                    End If
                Next i2
            End If
            If Not (m_Game_Level < 5) Then

                For i2 As Integer = 41 To 45

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V36_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V36_Val0_0_0()
            Call MoveTeki1_1_V36_Val0_0_1()
        End If

        If m_Back_No = 5 Then

            If Not (m_Game_Level < 5) Then


                ' Stage 5 starts V36 only from slots 15 to 18, floor 60.
                For i2 As Integer = 15 To 18

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V36_Val0_0_0(i2)

                    End If

                Next i2
            End If
            Call MoveTeki1_1_V36_Val0_0_0()
            Call MoveTeki1_1_V36_Val0_0_1()
        End If

        If m_Back_No = 4 Then

            If Not (m_Game_Level < 5) Then

                ' V40 also needs level 5; in stage 4 only slots 46 to 48 trigger, with a floor of
                ' 60, and both V40 variants are moved afterwards.
                For i2 As Integer = 46 To 48

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V40_Val0_0_0(i2)

                    End If
                Next i2
            End If
            Call MoveTeki1_1_V40_Val0_0_0()
            Call MoveTeki1_1_V40_Val0_0_1()
        End If

        If m_Back_No = 5 Then

            If Not (m_Game_Level < 5) Then

                ' Stage 5 uses four groups (19 to 21, 22 to 25, 41 to 45, 46 to 48) with a floor
                ' of 60.
                For i2 As Integer = 19 To 21

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V40_Val0_0_0(i2)

                    End If

                Next i2
            End If

            If Not (m_Game_Level < 5) Then

                For i2 As Integer = 22 To 25

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V40_Val0_0_0(i2)

                    End If

                Next i2
            End If

            If Not (m_Game_Level < 5) Then

                For i2 As Integer = 41 To 45

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V40_Val0_0_0(i2)

                    End If

                Next i2
            End If
            If Not (m_Game_Level < 5) Then

                For i2 As Integer = 46 To 48

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 60 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V40_Val0_0_0(i2)

                    End If

                Next i2
            End If
            Call MoveTeki1_1_V40_Val0_0_0()
            Call MoveTeki1_1_V40_Val0_0_1()
        End If

        If m_Back_No = 1 Then

            If Not (m_Game_Level < 3) Then

                ' V2_Bw in stage 1 uses slots 15 to 18 with a floor of 140.
                For iいんせき1 As Integer = 15 To 18

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(iいんせき1) >= 140 And ch_Teki1_1_Py(iいんせき1) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Bw_Val0_0_0(iいんせき1)
                    End If
                Next iいんせき1
            End If

            Call MoveTeki1_1_V2_Bw_Val0_0_0()

        End If

        If m_Back_No = 2 Then
            If Not (m_Game_Level < 3) Then

                For iいんせき1 As Integer = 19 To 21

                    ' Stage 2 uses slots 19 to 21 with a floor of 160.
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(iいんせき1) >= 160 And ch_Teki1_1_Py(iいんせき1) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Bw_Val0_0_0(iいんせき1)

                    End If
                Next iいんせき1
            End If

            Call MoveTeki1_1_V2_Bw_Val0_0_0()

        End If

        If m_Back_No = 3 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 3 uses slots 15 to 18 with a floor of 170.
                For iいんせき1 As Integer = 15 To 18

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(iいんせき1) >= 170 And ch_Teki1_1_Py(iいんせき1) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Bw_Val0_0_0(iいんせき1)

                    End If
                Next iいんせき1
            End If


            If Not (m_Game_Level < 3) Then

                For iいんせき1 As Integer = 28 To 30

                    ' The second stage 3 group, slots 28 to 30, uses a floor of 150.
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(iいんせき1) >= 150 And ch_Teki1_1_Py(iいんせき1) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Bw_Val0_0_0(iいんせき1)

                    End If
                Next iいんせき1
            End If

            Call MoveTeki1_1_V2_Bw_Val0_0_0()

        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 4 uses slots 19 to 21 with a floor of 160 and 22 to 25 with 100.
                For iいんせき1 As Integer = 19 To 21

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(iいんせき1) >= 160 And ch_Teki1_1_Py(iいんせき1) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Bw_Val0_0_0(iいんせき1)

                    End If
                Next iいんせき1
            End If

            If Not (m_Game_Level < 3) Then

                For iいんせき1 As Integer = 22 To 25

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(iいんせき1) >= 100 And ch_Teki1_1_Py(iいんせき1) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Bw_Val0_0_0(iいんせき1)

                    End If
                Next iいんせき1
            End If

            Call MoveTeki1_1_V2_Bw_Val0_0_0()

        End If

        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 5 uses four groups, all with a floor of 160.
                For iいんせき1 As Integer = 15 To 18

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(iいんせき1) >= 160 And ch_Teki1_1_Py(iいんせき1) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Bw_Val0_0_0(iいんせき1)

                    End If
                Next iいんせき1
            End If


            If Not (m_Game_Level < 3) Then

                For iいんせき1 As Integer = 19 To 21

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(iいんせき1) >= 160 And ch_Teki1_1_Py(iいんせき1) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Bw_Val0_0_0(iいんせき1)

                    End If
                Next iいんせき1
            End If


            If Not (m_Game_Level < 3) Then

                For iいんせき1 As Integer = 22 To 25

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(iいんせき1) >= 160 And ch_Teki1_1_Py(iいんせき1) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Bw_Val0_0_0(iいんせき1)

                    End If
                Next iいんせき1
            End If

            If Not (m_Game_Level < 3) Then

                For iいんせき1 As Integer = 46 To 48

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(iいんせき1) >= 160 And ch_Teki1_1_Py(iいんせき1) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V2_Bw_Val0_0_0(iいんせき1)

                    End If
                Next iいんせき1
            End If


            Call MoveTeki1_1_V2_Bw_Val0_0_0()

        End If

        If m_Back_No = 2 Then

            If Not (m_Game_Level < 3) Then
                ' V6_Bw Val0_0_0 in stage 2 uses slots 28 to 30 with a floor of 50.
                For i2 As Integer = 28 To 30

                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 50 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then    'これ怪しい
                        Call SetTeki1_1_V6_Bw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V6_Bw_Val0_0_0()

        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then
                ' In stage 4 slots 41 to 45 start V6_Bw Val0_0_0 and, in the next block, slots 46
                ' to 48 start Val1_0_0, both with a floor of 120.
                For i2 As Integer = 41 To 45
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 120 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Bw_Val0_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V6_Bw_Val0_0_0()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then
                For i2 As Integer = 46 To 48
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 120 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Bw_Val1_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V6_Bw_Val1_0_0()
        End If


        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                ' In stage 5 slots 41 to 45 start Val1_0_0 instead of Val0_0_0, floor 120.
                For i2 As Integer = 41 To 45
                    If m_GameTime >= 200 And m_GameTime <= 3200 And (ch_Teki1_1_Py(i2) >= 120 And ch_Teki1_1_Py(i2) <= m_Screen_Height - 100) Then
                        Call SetTeki1_1_V6_Bw_Val1_0_0(i2)

                    End If
                Next i2
            End If

            Call MoveTeki1_1_V6_Bw_Val1_0_0()


        End If


        'ぴょんぴょんいん石　６ケ
        If m_Back_No = 1 Then
            If Not (m_Game_Level < 3) Then

                ' The 56 families take no slot argument and test only slot 56. The window runs
                ' from clock 2030 to 5800, so spawning here stops 200 ticks before stage 1 ends at
                ' 6000; with a height of 480 the Py floor of 0 gives a range of 0 to 380.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= +0 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St1_V2_Tw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St1_V2_Tw_Enk_Val0_0_0()
        End If

        If m_Back_No = 1 Then
            If Not (m_Game_Level < 3) Then

                ' Same window as the block above with a Py floor of 20, so at Py 0 to 19 only
                ' Val0_0_0 is started.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= +20 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1()
        End If

        If m_Back_No = 1 Then
            If Not (m_Game_Level < 3) Then

                ' Floor 30, so a slot 56 Py of 30 or more meets this test and the two above.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= +30 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St1_V4_Tw_Enk_Val0_0_0()
        End If

        If m_Back_No = 1 Then
            If Not (m_Game_Level < 3) Then

                ' Floor 100; Py 100 or more also meets the three stage 1 tests above.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= +100 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St1_V2_Yw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St1_V2_Yw_Enk_Val0_0_0()
        End If

        If m_Back_No = 1 Then
            If Not (m_Game_Level < 3) Then

                ' Floor 130, the highest of the stage 1 slot 56 triggers; Py 130 or more starts
                ' all five families.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= +130 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0()
        End If

        If m_Back_No = 2 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 2 opens at a floor of -10, so Py -10 to -1 already qualifies.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -10 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St2_V2_Tw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St2_V2_Tw_Enk_Val0_0_0()
        End If

        If m_Back_No = 2 Then
            If Not (m_Game_Level < 3) Then

                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -10 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0()
        End If

        If m_Back_No = 2 Then
            If Not (m_Game_Level < 3) Then

                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -10 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St2_V4_Tw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St2_V4_Tw_Enk_Val0_0_0()
        End If


        If m_Back_No = 2 Or m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                ' Runs in stages 2 and 5 with a later window start of 3530; both V36 halves are
                ' moved every tick of those stages.
                If m_GameTime >= 3530 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= 20 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_V36_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_V36_Val0_0_0()
            Call MoveTeki1_1_56_V36_Val0_0_1()
        End If

        If m_Back_No = 2 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 2 Yw and both Bw triggers use a floor of 100, so they are started
                ' together.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= +100 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St2_V2_Yw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St2_V2_Yw_Enk_Val0_0_0()
        End If

        If m_Back_No = 2 Then
            If Not (m_Game_Level < 3) Then

                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= +100 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    ' Called without Call; in Visual Basic that makes no difference.
                    SetTeki1_1_56_St2_V2_Bw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St2_V2_Bw_Enk_Val0_0_0()
        End If

        If m_Back_No = 2 Then
            If Not (m_Game_Level < 3) Then

                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= +100 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St2_V2_Bw_Enk_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_56_St2_V2_Bw_Enk_Val0_0_1()
        End If

        If m_Back_No = 3 Then
            If Not (m_Game_Level < 3) Then

                ' In stage 3 the St3 V2_Tw trigger uses the 2030 to 5800 window with a floor of
                ' -10.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -10 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St3_V2_Tw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St3_V2_Tw_Enk_Val0_0_0()
        End If

        If m_Back_No = 3000 Then

            If Not (m_Game_Level < 3) Then
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -10 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    SetTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0()
        End If

        If m_Back_No = 3000 Then

            If Not (m_Game_Level < 3) Then

                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -10 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    SetTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0()
        End If

        If m_Back_No = 3 Then

            If Not (m_Game_Level < 3) Then

                ' Stage 3 V36 starts at clock 3530; its two halves are moved every stage 3 tick.
                If m_GameTime >= 3530 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= 20 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    SetTeki1_1_56_St3_V36_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St3_V36_Val0_0_0()
            Call MoveTeki1_1_56_St3_V36_Val0_0_1()
        End If

        If m_Back_No = 3 Then

            If Not (m_Game_Level < 3) Then

                ' The three stage 3 Bw triggers (Val1, Val2, Val3) share a floor of -100, so they
                ' start together.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -100 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    SetTeki1_1_56_St3_V2_Bw_Enk_Val1_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St3_V2_Bw_Enk_Val1_0_0()
        End If

        If m_Back_No = 3 Then

            If Not (m_Game_Level < 3) Then

                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -100 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St3_V2_Bw_Enk_Val2_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St3_V2_Bw_Enk_Val2_0_0()
        End If

        If m_Back_No = 3 Then

            If Not (m_Game_Level < 3) Then

                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -100 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St3_V2_Bw_Enk_Val3_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St3_V2_Bw_Enk_Val3_0_0()
        End If


        If m_Back_No = 4 Then

            If Not (m_Game_Level < 3) Then

                ' Stage 4 Yw needs slot 56 at Py 100 or more.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= 100 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St4_V2_Yw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St4_V2_Yw_Enk_Val0_0_0()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                ' The four stage 4 V2_Tw triggers (Val0 to Val3) all use a floor of -10 and start
                ' together.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -10 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St4_V2_Tw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St4_V2_Tw_Enk_Val0_0_0()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -10 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St4_V2_Tw_Enk_Val1_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St4_V2_Tw_Enk_Val1_0_0()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -10 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St4_V2_Tw_Enk_Val2_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St4_V2_Tw_Enk_Val2_0_0()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -10 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St4_V2_Tw_Enk_Val3_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St4_V2_Tw_Enk_Val3_0_0()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                ' The upper bound here is the height minus 10, not minus 100; with a height of 480
                ' the range is -20 to 470, from clock 3100.
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -20 And ch_Teki1_1_Py(56) <= m_Screen_Height - 10) Then    'これ怪しい
                    Call SetTeki1_1_56_St4_V3_Val0_0_0()
                    Call SetTeki1_1_56_St4_V3_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_56_St4_V3_Val0_0_0()
            Call MoveTeki1_1_56_St4_V3_Val0_0_1()
        End If

        If m_Back_No = 4 Then

            If Not (m_Game_Level < 3) Then

                ' Stage 4 V4_Tw uses the same -10 floor as the V2_Tw group above.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -10 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St4_V4_Tw_Enk_Val0_0_0()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                ' Upper bound is the height minus 90, floor 20, window from 3100; both En6 halves
                ' are started together.
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= +20 And ch_Teki1_1_Py(56) <= m_Screen_Height - 90) Then    'これ怪しい
                    Call SetTeki1_1_56_St4_V20_En6_Val0_0_0()
                    Call SetTeki1_1_56_St4_V20_En6_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_56_St4_V20_En6_Val0_0_0()
            Call MoveTeki1_1_56_St4_V20_En6_Val0_0_1()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                ' From clock 3530, floor 20; both St4 V36 halves are moved every stage 4 tick.
                If m_GameTime >= 3530 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= +20 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St4_V36_Val0_0_0()
                End If
            End If
            Call MoveTeki1_1_56_St4_V36_Val0_0_0()
            Call MoveTeki1_1_56_St4_V36_Val0_0_1()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 4 V4_Yw needs Py 60 or more.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= +60 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'これ怪しい
                    Call SetTeki1_1_56_St4_V4_Yw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St4_V4_Yw_Enk_Val0_0_0()
        End If


        If m_Back_No = 5 Then
            'ぴょんぴょんいん石　６ケ

            If Not (m_Game_Level < 3) Then

                ' Stage 5 reuses the stage 1 St1 routines, Set and Move, with the same floors of 0
                ' and then 20.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= +0 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'V4残
                    Call SetTeki1_1_56_St1_V2_Tw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St1_V2_Tw_Enk_Val0_0_0()
        End If

        If m_Back_No = 5 Then

            If Not (m_Game_Level < 3) Then
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= +20 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'V8
                    Call SetTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_56_St1_V2_Tw_Enk_Val0_0_1()
        End If

        If m_Back_No = 5 Then

            If Not (m_Game_Level < 3) Then

                ' Floor -30 here, so in stage 5 slot 56 qualifies from Py -30.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -30 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    'くちびる
                    Call SetTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St1_V8_Yw_Enk_Val0_0_0()
        End If

        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= -10 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then    '水色
                    Call SetTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_56_St1_V8_Yw_Enk_Val0_0_1()
        End If

        If m_Back_No = 5 Then

            If Not (m_Game_Level < 3) Then

                ' Stage 5 reuses the St3 V6_Tw pair with a floor of 100 and an upper bound of the
                ' height minus 10.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= 100 And ch_Teki1_1_Py(56) <= m_Screen_Height - 10) Then
                    Call SetTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St3_V6_Tw_Enk_Val0_0_0()
        End If

        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= 100 And ch_Teki1_1_Py(56) <= m_Screen_Height - 10) Then
                    Call SetTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0()
        End If

        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 5 reuses the St4 En6 pair with the height minus 10 as the upper bound, not
                ' minus 90 as in stage 4.
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= 20 And ch_Teki1_1_Py(56) <= m_Screen_Height - 10) Then    'これ怪しい
                    Call SetTeki1_1_56_St4_V20_En6_Val0_0_0()
                    Call SetTeki1_1_56_St4_V20_En6_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_56_St4_V20_En6_Val0_0_0()
            Call MoveTeki1_1_56_St4_V20_En6_Val0_0_1()
        End If

        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 5 St4 V36 starts at clock 3530 with the height minus 10 as the upper
                ' bound.
                If m_GameTime >= 3530 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= 20 And ch_Teki1_1_Py(56) <= m_Screen_Height - 10) Then    'これ怪しい
                    Call SetTeki1_1_56_St4_V36_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St4_V36_Val0_0_0()
            Call MoveTeki1_1_56_St4_V36_Val0_0_1()
        End If


        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 5 reuses the St2 V6_Tw trigger with a floor of 100.
                If m_GameTime >= 2030 And m_GameTime <= 5800 And (ch_Teki1_1_Py(56) >= 100 And ch_Teki1_1_Py(56) <= m_Screen_Height - 100) Then
                    Call SetTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_56_St2_V6_Tw_Enk_Val0_0_0()
        End If

        If m_Back_No = 1 Then
            If Not (m_Game_Level < 3) Then

                ' Trace: the Toujyou object is placed at the height plus 600, so with a height of
                ' 480 it starts at 1080 and must fall to 470 or lower, at least 610 units, before
                ' this test passes from clock 3100.
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(0) >= -20 And ch_Teki1_1_Toujyou_Py(0) <= m_Screen_Height - 10) Then    'これ怪しい
                    Call SetTeki1_1_Toujyou_56_St1_V5_Val0_0_0()
                    Call SetTeki1_1_Toujyou_56_St1_V5_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_Toujyou_56_St1_V5_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St1_V5_Val0_0_1()
        End If

        If m_Back_No = 1 Then
            If Not (m_Game_Level < 3) Then

                ' Upper bound is the height minus 90, so the Toujyou object must fall at least 690
                ' units below its placement.
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(0) >= -20 And ch_Teki1_1_Toujyou_Py(0) <= m_Screen_Height - 90) Then    'これ怪しい
                    Call SetTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0()
                    Call SetTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 4 reuses the St1 En6 routines, but its trigger is Toujyou_Py(3), the
                ' object placed in stage 4.
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(3) >= -20 And ch_Teki1_1_Toujyou_Py(3) <= m_Screen_Height - 90) Then    'これ怪しい
                    Call SetTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0()
                    Call SetTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1()
        End If

        If m_Back_No = 1 Then
            If Not (m_Game_Level < 3) Then

                ' Floor 20 and the height minus 10 as upper bound on Toujyou_Py(0).
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(0) >= +20 And ch_Teki1_1_Toujyou_Py(0) <= m_Screen_Height - 10) Then    'これ怪しい
                    Call SetTeki1_1_Toujyou_56_St1_V36_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_Toujyou_56_St1_V36_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St1_V36_Val0_0_1()
        End If

        If m_Back_No = 4 Then
            If Not (m_Game_Level < 3) Then

                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(3) >= +20 And ch_Teki1_1_Toujyou_Py(3) <= m_Screen_Height - 10) Then    'これ怪しい
                    ' Stage 4 reuses the St1 V36 routines, triggered from Toujyou_Py(3).
                    Call SetTeki1_1_Toujyou_56_St1_V36_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_Toujyou_56_St1_V36_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St1_V36_Val0_0_1()
        End If

        If m_Back_No = 2 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 2 reads Toujyou_Py(1), the object placed in stage 2.
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(1) >= -20 And ch_Teki1_1_Toujyou_Py(1) <= m_Screen_Height - 10) Then    'これ怪しい
                    Call SetTeki1_1_Toujyou_56_St2_V7_Val0_0_0()
                    Call SetTeki1_1_Toujyou_56_St2_V7_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_Toujyou_56_St2_V7_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St2_V7_Val0_0_1()
        End If

        If m_Back_No = 2 Then
            If Not (m_Game_Level < 3) Then

                ' Upper bound is the height minus 90, from clock 3100.
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(1) >= -20 And ch_Teki1_1_Toujyou_Py(1) <= m_Screen_Height - 90) Then    'これ怪しい
                    Call SetTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0()
                    Call SetTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1()
        End If

        If m_Back_No = 2 Then
            If Not (m_Game_Level < 3) Then

                ' Floor 20; both St2 V40 halves are moved every stage 2 tick.
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(1) >= +20 And ch_Teki1_1_Toujyou_Py(1) <= m_Screen_Height - 10) Then    'これ怪しい
                    Call SetTeki1_1_Toujyou_56_St2_V40_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_Toujyou_56_St2_V40_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St2_V40_Val0_0_1()
        End If

        If m_Back_No = 3 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 3 reads Toujyou_Py(2).
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(2) >= -20 And ch_Teki1_1_Toujyou_Py(2) <= m_Screen_Height - 10) Then    'これ怪しい
                    Call SetTeki1_1_Toujyou_56_St3_V9_Val0_0_0()
                    Call SetTeki1_1_Toujyou_56_St3_V9_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_Toujyou_56_St3_V9_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St3_V9_Val0_0_1()
        End If

        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 5 reuses the St3 V9 routines, triggered from Toujyou_Py(4).
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(4) >= -20 And ch_Teki1_1_Toujyou_Py(4) <= m_Screen_Height - 10) Then    'これ怪しい
                    Call SetTeki1_1_Toujyou_56_St3_V9_Val0_0_0()
                    Call SetTeki1_1_Toujyou_56_St3_V9_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_Toujyou_56_St3_V9_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St3_V9_Val0_0_1()
        End If

        If m_Back_No = 3 Then
            If Not (m_Game_Level < 3) Then

                ' Upper bound is the height minus 90 on Toujyou_Py(2).
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(2) >= -20 And ch_Teki1_1_Toujyou_Py(2) <= m_Screen_Height - 90) Then    'これ怪しい
                    Call SetTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0()
                    Call SetTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1()
        End If

        If m_Back_No = 5 Then

            If Not (m_Game_Level < 3) Then

                ' Stage 5 reuses the St3 V40_En6 pair, triggered from Toujyou_Py(4).
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(4) >= -20 And ch_Teki1_1_Toujyou_Py(4) <= m_Screen_Height - 90) Then    'これ怪しい
                    Call SetTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0()
                    Call SetTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1()
                End If

            End If
            Call MoveTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1()
        End If


        If m_Back_No = 3 Then
            If Not (m_Game_Level < 3) Then

                ' Only Val0_0_0 is started; both V60 halves are moved every stage 3 tick.
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(2) >= +20 And ch_Teki1_1_Toujyou_Py(2) <= m_Screen_Height - 10) Then    'これ怪しい
                    Call SetTeki1_1_Toujyou_56_St3_V60_Val0_0_0()
                End If
            End If
            Call MoveTeki1_1_Toujyou_56_St3_V60_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St3_V60_Val0_0_1()
        End If

        If m_Back_No = 5 Then
            If Not (m_Game_Level < 3) Then

                ' Stage 5 reuses the St3 V60 routines, triggered from Toujyou_Py(4).
                If m_GameTime >= 3100 And m_GameTime <= 5800 And (ch_Teki1_1_Toujyou_Py(4) >= +20 And ch_Teki1_1_Toujyou_Py(4) <= m_Screen_Height - 10) Then    'これ怪しい
                    Call SetTeki1_1_Toujyou_56_St3_V60_Val0_0_0()
                End If

            End If
            Call MoveTeki1_1_Toujyou_56_St3_V60_Val0_0_0()
            Call MoveTeki1_1_Toujyou_56_St3_V60_Val0_0_1()
        End If

        ' Items are moved after all Teki moves and spawns, so DrawItem1_1 shows their state from
        ' the previous tick.
        Call MoveItem1_1()


        ' The BGM call is the last step, after stage changes, so it sees the m_Back_No and
        ' m_GameTime set on this tick.
        Call Play_Sound_Bgm_1_1_1()        'BGM

    End Sub


End Class 'Form1
