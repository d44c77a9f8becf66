' Chooses the computer's move, counts the pieces and detects the end of the game, and switches
' turns, on an 8×8 board of white and black pieces held in GameData with indexes 1 to 8.
' Computer_Brain2 scans every empty cell and counts how many black pieces a white piece there
' would bracket. It then places white at the best cell, preferring board edges, or sets
' ComputerNotReverseFlag to -1 when no cell brackets anything. Siro_Kuro_Count writes the tallies
' to the count labels and declares a result when the board is full, when one colour is wiped out,
' or when that flag is set in computer mode. Jun_Change toggles SelfSide and rewrites the turn
' message, and all three share GameData, FightStyle and the form's labels and menus.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '白コマの絶対パス

    '常にカーソルのある場所のボタンを格納

    'ピクチャボックスを定義

    'コマの位置情報
    '0:空き 1:白コマ 2:黒コマ

    '座標構造体
    Structure Hist
        '列番号
        Public Col As Integer
        'コマ番号
        Public Row As Integer
    End Structure

    '自分の側は... 1:白 2:黒

    '対戦の形態

    'コンピュータ対戦時の試合中データ
    'コンピュータが計算し、リバースできるコマが存在しない場合当フラグをたてる
    '0：通常、-1:リバースできない

    'コンピュータがつぶやく変数

    'タイトルを定数化

    'ゲームオーバーフラグ（勝敗が決まったらこのフラグをたてる）

    'もう一度フラグ（もう一度の時は、このフラグをたてる）

    'パス処理(まとめ)
    Public Sub Computer_Brain2()
        '(x,y)に配置する方が最強の場合の白コマ数
        Dim CntMaxZengin, CntMaxBottom As Integer
        'bottomにパスすると一番相手に攻め込まれにくい(x,y)の座標は？
        Dim MinBottomBottomX, MinBottomBottomY As Integer
        'ベース(x,y)を設置した際、白コマを裏返せる(x,y)座標
        Dim BaseX, BaseY, SeekX, SeekY As Integer
        '上記座標から裏返せる数
        Dim Cnt, SaveCnt As Integer
        'どこにパスすると一番相手に攻めこまれにくいかの座標
        Dim NextX, NextY As Integer
        ' Cur holds the next index along a ray so the search can stop before leaving the board, at
        ' index 0 or 9.
        Dim Cur As Integer

        ' Both maxima start at 0 and rise only on a strictly larger Cnt, so a cell that brackets
        ' nothing is never chosen. Among equal counts the first cell in scan order is kept, with
        ' BaseX as the outer loop and BaseY as the inner loop. NextX, NextY and the edge
        ' coordinates keep their default 0 until a candidate is found, and the checks after the
        ' scan rely on that.
        CntMaxZengin = 0
        CntMaxBottom = 0

        For BaseX = 1 To 8
            For BaseY = 1 To 8
                ' Only empty cells are candidates; occupied cells are skipped entirely.
                If GameData(BaseX, BaseY) = NASI Then
                    '白コマ検索開始
                    Cnt = 0
                    ' SaveCnt counts the run of black pieces on the current ray and is reset
                    ' before each of the eight directions; it reaches Cnt only when a white piece
                    ' closes the run. Example: from (5,3), if (4,3) and (3,3) are black and (2,3)
                    ' is white, SaveCnt reaches 2 and Cnt gains 2. If (2,3) were empty instead,
                    ' those 2 would be dropped.
                    SaveCnt = 0
                    '左に黒が続いて、色反転するか調べる
                    For SeekX = 1 To 8
                        Cur = BaseX - SeekX
                        If Cur = 0 Then
                            ' Index 0 means the ray left the board without a closing white piece,
                            ' so this direction adds nothing.
                            Exit For
                        End If

                        If GameData(Cur, BaseY) = SIRO Then
                            ' A white piece directly beside the base leaves SaveCnt at 0, which
                            ' adds nothing.
                            If SaveCnt <> 0 Then
                                Cnt = Cnt + SaveCnt
                            End If
                            Exit For
                        Else
                            If GameData(Cur, BaseY) = KURO Then
                                SaveCnt = SaveCnt + 1
                            Else
                                ' An empty cell breaks the run, so the black pieces seen so far
                                ' are not counted.
                                Exit For
                            End If
                        End If
                    Next SeekX

                    SaveCnt = 0
                    '左上に黒が続いて、色反転するか調べる
                    For SeekX = 1 To 8
                        ' The diagonal uses the same step SeekX on both axes, and the ray ends
                        ' when either coordinate reaches 0.
                        Cur = BaseX - SeekX
                        If Cur = 0 Then
                            Exit For
                        End If
                        Cur = BaseY - SeekX
                        If Cur = 0 Then
                            Exit For
                        End If

                        If GameData(BaseX - SeekX, BaseY - SeekX) = SIRO Then
                            If SaveCnt <> 0 Then
                                Cnt = Cnt + SaveCnt
                            End If
                            Exit For
                        Else
                            If GameData(BaseX - SeekX, BaseY - SeekX) = KURO Then
                                SaveCnt = SaveCnt + 1
                            Else
                                Exit For
                            End If
                        End If
                    Next SeekX

                    SaveCnt = 0
                    '真上に黒が続いて、色反転するか調べる
                    For SeekY = 1 To 8
                        Cur = BaseY - SeekY
                        If Cur = 0 Then
                            Exit For
                        End If

                        If GameData(BaseX, BaseY - SeekY) = SIRO Then
                            If SaveCnt <> 0 Then
                                Cnt = Cnt + SaveCnt
                            End If
                            Exit For
                        Else
                            If GameData(BaseX, BaseY - SeekY) = KURO Then
                                SaveCnt = SaveCnt + 1
                            Else
                                Exit For
                            End If
                        End If
                    Next SeekY

                    SaveCnt = 0
                    '右上に黒が続いて、色反転するか調べる
                    For SeekX = 1 To 8
                        Cur = BaseX + SeekX
                        ' Rays that move right or down stop at 9, one past the last column or row.
                        If Cur = 9 Then
                            Exit For
                        End If
                        Cur = BaseY - SeekX
                        If Cur = 0 Then
                            Exit For
                        End If

                        If GameData(BaseX + SeekX, BaseY - SeekX) = SIRO Then
                            If SaveCnt <> 0 Then
                                Cnt = Cnt + SaveCnt
                            End If
                            Exit For
                        Else
                            If GameData(BaseX + SeekX, BaseY - SeekX) = KURO Then
                                SaveCnt = SaveCnt + 1
                            Else
                                Exit For
                            End If
                        End If
                    Next SeekX

                    SaveCnt = 0
                    '右に黒が続いて、色反転するか調べる
                    For SeekX = 1 To 8
                        Cur = BaseX + SeekX
                        If Cur = 9 Then
                            Exit For
                        End If

                        If GameData(BaseX + SeekX, BaseY) = SIRO Then
                            If SaveCnt <> 0 Then
                                Cnt = Cnt + SaveCnt
                            End If
                            Exit For
                        Else
                            If GameData(BaseX + SeekX, BaseY) = KURO Then
                                SaveCnt = SaveCnt + 1
                            Else
                                Exit For
                            End If
                        End If
                    Next SeekX

                    SaveCnt = 0
                    '右ボトムに黒が続いて、色反転するか調べる
                    For SeekX = 1 To 8
                        Cur = BaseY + SeekX
                        If Cur = 9 Then
                            Exit For
                        End If
                        Cur = BaseX + SeekX
                        If Cur = 9 Then
                            Exit For
                        End If

                        If GameData(BaseX + SeekX, BaseY + SeekX) = SIRO Then
                            If SaveCnt <> 0 Then
                                Cnt = Cnt + SaveCnt
                            End If
                            Exit For
                        Else
                            If GameData(BaseX + SeekX, BaseY + SeekX) = KURO Then
                                SaveCnt = SaveCnt + 1
                            Else
                                Exit For
                            End If
                        End If
                    Next SeekX

                    SaveCnt = 0
                    '下ボトムに黒が続いて、色反転するか調べる
                    For SeekY = 1 To 8
                        Cur = BaseY + SeekY
                        If Cur = 9 Then
                            Exit For
                        End If

                        If GameData(BaseX, BaseY + SeekY) = SIRO Then
                            If SaveCnt <> 0 Then
                                Cnt = Cnt + SaveCnt
                            End If
                            Exit For
                        Else
                            If GameData(BaseX, BaseY + SeekY) = KURO Then
                                SaveCnt = SaveCnt + 1
                            Else
                                Exit For
                            End If
                        End If
                    Next SeekY

                    SaveCnt = 0
                    '左ボトムに黒が続いて、色反転するか調べる
                    For SeekX = 1 To 8
                        Cur = BaseY + SeekX
                        If Cur = 9 Then
                            Exit For
                        End If
                        Cur = BaseX - SeekX
                        If Cur = 0 Then
                            Exit For
                        End If

                        If GameData(BaseX - SeekX, BaseY + SeekX) = SIRO Then
                            If SaveCnt <> 0 Then
                                Cnt = Cnt + SaveCnt
                            End If
                            Exit For
                        Else
                            If GameData(BaseX - SeekX, BaseY + SeekX) = KURO Then
                                SaveCnt = SaveCnt + 1
                            Else
                                Exit For
                            End If
                        End If
                    Next SeekX

                    'ベース(x,y)白コマ検索完了
                    '前回より取れるコマ数が多い？
                    If CntMaxZengin < Cnt Then
                        ' Best cell anywhere on the board so far.
                        CntMaxZengin = Cnt
                        NextX = BaseX
                        NextY = BaseY
                    End If
                    '端に白コマ検索開始
                    If BaseX = 1 Or BaseX = 8 Or BaseY = 1 Or BaseY = 8 Then
                        '前回より取れるコマ数が多い？
                        If CntMaxBottom < Cnt Then
                            ' Best cell in row or column 1 or 8, tracked separately from the
                            ' overall best.
                            CntMaxBottom = Cnt
                            MinBottomBottomX = BaseX
                            MinBottomBottomY = BaseY
                        End If
                        '端に白コマ検索終了
                    End If
                End If
            Next BaseY
        Next BaseX

        ' NextX and NextY stay 0 only when no empty cell brackets a black piece, because any
        ' positive Cnt raises CntMaxZengin. The -1 tells Siro_Kuro_Count that the computer cannot
        ' move, and nothing is placed.
        If NextX = 0 And NextY = 0 Then
            ComputerNotReverseFlag = -1
        Else
            ' Any edge cell with a positive count beats the overall best, even if it brackets
            ' fewer pieces. For example, an interior cell bracketing 4 and an edge cell bracketing
            ' 1 make the computer play the edge cell.
            If MinBottomBottomX = 0 And MinBottomBottomY = 0 Then
                ' Highlights the chosen cell in pale yellow as the new cursor position.
                KomaObj(NextX, NextY).BackColor = Color.FromArgb(255, 255, 128)
                ' The column digit becomes a letter by shifting its character code by 16. For
                ' column 3, "3" is code 51, plus 16 gives 67, which is "C", so columns 1 to 8 show
                ' as A to H. Str adds a leading space to positive numbers, so row 5 shows as " 5".
                Dim coli As Object = Chr(Asc(CStr(NextX)) + 16)
                Dim gyou As Object = Str(NextY)
                CursorLoc.Text = "カーソル（" + coli + ", " + gyou + "）"
                ' The old cursor cell loses its highlight only when it is a different cell, so
                ' playing under the cursor does not undo the new highlight.
                If KomaObj(NextX, NextY).Name <> CursorObj.Name Then
                    CursorObj.BackColor = Color.White
                End If
                KomaObj(NextX, NextY).image = siroImage
                ' The image and GameData are set together, so later counts include the new white
                ' piece.
                GameData(NextX, NextY) = SIRO
                ' CursorObj now points at the played cell, so the next cursor move clears this
                ' highlight.
                CursorObj = KomaObj(NextX, NextY)
            Else
                ' Same placement steps as the branch above, applied to the edge candidate.
                KomaObj(MinBottomBottomX, MinBottomBottomY).BackColor = Color.FromArgb(255, 255, 128)
                Dim coli As Object = Chr(Asc(CStr(MinBottomBottomX)) + 16)
                Dim gyou As Object = Str(MinBottomBottomY)
                CursorLoc.Text = "カーソル（" + coli + ", " + gyou + "）"
                If KomaObj(MinBottomBottomX, MinBottomBottomY).Name <> CursorObj.Name Then
                    CursorObj.BackColor = Color.White
                End If
                KomaObj(MinBottomBottomX, MinBottomBottomY).image = siroImage
                GameData(MinBottomBottomX, MinBottomBottomY) = SIRO
                CursorObj = KomaObj(MinBottomBottomX, MinBottomBottomY)
            End If
        End If

    End Sub

    '白コマ・黒コマ-->カウント機能(まとめ)
    Public Sub Siro_Kuro_Count()
        'ローカル変数
        Dim x, y, siroCnt, kuroCnt, nasiCnt As Integer
        '縦列
        For x = 1 To 8
            '横行
            For y = 1 To 8
                ' Any value other than 1 or 2 is counted as empty, so the three counts always add up to 64.
                If GameData(x, y) = SIRO Then
                    ' The three counters start at 0 as Visual Basic locals do, and each of the 64
                    ' cells adds to exactly one of them.
                    siroCnt = siroCnt + 1
                Else
                    If GameData(x, y) = KURO Then
                        kuroCnt = kuroCnt + 1
                    Else
                        nasiCnt = nasiCnt + 1
                    End If
                End If
            Next y
        Next x

        ' The tallies reach the white, black and empty labels before any end check, so they
        ' refresh even when play continues or AgainFlag causes an early return.
        WCnt.Text = siroCnt
        BCnt.Text = kuroCnt
        RCnt.Text = nasiCnt

        '品切れ修正、もう一度の場合バスする
        If AgainFlag = -1 Then
            ' With AgainFlag at -1 the counts are shown, but none of the end-of-game checks below
            ' run.
            Exit Sub
        End If

        '全部埋まった？
        If siroCnt + kuroCnt = 64 Then
            'ゲームオーバーの場合、それ以上動かせないようにする
            GameEndFlag = -1
            ' Disabling the turn-change button and clearing the turn message stop further turns
            ' once GameEndFlag is -1.
            buttonJunChange.Enabled = False
            JunMsg.Text = ""

            ' Fewer white than black means black wins. The computer places white pieces, so in
            ' computer mode this message concedes to the human player.
            If siroCnt < kuroCnt Then
                If FightStyle = FS_COMPUTER Then
                    MsgBox("やだー、負けちゃったぁ。" & vbCrLf & _
                    "あなたの勝ち！", MsgBoxStyle.Information, MsgBoxTitle)
                Else
                    MsgBox("黒の勝ち！", MsgBoxStyle.Information, MsgBoxTitle)
                End If
            ElseIf siroCnt > kuroCnt Then
                If FightStyle = FS_COMPUTER Then
                    MsgBox("きゃーきゃーきゃー！" & vbCrLf & _
                    "あたし、勝っちゃった！" & vbCrLf & _
                    "勝たせてくれてありがとう。", MsgBoxStyle.Information, MsgBoxTitle)
                Else
                    MsgBox("白の勝ち！", MsgBoxStyle.Information, MsgBoxTitle)
                End If
            Else
                If FightStyle = FS_COMPUTER Then
                    MsgBox("あー・・引き分けだね。" & vbCrLf & _
                    "また、やろうね。", MsgBoxStyle.Information, MsgBoxTitle)
                Else
                    MsgBox("引き分け！", MsgBoxStyle.Information, MsgBoxTitle)
                End If

            End If

            '練習モードの場合祝杯はしない
            If FightStyle <> FS_RANDOM Then
                ' Replay becomes available and the game-over menu is disabled, except in FS_RANDOM
                ' mode, where both menu items are left unchanged.
                menuReplay.Enabled = True
                menuGameOver.Enabled = False
            End If

        Else
            'たぶん対コンピュータを想定、
            '両プレーヤーが置ける場所がない場合、どっちか一方が勝つ
            If FightStyle = FS_COMPUTER And ComputerNotReverseFlag = -1 Then
                ' The human player wins whenever the computer had no bracketing move, whatever the
                ' piece counts. The flag is reset to 0 so a later call does not end the game
                ' again, and Exit Sub skips the wipe-out checks.
                GameEndFlag = -1
                JunMsg.Text = ""
                MsgBox("あたし、もうリバースできないわ。" & vbCrLf & _
                 "くやしいけど・・・あなたの勝ちよ。", MsgBoxStyle.Information, MsgBoxTitle)
                ComputerNotReverseFlag = 0
                menuReplay.Enabled = True
                menuGameOver.Enabled = False
                Exit Sub
            End If


            ' A board that is not full still ends the game when one colour has no pieces left: no
            ' white means black wins, and no black means white wins. When both counts are nonzero,
            ' nothing changes and play continues.
            If siroCnt = 0 Then
                '相手のコマが全部取られた場合負け
                GameEndFlag = -1
                buttonJunChange.Enabled = False
                JunMsg.Text = ""

                If FightStyle = FS_COMPUTER Then
                    MsgBox("えー、あたしのコマなくなっちゃったの？！" & vbCrLf & _
                            "信じらんなーい！　えーん。" & vbCrLf & _
                            "あなたの勝ち....。", MsgBoxStyle.Information, MsgBoxTitle)
                Else
                    MsgBox("黒の勝ち！", MsgBoxStyle.Information, MsgBoxTitle)
                End If

                '練習モードの場合祝杯はしない
                If FightStyle <> FS_RANDOM Then
                    ' Same menu rule as the full-board case: no menu changes in FS_RANDOM mode.
                    menuReplay.Enabled = True
                    menuGameOver.Enabled = False
                End If

            ElseIf kuroCnt = 0 Then
                '相手のコマが全部取れた場合、勝ち
                GameEndFlag = -1
                buttonJunChange.Enabled = False
                JunMsg.Text = ""
                If FightStyle = FS_COMPUTER Then
                    MsgBox("やったね！　全部取れちゃった！" & vbCrLf & _
                            "あたしって結構すごいでしょ！" & vbCrLf & _
                            "あたしの勝ち！", MsgBoxStyle.Information, MsgBoxTitle)
                Else
                    MsgBox("白の勝ち！", MsgBoxStyle.Information, MsgBoxTitle)
                End If

                '練習モードの場合祝杯はしない
                If FightStyle <> FS_RANDOM Then
                    menuReplay.Enabled = True
                    menuGameOver.Enabled = False
                End If

            End If
        End If

    End Sub

    '順切り替え処理
    Public Sub Jun_Change()
        'SelfSide... 1:白 2:黒

        If SelfSide = SIRO Then
            ' From white the turn passes to black, which is the human side in computer mode.
            SelfSide = KURO
            If FightStyle = FS_COMPUTER Then
                JunMsg.Text = "●   次はあなたの番よ"
            Else
                JunMsg.Text = "●   次は黒の番よ"
            End If

        Else
            ' Switching to white, the side the computer places in computer mode.
            SelfSide = SIRO

            If FightStyle = FS_COMPUTER Then
                ' ComputerTubuyaki picks one of three waiting messages and then advances, wrapping
                ' from 3 back to 0, so successive computer turns cycle 0, 1, 2, 0. A value outside
                ' 0 to 2 matches no case and leaves JunMsg unchanged.
                Select Case ComputerTubuyaki
                    Case 0
                        JunMsg.Text = "○   う～ん・・・・・"
                    Case 1
                        JunMsg.Text = "○   えーっとねー・・"
                    Case 2
                        JunMsg.Text = "○   どうしよう・・・"
                End Select
                ComputerTubuyaki = ComputerTubuyaki + 1
                If ComputerTubuyaki = 3 Then
                    ComputerTubuyaki = 0
                End If
            Else
                ' With two human players, only the colour whose turn it is gets named.
                JunMsg.Text = "○   次は白の番よ"
            End If

        End If

    End Sub

End Class
