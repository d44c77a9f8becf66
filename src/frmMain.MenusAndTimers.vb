' Runs the reversi-style board form's menus, buttons and two timers. Changing the mode (random
' trial, versus computer, human versus human) or the level resets the board through
' Game_History_Clear. Timer1 plays the computer's reply once MyReverseFinishedFlag is -1 and no
' game-over is set, and appends the placed square to HistoryData at index Te. The data dialog
' lists that history, and Timer2 replays it one move per tick while AgainFlag is -1. Shared flags
' use -1 for on and 0 for off, and frmMain_Load must fill KomaObj and load the stone images before
' the first board reset.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'ランダム試行選択
    Private Sub menuRandom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuRandom.Click
        ' Acting only when the item is unchecked means clicking the mode already in use does not
        ' reset a game in progress; the three mode items behave as a radio group.
        If menuRandom.Checked = False Then
            menuRandom.Checked = True
            menuComputer.Checked = False
            menuHuman.Checked = False
            ' Levels apply only to computer play, so they stay locked here and are unlocked again
            ' only by menuComputer_Click.
            menuLebel1.Enabled = False  'レベル選択のメニューを変えられなくする
            menuLebel2.Enabled = False  'レベル選択のメニューを変えられなくする
            FightName.Text = "ランダム試行"
            FightStyle = FS_RANDOM
            menuReplay.Enabled = False  'メニュー制御は全てここで行う
            menuData.Enabled = False  'メニュー制御は全てここで行う
            menuGameOver.Enabled = False  'メニュー制御は全てここで行う
            ' The board reset must come after FightStyle is set, because Game_History_Clear
            ' branches on the mode to decide whether to wipe the move history and enable the turn
            ' button.
            Game_History_Clear()
            Siro_Kuro_Count()
        End If
    End Sub

    'コンピュータ対戦選択
    Private Sub menuComputer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuComputer.Click
        ' Same guard as the random item: re-selecting the current mode is a no-op.
        If menuComputer.Checked = False Then
            menuRandom.Checked = False
            menuComputer.Checked = True
            menuHuman.Checked = False
            FightStyle = FS_COMPUTER
            menuLebel1.Enabled = True  'レベル選択のメニューを変えられるようにする
            menuLebel2.Enabled = True  'レベル選択のメニューを変えられるようにする
            ' The level is taken from whichever level item is already checked; if neither is
            ' checked, FightLevel and the caption keep their previous values.
            If menuLebel1.Checked = True Then
                FightName.Text = "コンピュータと対戦１"
                FightLevel = FL_LEVEL1
            ElseIf menuLebel2.Checked = True Then
                FightName.Text = "コンピュータと対戦２"
                FightLevel = FL_LEVEL2
            End If
            menuReplay.Enabled = False  'メニュー制御は全てここで行う
            menuData.Enabled = False  'メニュー制御は全てここで行う
            menuGameOver.Enabled = False  'メニュー制御は全てここで行う
            Game_History_Clear()
            Siro_Kuro_Count()
        End If
    End Sub

    '人間同士での対戦選択
    Private Sub menuHuman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuHuman.Click
        ' Same radio-group pattern as the other two mode items.
        If menuHuman.Checked = False Then
            menuRandom.Checked = False
            menuComputer.Checked = False
            menuHuman.Checked = True
            menuLebel1.Enabled = False  'レベル選択のメニューを変えられなくする
            menuLebel2.Enabled = False  'レベル選択のメニューを変えられなくする
            FightName.Text = "人間同士の対戦"
            FightStyle = FS_HUMAN
            menuReplay.Enabled = False  'メニュー制御は全てここで行う
            menuData.Enabled = False  'メニュー制御は全てここで行う
            menuData.Enabled = False  'メニュー制御は全てここで行う
            Game_History_Clear()
            Siro_Kuro_Count()
        End If
    End Sub

    '終了メニュー（アプリケーション終了）
    Private Sub menuEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEnd.Click
        Me.Close()
    End Sub

    'レベル１選択
    Private Sub menuLebel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuLebel1.Click
        ' The level items are mutually exclusive, and changing level restarts the game so no game
        ' mixes two levels.
        If menuLebel1.Checked = False Then
            menuLebel1.Checked = True
            menuLebel2.Checked = False
            FightName.Text = "コンピュータと対戦１"
            FightLevel = FL_LEVEL1
            menuReplay.Enabled = False  'メニュー制御は全てここで行う
            menuData.Enabled = False  'メニュー制御は全てここで行う
            menuGameOver.Enabled = False  'メニュー制御は全てここで行う
            Game_History_Clear()
            Siro_Kuro_Count()
        End If
    End Sub

    'レベル２選択
    Private Sub menuLebel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuLebel2.Click
        ' Mirror of the level 1 handler with the other level's caption and FightLevel value.
        If menuLebel2.Checked = False Then
            menuLebel1.Checked = False
            menuLebel2.Checked = True
            FightName.Text = "コンピュータと対戦２"
            FightLevel = FL_LEVEL2
            menuReplay.Enabled = False  'メニュー制御は全てここで行う
            menuData.Enabled = False  'メニュー制御は全てここで行う
            menuGameOver.Enabled = False  'メニュー制御は全てここで行う
            Game_History_Clear()
            Siro_Kuro_Count()
        End If
    End Sub

    Private Sub menuReplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuReplay.Click
        ' AgainFlag must be set before Game_History_Clear so that the reset clears only the board
        ' and returns early, keeping HistoryData for Timer2 to replay from AgainCount.
        AgainFlag = -1
        JunMsg.Text = "*** 対戦の再現中 ***"
        ' Mode, level and replay menus stay locked until Timer2 reaches the end of the history or
        ' the clear button cancels the replay.
        menuRandom.Enabled = False  'メニューを変えられなくする
        menuHuman.Enabled = False  'メニューを変えられなくする
        menuComputer.Enabled = False  'メニューを変えられなくする
        menuLebel1.Enabled = False  'メニューを変えられなくする
        menuLebel2.Enabled = False  'メニューを変えられなくする
        menuReplay.Enabled = False
        Game_History_Clear()
        Siro_Kuro_Count()
    End Sub

    Private Sub menuData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuData.Click
        Dim i As Integer

        '対戦履歴表示
        My.Forms.DialogHist.Left = Me.Left - My.Forms.DialogHist.Width + 8
        My.Forms.DialogHist.Top = Me.Top + 28
        My.Forms.DialogHist.Show()

        Dim FightLog As String = ""
        i = 1
        ' Walks HistoryData from entry 1 and stops at the first unused (0,0) entry or after entry
        ' 60. Odd entries are black and even ones white, because black moves first. Example: entry
        ' 1 with Col 3 and Row 4 gives "●（C, 4）", since Chr(64+3) is "C" and Str(4) supplies a
        ' leading space.
        Do
            If Me.HistoryData(i).Col = 0 And Me.HistoryData(i).Row = 0 Then
                Exit Do
            End If
            If (i Mod 2) = 0 Then
                FightLog &= "○"
            Else
                FightLog &= "●"
            End If
            FightLog &= "（" & Chr(64 + Me.HistoryData(i).Col) & "," & Str(Me.HistoryData(i).Row) & "）" & System.Environment.NewLine()
            i += 1
        Loop Until i > 60
        My.Forms.DialogHist.txtHist.Text = FightLog
    End Sub

    Private Sub menuGameOver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGameOver.Click
        Dim i As Integer = MsgBox("ゲームを終了します。ただし対戦履歴は保持されるので、" + System.Environment.NewLine() + _
                                  "この後「データ」や「再現」を見ることができます。", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, MsgBoxTitle)
        ' Cancel leaves the game running.
        If i = MsgBoxResult.Ok Then
            ' A GameEndFlag of -1 makes Timer1 return at once, which stops further computer moves.
            ' HistoryData is left intact so the data and replay menus still work.
            GameEndFlag = -1
            JunMsg.Text = ""
            menuReplay.Enabled = True
            menuGameOver.Enabled = False
        End If
    End Sub

    Private Sub menuSetumei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSetumei.Click
        ' Centres the explanation dialog horizontally over the main form, using integer division.
        My.Forms.DialogSetu.Left = Me.Left + Me.Width \ 2 - My.Forms.DialogSetu.Width \ 2
        My.Forms.DialogSetu.Top = Me.Top + 180
        My.Forms.DialogSetu.Show()
    End Sub

    Private Sub menuVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuVersion.Click
        My.Forms.DialogVer.Left = Me.Left + Me.Width - 181
        My.Forms.DialogVer.Top = Me.Top + 70
        My.Forms.DialogVer.Show()
    End Sub

    'パスを変更するルーチン（パスを変える時はこのプロシージャに一つでも変更を加えれば良い）
    Private Sub buttonJunChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonJunChange.Click
        ' All turn passing goes through Jun_Change, so the button only delegates.
        Jun_Change()
    End Sub

    '画面をクリアーするためのルーチン
    Private Sub buttonGamenClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonGamenClear.Click
        ' Pressing clear during a replay cancels it. It restores the menus that menuReplay_Click
        ' locked, and level menus come back only in computer mode.
        If AgainFlag = -1 Then
            AgainFlag = 0
            menuRandom.Enabled = True
            menuHuman.Enabled = True
            menuComputer.Enabled = True
            If FightStyle = FS_COMPUTER Then
                menuLebel1.Enabled = True
                menuLebel2.Enabled = True
            End If
        End If
        ' AgainFlag is now 0, so this is a full reset. Outside random mode that also wipes
        ' HistoryData and resets Te and AgainCount.
        Game_History_Clear()
    End Sub

    '自分が戦った後にコンピュータが闘う
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If GameEndFlag = -1 Then Exit Sub
        If FightStyle = FS_COMPUTER Then  'コンピュータ対戦モードの時
            ' Acts only after MyReverseFinishedFlag is -1, then sets it back to 0 at the end, so
            ' each player move gets at most one computer reply however often the timer ticks.
            If MyReverseFinishedFlag = -1 Then
                'タイマーのタイミングで若干の遅延を入れればコンピュータの思考ルーチンは必ず変化する
                If FightLevel = FL_LEVEL1 Then
                    Computer_Brain1()
                ElseIf FightLevel = FL_LEVEL2 Then
                    Computer_Brain2()
                End If

                ' A move is recorded only if Check_and_Reverse reports success. Te is advanced
                ' first, so the first recorded move lands in entry 1, matching where the data and
                ' replay readers start.
                If Check_and_Reverse(SelfSide) = True Then
                    'カーソルを置けば、そこに石が置かれ履歴として残っていく
                    Te += 1
                    ' Column and row are the 5th and 6th characters of the cursor square's control
                    ' name. Example: "Koma53" gives column "5" and row "3", matching KomaObj(5,3)
                    ' as mapped in frmMain_Load.
                    Me.HistoryData(Te).Col = Mid(CursorObj.name, 5, 1)
                    Me.HistoryData(Te).Row = Mid(CursorObj.name, 6, 1)
                End If

                '石の数を数えて画面に表示する
                Siro_Kuro_Count()

                'ゲームが決着してない場合には、順番変更
                If GameEndFlag = 0 Then
                    ' Passes the turn only while GameEndFlag is still 0.
                    Call Jun_Change()
                End If
                MyReverseFinishedFlag = 0
            End If
        End If
    End Sub

    '対戦履歴の再現のためのタイマー
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim i As Object, j As Object, ColText As Object, RowText As Object

        ' Each tick while AgainFlag is -1 replays exactly one move at index AgainCount.
        If AgainFlag = -1 Then
            '最後に達した場合の処理
            If Me.HistoryData(AgainCount).Col = 0 And Me.HistoryData(AgainCount).Row = 0 Then
                AgainFlag = 0
                JunMsg.Text = ""
                MsgBox("対戦の再現が終了しました", MsgBoxStyle.Information, MsgBoxTitle)
                AgainCount = 1
                menuRandom.Enabled = True  'メニューを変えられるようにする
                menuHuman.Enabled = True  'メニューを変えられるようにする
                menuComputer.Enabled = True  'メニューを変えられるようにする
                If FightStyle = FS_COMPUTER Then
                    menuLebel1.Enabled = True  'メニューを変えられるようにする
                    menuLebel2.Enabled = True  'メニューを変えられるようにする
                End If
                menuReplay.Enabled = True  'メニュー全ての再現を可能なものにする
                Exit Sub
            End If

            '引数については連結してCdecl指定しないと配列で一括の代入ができない(堅守）のため、別々に指定している。
            i = Me.HistoryData(AgainCount).Col
            j = Me.HistoryData(AgainCount).Row
            ' The square just replayed is highlighted in light yellow; the old cursor square is
            ' whitened only when it differs, so a repeated square keeps its highlight.
            Me.KomaObj(i, j).BackColor = Color.FromArgb(255, 255, 128) '薄い黄色
            If Me.KomaObj(i, j).Name <> Me.CursorObj.Name Then Me.CursorObj.BackColor = Color.White
            ' Parity decides the colour, as in the data listing: odd moves are black and even
            ' moves are white.
            If AgainCount Mod 2 = 0 Then
                SelfSide = SIRO
                Me.KomaObj(i, j).image = siroImage
            Else
                SelfSide = KURO
                Me.KomaObj(i, j).image = kuroImage
            End If

            'IがLongに移行したため、ニューメリックにせざるを得なくなった。結果としてchr(Asc())がエラーとなるための処置
            ColText = Chr(Asc(i) + 16) : RowText = Str(j)
            CursorLoc.Text = "カーソル（" + ColText + ", " + RowText + "）"
            CursorObj = Me.KomaObj(i, j)
            ' The side is written to GameData for this square before Check_and_Reverse is called
            ' with that same side.
            GameData(i, j) = SelfSide
            Check_and_Reverse(SelfSide)
            Siro_Kuro_Count()
            AgainCount += 1

            ' A history that fills all 60 entries has no (0,0) terminator, so replay also ends
            ' once AgainCount passes the last entry, with the same restore steps.
            If AgainCount = 61 Then
                AgainFlag = 0
                JunMsg.Text = ""
                MsgBox("対戦の再現が終了しました", MsgBoxStyle.Information, MsgBoxTitle)
                AgainCount = 1
                menuRandom.Enabled = True  'メニューを変えられるようにする
                menuHuman.Enabled = True  'メニューを変えられるようにする
                menuComputer.Enabled = True  'メニューを変えられるようにする
                If FightStyle = FS_COMPUTER Then
                    menuLebel1.Enabled = True  'メニューを変えられるようにする
                    menuLebel2.Enabled = True  'メニューを変えられるようにする
                End If
                menuReplay.Enabled = True  'メニュー全ての再現を可能なものにする
            End If
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        'イメージパス（カレントディレクトリ）のセット
        GamePath = AppDomain.CurrentDomain.BaseDirectory
        ' The paths are plain concatenations, so the image files must sit directly in the
        ' application's base directory.
        kuroPath = GamePath & "kuro.gif"
        siroPath = GamePath & "siro.gif"
        nasiPath = GamePath & "nasi.gif"
        '画像は一度だけ読み込み、全てのコマで使い回す
        kuroImage = Image.FromFile(kuroPath)
        siroImage = Image.FromFile(siroPath)
        nasiImage = Image.FromFile(nasiPath)

        'ゲームボードタイトル「A-H」の設定
        Dim MidasiH As Label
        ' Column headings A to H go in row 0 of the Game layout, at cells 1 to 8, via Chr(64+i).
        For i = 1 To 8
            MidasiH = New Label
            MidasiH.Text = Chr(64 + i)
            MidasiH.TextAlign = ContentAlignment.MiddleCenter
            MidasiH.Font = New Font("Miriam", 10)
            MidasiH.BackColor = Color.AntiqueWhite
            MidasiH.Margin = New Padding(0)
            MidasiH.Dock = DockStyle.Fill
            Me.Game.Controls.Add(MidasiH, i, 0)
        Next i

        ' A blank label fills the top-left corner cell (0,0) so the header row and column meet
        ' without a gap.
        Dim MidasiT As New Label
        MidasiT.BackColor = Color.AntiqueWhite
        MidasiT.Margin = New Padding(0)
        MidasiT.Dock = DockStyle.Fill
        Me.Game.Controls.Add(MidasiT, 0, 0)

        'ゲームボードタイトル「1-8」の設定
        Dim MidasiS As Label
        ' Row headings 1 to 8 go in column 0 via Chr(48+i).
        For i = 1 To 8
            MidasiS = New Label
            MidasiS.Text = Chr(48 + i)
            MidasiS.TextAlign = ContentAlignment.MiddleCenter
            MidasiS.Font = New Font("Miriam", 13)
            MidasiS.BackColor = Color.AntiqueWhite
            MidasiS.Margin = New Padding(0)
            MidasiS.Dock = DockStyle.Fill
            Me.Game.Controls.Add(MidasiS, 0, i)
        Next i

        ' KomaObj is indexed (column, row), and each designer control's name carries its column
        ' digit then its row digit. Timer1 relies on that layout when it parses cursor names.
        Me.KomaObj(1, 1) = Koma11 : Me.KomaObj(2, 1) = Koma21 : Me.KomaObj(3, 1) = Koma31 : Me.KomaObj(4, 1) = Koma41 : Me.KomaObj(5, 1) = Koma51 : Me.KomaObj(6, 1) = Koma61 : Me.KomaObj(7, 1) = Koma71 : Me.KomaObj(8, 1) = Koma81
        Me.KomaObj(1, 2) = Koma12 : Me.KomaObj(2, 2) = Koma22 : Me.KomaObj(3, 2) = Koma32 : Me.KomaObj(4, 2) = Koma42 : Me.KomaObj(5, 2) = Koma52 : Me.KomaObj(6, 2) = Koma62 : Me.KomaObj(7, 2) = Koma72 : Me.KomaObj(8, 2) = Koma82
        Me.KomaObj(1, 3) = Koma13 : Me.KomaObj(2, 3) = Koma23 : Me.KomaObj(3, 3) = Koma33 : Me.KomaObj(4, 3) = Koma43 : Me.KomaObj(5, 3) = Koma53 : Me.KomaObj(6, 3) = Koma63 : Me.KomaObj(7, 3) = Koma73 : Me.KomaObj(8, 3) = Koma83
        Me.KomaObj(1, 4) = Koma14 : Me.KomaObj(2, 4) = Koma24 : Me.KomaObj(3, 4) = Koma34 : Me.KomaObj(4, 4) = Koma44 : Me.KomaObj(5, 4) = Koma54 : Me.KomaObj(6, 4) = Koma64 : Me.KomaObj(7, 4) = Koma74 : Me.KomaObj(8, 4) = Koma84
        Me.KomaObj(1, 5) = Koma15 : Me.KomaObj(2, 5) = Koma25 : Me.KomaObj(3, 5) = Koma35 : Me.KomaObj(4, 5) = Koma45 : Me.KomaObj(5, 5) = Koma55 : Me.KomaObj(6, 5) = Koma65 : Me.KomaObj(7, 5) = Koma75 : Me.KomaObj(8, 5) = Koma85
        Me.KomaObj(1, 6) = Koma16 : Me.KomaObj(2, 6) = Koma26 : Me.KomaObj(3, 6) = Koma36 : Me.KomaObj(4, 6) = Koma46 : Me.KomaObj(5, 6) = Koma56 : Me.KomaObj(6, 6) = Koma66 : Me.KomaObj(7, 6) = Koma76 : Me.KomaObj(8, 6) = Koma86
        Me.KomaObj(1, 7) = Koma17 : Me.KomaObj(2, 7) = Koma27 : Me.KomaObj(3, 7) = Koma37 : Me.KomaObj(4, 7) = Koma47 : Me.KomaObj(5, 7) = Koma57 : Me.KomaObj(6, 7) = Koma67 : Me.KomaObj(7, 7) = Koma77 : Me.KomaObj(8, 7) = Koma87
        Me.KomaObj(1, 8) = Koma18 : Me.KomaObj(2, 8) = Koma28 : Me.KomaObj(3, 8) = Koma38 : Me.KomaObj(4, 8) = Koma48 : Me.KomaObj(5, 8) = Koma58 : Me.KomaObj(6, 8) = Koma68 : Me.KomaObj(7, 8) = Koma78 : Me.KomaObj(8, 8) = Koma88

        ' This must run after KomaObj is filled, because Game_History_Clear writes to every
        ' square.
        FightStyle = FS_RANDOM  'デフォルトはランダム試行
        Me.menuLebel1.Enabled = False : Me.menuLebel2.Enabled = False
        Game_History_Clear()
        Siro_Kuro_Count()
    End Sub

    'ゲームボードを真っさらにするプロシージャ
    Public Sub Game_History_Clear()
        Dim i As Integer, j As Integer

        ' Empties all 64 squares in both the displayed images and GameData.
        For i = 1 To 8
            For j = 1 To 8
                Me.KomaObj(i, j).image = nasiImage
                Me.KomaObj(i, j).BackColor = Color.White
                GameData(i, j) = NASI
            Next j
        Next i

        '初期装着処理
        Me.KomaObj(4, 4).image = siroImage
        Me.KomaObj(5, 4).image = kuroImage
        Me.KomaObj(4, 5).image = kuroImage
        Me.KomaObj(5, 5).image = siroImage
        GameData(4, 4) = SIRO : GameData(5, 4) = KURO : GameData(4, 5) = KURO : GameData(5, 5) = SIRO

        ' The cursor always restarts on A1 and is highlighted yellow.
        Koma11.BackColor = Color.FromArgb(255, 255, 128)
        CursorLoc.Text = "カーソル（A, 1）"
        CursorObj = Koma11

        ' During a replay only the board is reset; flags, history and turn state are kept so
        ' Timer2 can rebuild the game move by move.
        If AgainFlag = -1 Then Exit Sub

        MyReverseFinishedFlag = 0
        GameEndFlag = 0
        ' Random mode uses the manual turn button and never clears HistoryData here. The other
        ' modes lock that button and wipe all 61 history entries, including unused entry 0.
        If FightStyle = FS_RANDOM Then  'ランダムモード対戦の時
            buttonJunChange.Enabled = True
            menuReplay.Enabled = False  'メニュー全ての再現を不可能なものにする
            menuData.Enabled = False  'メニューデータを全て不可能にする
            menuGameOver.Enabled = False  'メニュー全てのゲームオーバーを不可能にする
        Else
            buttonJunChange.Enabled = False
            For i = 0 To 60
                Me.HistoryData(i).Col = 0 : Me.HistoryData(i).Row = 0
            Next i
            Te = 0
            menuReplay.Enabled = False  'メニュー全ての再現を不可能なものにする
            menuData.Enabled = False  'メニューデータを全て不可能にする
            menuGameOver.Enabled = False  'メニュー全てのゲームオーバーを不可能にする
            AgainFlag = 0  '再現中フラグを初期化する
            AgainCount = 1
        End If
        ' Black always moves first, matching the odd-move-is-black rule used by the data listing
        ' and the replay.
        SelfSide = KURO  '黒石をセットする
        If FightStyle = FS_COMPUTER Then  'コンピュータ対戦の時
            JunMsg.Text = "●   次はあなたの番よ"
            ComputerTubuyaki = 0
        Else
            JunMsg.Text = "●   次は黒の番よ"
        End If
        Siro_Kuro_Count()
    End Sub
End Class
