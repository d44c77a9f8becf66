' Implements piece flipping for an 8×8 reversi-style board and a one-step greedy computer move,
' keeping the board data in GameData and the on-screen pieces in KomaObj, both indexed 1 to 8 on
' each axis. Check_and_Reverse reads the target square from CursorObj's name, walks all eight
' directions, and flips each run of opposing pieces that is closed by one of MySide's pieces, in
' both arrays. If nothing flips, it reports that the move is not possible and clears the square.
' Computer_Brain1 plays SIRO: it counts how many KURO pieces every empty square would flip, places
' a piece on the best square and moves CursorObj there, so a later Check_and_Reverse works on that
' square. When no square flips anything, it sets ComputerNotReverseFlag instead, and in computer
' mode that flag makes Check_and_Reverse return False at once.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '===ゲーム用グローバル
    'ファイルのパスをいれる

    'カーソル

    '駒のオブジェクト

    '盤面状態を記録

    '対戦形式

    'コンピュータの反則フラグ

    '=======ゲームシステム関連======
    'ゲームの決着フラグ

    'ゲームの再戦フラグ

    'リバース判定
    Public Function Check_and_Reverse(ByVal MySide As Integer)

        'ゲームが終わっている場合
        'は処理せず、そのまま帰る
        If GameEndFlag = True And AgainFlag = 0 Then
            ' The board is left untouched when the game is over and AgainFlag is 0. Any nonzero
            ' AgainFlag lets the check run even after the game has ended.
            Return False
        End If

        'コンピュータの反則アクション
        If FightStyle = FS_COMPUTER Then
            ' Once Computer_Brain1 has set this flag, every call in computer mode fails here
            ' before any square is read, whichever side MySide names.
            If ComputerNotReverseFlag = True Then
                Return False
            End If
        End If

        '=====ひっくり返すアクション処理=====

        'ひっくり返す判定
        Dim reverseFlag As Integer = 0

        'チェックするコマの色
        Dim CheckSide As Integer

        ' CheckSide is the colour that can be captured. Any MySide other than 1 is treated as side
        ' 2, with flips drawn using kuroImage.
        If MySide = SIRO Then
            CheckSide = KURO
        Else
            CheckSide = SIRO
        End If

        'カーソルの場所を算出
        Dim TempX As Integer = Microsoft.VisualBasic.Mid(CursorObj.name, 5, 1)
        ' The column is the fifth character of CursorObj's name and the row is the sixth. Each is
        ' a single character that is converted implicitly from the string Mid returns, so
        ' coordinates above 9 cannot be expressed.
        Dim TempY As Integer = Microsoft.VisualBasic.Mid(CursorObj.name, 6, 1)

        '配列番号を求める
        'カーソルの中身
        Dim checkLocX As Integer
        Dim checkLocY As Integer

        'カウンター
        Dim i As Integer

        'ひっくり返すかチェックするフラグ
        Dim Flag_ReverseCheck As Integer = 0

        'カーソルを移動した場所について判定
        '上方向
        checkLocX = TempX
        ' Each direction starts again from the cursor square. The flip loop moves checkLocX and
        ' checkLocY, so every later direction resets them in the same way.
        checkLocY = TempY
        ' Upward means X decreases. The loop counts consecutive CheckSide pieces, and the run is
        ' captured only if a MySide piece closes it. Example with MySide = SIRO and the cursor at
        ' (5,4): (4,4) is KURO so the count is 1, (3,4) is KURO so the count is 2, and (2,4) is
        ' SIRO, so (4,4) and (3,4) become SIRO.
        For i = 1 To 8
            '盤面外をチェックしているかchk
            Dim nextLocX As Integer = checkLocX - i
            ' Index 0 lies past the edge. The start is always between 1 and 8, so this exit fires
            ' before i runs out, and GameData is never read at 0 or 9.
            If nextLocX = 0 Then
                Exit For
            End If
            If GameData(nextLocX, checkLocY) = MySide Then
                ' A nonzero count is treated as True. An own piece right next to the cursor gives
                ' a count of 0, so it flips nothing and just ends this direction.
                If Flag_ReverseCheck Then
                    Dim counter As Integer
                    For counter = 1 To Flag_ReverseCheck
                        ' The flip loop steps out from the cursor one square per pass, so exactly
                        ' the counted run is rewritten and the closing piece is not. The Exit For
                        ' that follows means the shifted checkLocX is not read again in this
                        ' direction.
                        checkLocX = checkLocX - 1

                        If MySide = SIRO Then
                            KomaObj(checkLocX, checkLocY).image = siroImage
                        Else
                            KomaObj(checkLocX, checkLocY).image = kuroImage
                        End If

                        ' The image and the data value are changed together so that the screen and
                        ' GameData stay in step.
                        GameData(checkLocX, checkLocY) = MySide
                    Next
                    ' Assigning True to an Integer stores -1. The value is only compared with
                    ' False (0) at the end.
                    reverseFlag = True
                End If
                Exit For
            Else
                ' An empty square, or any value other than the two sides, ends the direction
                ' without flipping, and any count gathered so far is dropped.
                If GameData(nextLocX, checkLocY) = CheckSide Then
                    Flag_ReverseCheck = Flag_ReverseCheck + 1
                Else
                    Exit For
                End If
            End If
        Next

        '左上
        Flag_ReverseCheck = 0
        ' Both the run count and the origin are reset here. Otherwise the previous direction's
        ' count or its shifted origin would carry into this one.
        checkLocX = TempX
        checkLocY = TempY
        ' Up-left means both X and Y decrease, and reaching 0 on either axis ends the walk.
        For i = 1 To 8
            '盤面外をチェックしているかchk
            Dim nextLocX As Integer = checkLocX - i
            If nextLocX = 0 Then
                Exit For
            End If

            Dim nextLocY As Integer = checkLocY - i
            If nextLocY = 0 Then
                Exit For
            End If

            If GameData(nextLocX, nextLocY) = MySide Then
                If Flag_ReverseCheck Then
                    Dim counter As Integer
                    For counter = 1 To Flag_ReverseCheck
                        checkLocX = checkLocX - 1
                        checkLocY = checkLocY - 1

                        If MySide = SIRO Then
                            KomaObj(checkLocX, checkLocY).image = siroImage
                        Else
                            KomaObj(checkLocX, checkLocY).image = kuroImage
                        End If

                        GameData(checkLocX, checkLocY) = MySide
                    Next
                    reverseFlag = True
                End If
                Exit For
            Else
                If GameData(nextLocX, nextLocY) = CheckSide Then
                    Flag_ReverseCheck = Flag_ReverseCheck + 1
                Else
                    Exit For
                End If
            End If
        Next

        '左
        Flag_ReverseCheck = 0
        checkLocX = TempX
        checkLocY = TempY
        ' Left means only Y decreases.
        For i = 1 To 8
            '盤面外をチェックしているかchk
            Dim nextLocY As Integer = checkLocY - i
            If nextLocY = 0 Then
                Exit For
            End If

            If GameData(checkLocX, nextLocY) = MySide Then
                If Flag_ReverseCheck Then
                    Dim counter As Integer
                    For counter = 1 To Flag_ReverseCheck
                        checkLocY = checkLocY - 1

                        If MySide = SIRO Then
                            KomaObj(checkLocX, checkLocY).image = siroImage
                        Else
                            KomaObj(checkLocX, checkLocY).image = kuroImage
                        End If

                        GameData(checkLocX, checkLocY) = MySide
                    Next
                    reverseFlag = True
                End If
                Exit For
            Else
                If GameData(checkLocX, nextLocY) = CheckSide Then
                    Flag_ReverseCheck = Flag_ReverseCheck + 1
                Else
                    Exit For
                End If
            End If
        Next

        '右上
        Flag_ReverseCheck = 0
        checkLocX = TempX
        checkLocY = TempY
        ' Up-right means X increases and Y decreases. The value 9 is one past the far edge.
        For i = 1 To 8
            '盤面外をチェックしているかchk
            Dim nextLocX As Integer = checkLocX + i
            If nextLocX = 9 Then
                Exit For
            End If

            Dim nextLocY As Integer = checkLocY - i
            If nextLocY = 0 Then
                Exit For
            End If

            If GameData(nextLocX, nextLocY) = MySide Then
                If Flag_ReverseCheck Then
                    Dim counter As Integer
                    For counter = 1 To Flag_ReverseCheck
                        checkLocX = checkLocX + 1
                        checkLocY = checkLocY - 1

                        If MySide = SIRO Then
                            KomaObj(checkLocX, checkLocY).image = siroImage
                        Else
                            KomaObj(checkLocX, checkLocY).image = kuroImage
                        End If

                        GameData(checkLocX, checkLocY) = MySide
                    Next
                    reverseFlag = True
                End If
                Exit For
            Else
                If GameData(nextLocX, nextLocY) = CheckSide Then
                    Flag_ReverseCheck = Flag_ReverseCheck + 1
                Else
                    Exit For
                End If
            End If
        Next

        'したひだりは X:-1 Y:+1

        '右
        Flag_ReverseCheck = 0
        ' Right means only X increases.
        checkLocX = TempX
        checkLocY = TempY
        For i = 1 To 8
            '盤面外をチェックしているかchk
            Dim nextLocX As Integer = checkLocX + i
            If nextLocX = 9 Then
                Exit For
            End If

            If GameData(nextLocX, checkLocY) = MySide Then
                If Flag_ReverseCheck Then
                    Dim counter As Integer
                    For counter = 1 To Flag_ReverseCheck
                        checkLocX = checkLocX + 1

                        If MySide = SIRO Then
                            KomaObj(checkLocX, checkLocY).image = siroImage
                        Else
                            KomaObj(checkLocX, checkLocY).image = kuroImage
                        End If

                        GameData(checkLocX, checkLocY) = MySide
                    Next
                    reverseFlag = True
                End If
                Exit For
            Else
                If GameData(nextLocX, checkLocY) = CheckSide Then
                    Flag_ReverseCheck = Flag_ReverseCheck + 1
                Else
                    Exit For
                End If
            End If
        Next

        '右下
        Flag_ReverseCheck = 0
        checkLocX = TempX
        checkLocY = TempY
        ' Down-right means both X and Y increase, and reaching 9 on either axis ends the walk.
        For i = 1 To 8
            '盤面外をチェックしているかchk
            Dim nextLocX As Integer = checkLocX + i
            If nextLocX = 9 Then
                Exit For
            End If

            Dim nextLocY As Integer = checkLocY + i
            If nextLocY = 9 Then
                Exit For
            End If

            If GameData(nextLocX, nextLocY) = MySide Then
                If Flag_ReverseCheck Then
                    Dim counter As Integer
                    For counter = 1 To Flag_ReverseCheck
                        checkLocX = checkLocX + 1
                        checkLocY = checkLocY + 1

                        If MySide = SIRO Then
                            KomaObj(checkLocX, checkLocY).image = siroImage
                        Else
                            KomaObj(checkLocX, checkLocY).image = kuroImage
                        End If

                        GameData(checkLocX, checkLocY) = MySide
                    Next
                    reverseFlag = True
                End If
                Exit For
            Else
                If GameData(nextLocX, nextLocY) = CheckSide Then
                    Flag_ReverseCheck = Flag_ReverseCheck + 1
                Else
                    Exit For
                End If
            End If
        Next


        '下
        Flag_ReverseCheck = 0
        checkLocX = TempX
        checkLocY = TempY
        ' Down means only Y increases.
        For i = 1 To 8
            '盤面外をチェックしているかchk
            Dim nextLocY As Integer = checkLocY + i
            If nextLocY = 9 Then
                Exit For
            End If
            If GameData(checkLocX, nextLocY) = MySide Then
                If Flag_ReverseCheck Then
                    Dim counter As Integer
                    For counter = 1 To Flag_ReverseCheck
                        checkLocY = checkLocY + 1

                        If MySide = SIRO Then
                            KomaObj(checkLocX, checkLocY).image = siroImage
                        Else
                            KomaObj(checkLocX, checkLocY).image = kuroImage
                        End If

                        GameData(checkLocX, checkLocY) = MySide
                    Next
                    reverseFlag = True
                End If
                Exit For
            Else
                If GameData(checkLocX, nextLocY) = CheckSide Then
                    Flag_ReverseCheck = Flag_ReverseCheck + 1
                Else
                    Exit For
                End If
            End If
        Next

        '左下
        Flag_ReverseCheck = 0
        checkLocX = TempX
        checkLocY = TempY
        ' Down-left means X decreases and Y increases. This is the eighth direction.
        For i = 1 To 8
            '盤面外をチェックしているかchk
            Dim nextLocX As Integer = checkLocX - i
            If nextLocX = 0 Then
                Exit For
            End If
            Dim nextLocY As Integer = checkLocY + i
            If nextLocY = 9 Then
                Exit For
            End If

            If GameData(nextLocX, nextLocY) = MySide Then
                If Flag_ReverseCheck Then
                    Dim counter As Integer
                    For counter = 1 To Flag_ReverseCheck
                        checkLocX = checkLocX - 1
                        checkLocY = checkLocY + 1

                        If MySide = SIRO Then
                            KomaObj(checkLocX, checkLocY).image = siroImage
                        Else
                            KomaObj(checkLocX, checkLocY).image = kuroImage
                        End If

                        GameData(checkLocX, checkLocY) = MySide
                    Next
                    reverseFlag = True
                End If
                Exit For
            Else
                If GameData(nextLocX, nextLocY) = CheckSide Then
                    Flag_ReverseCheck = Flag_ReverseCheck + 1
                Else
                    Exit For
                End If
            End If
        Next

        ' reverseFlag stays 0 only when no direction flipped anything. Flips from several
        ' directions all happen within the same call.
        If reverseFlag = False Then
            ' If the game has ended but AgainFlag let the call through, no message is shown and
            ' the square is not cleared.
            If GameEndFlag = False Then
                MsgBox("リバースできません", MsgBoxStyle.Exclamation, MsgBoxTitle)
                ' The cursor square is set back to empty in both the image and GameData, so a move
                ' that flips nothing leaves no piece behind.
                KomaObj(TempX, TempY).image = nasiImage
                GameData(TempX, TempY) = NASI
            End If
            ' The function has no As clause, so these Boolean results are returned as Object.
            Return False
        Else
            Return True
        End If

    End Function

    'コンピュータの思考1レベル
    Public Sub Computer_Brain1()

        Dim i As Integer

        Dim j As Integer

        '反転マスの数
        Dim hanten As Integer
        ' hanten is the total for the current square, summed over all directions. hantens is the
        ' run length in the direction being scanned.
        Dim hantens As Integer

        'おかなければいけない場所
        Dim KomaX As Integer
        ' These stay 0 unless some square beats hantenMax. Because 0 is never a board index, (0,0)
        ' means that no move was found.
        Dim KomaY As Integer

        '最高反転数
        Dim hantenMax As Integer = 0

        'カウンター
        Dim k As Integer

        '縦x
        For i = 1 To 8

            '横y
            For j = 1 To 8

                'すべてのマス目をv0.5ぐらいに
                If GameData(i, j) = NASI Then

                    '反転数初期化
                    hanten = 0

                    '各マス目に対して、
                    '周囲8マスをチェック
                    '反転可能なマスが見つかったら、反転数加算

                    Dim xloc As Integer
                    ' Only empty squares are scored. For each one, every direction is scanned in
                    ' the same way Check_and_Reverse scans with MySide = SIRO.
                    Dim yloc As Integer

                    '上
                    hantens = 0
                    ' Upward means X decreases. KURO pieces build the run and SIRO closes it.
                    ' Example for the empty square (6,3): (5,3) is KURO, (4,3) is KURO and (3,3)
                    ' is SIRO, so 2 is added to hanten.
                    For k = 1 To 8
                        xloc = i - k
                        '盤面外なのは見るに値しない
                        '(ex. a1のとき、x0,y1 など)
                        If xloc = 0 Then
                            Exit For
                        End If

                        ' A closing SIRO adds the run only if at least one KURO came before it. A
                        ' SIRO right next to the square adds 0.
                        If GameData(xloc, j) = SIRO Then
                            'ここに取れば相手の駒を引っくり返せる
                            '手持ち数あればそれぷらすする
                            If hantens Then
                                hanten = hanten + hantens
                            End If
                            Exit For
                        ElseIf GameData(xloc, j) = KURO Then
                            ' This only counts the piece. Nothing is changed on the board while
                            ' scoring.
                            hantens = hantens + 1
                        Else
                            '自分しか探索しないので相手はそこ探索してない
                            Exit For
                        End If
                    Next

                    '左上
                    hantens = 0
                    ' Up-left means both X and Y decrease, and reaching 0 on either axis ends the
                    ' scan.
                    For k = 1 To 8
                        xloc = i - k
                        '盤面外なのは見るに値しない
                        '(ex. a1のとき、x0,y1 など)
                        If xloc = 0 Then
                            Exit For
                        End If

                        yloc = j - k
                        '盤面外なのは見るに値しない
                        '(ex. a1のとき、x0,y1 など)
                        If yloc = 0 Then
                            Exit For
                        End If

                        If GameData(xloc, yloc) = SIRO Then
                            'ここに取れば相手の駒を引っくり返せる
                            '手持ち数あればそれぷらすする
                            If hantens Then
                                hanten = hanten + hantens
                            End If
                            Exit For
                        ElseIf GameData(xloc, yloc) = KURO Then
                            hantens = hantens + 1
                        Else
                            '自分しか探索しないので相手はそこ探索してない
                            Exit For
                        End If
                    Next

                    '左
                    hantens = 0
                    ' Left means only Y decreases.
                    For k = 1 To 8
                        yloc = j - k
                        '盤面外なのは見るに値しない
                        '(ex. a1のとき、x0,y1 など)
                        If yloc = 0 Then
                            Exit For
                        End If

                        If GameData(i, yloc) = SIRO Then
                            'ここに取れば相手の駒を引っくり返せる
                            '手持ち数あればそれぷらすする
                            If hantens Then
                                hanten = hanten + hantens
                            End If
                            Exit For
                        ElseIf GameData(i, yloc) = KURO Then
                            hantens = hantens + 1
                        Else
                            '自分しか探索しないので相手はそこ探索してない
                            Exit For
                        End If
                    Next

                    '右上
                    hantens = 0
                    ' Up-right means X increases and Y decreases. The value 9 is past the edge.
                    For k = 1 To 8
                        xloc = i + k
                        '盤面外なのは見るに値しない
                        '(ex. a1のとき、x0,y1 など)
                        If xloc = 9 Then
                            Exit For
                        End If

                        yloc = j - k
                        '盤面外なのは見るに値しない
                        '(ex. a1のとき、x0,y1 など)
                        If yloc = 0 Then
                            Exit For
                        End If

                        If GameData(xloc, yloc) = SIRO Then
                            'ここに取れば相手の駒を引っくり返せる
                            '手持ち数あればそれぷらすする
                            If hantens Then
                                hanten = hanten + hantens
                            End If
                            Exit For
                        ElseIf GameData(xloc, yloc) = KURO Then
                            hantens = hantens + 1
                        Else
                            '自分しか探索しないので相手はそこ探索してない
                            Exit For
                        End If
                    Next

                    '右
                    hantens = 0
                    ' Right means only X increases.
                    For k = 1 To 8
                        xloc = i + k
                        '盤面外なのは見るに値しない
                        '(ex. a1のとき、x0,y1 など)
                        If xloc = 9 Then
                            Exit For
                        End If

                        If GameData(xloc, j) = SIRO Then
                            'ここに取れば相手の駒を引っくり返せる
                            '手持ち数あればそれぷらすする
                            If hantens Then
                                hanten = hanten + hantens
                            End If
                            Exit For
                        ElseIf GameData(xloc, j) = KURO Then
                            hantens = hantens + 1
                        Else
                            '自分しか探索しないので相手はそこ探索してない
                            Exit For
                        End If
                    Next

                    '右下
                    hantens = 0
                    ' Down-right means both X and Y increase.
                    For k = 1 To 8
                        xloc = i + k
                        '盤面外なのは見るに値しない
                        '(ex. a1のとき、x0,y1 など)
                        If xloc = 9 Then
                            Exit For
                        End If

                        yloc = j + k
                        '盤面外なのは見るに値しない
                        '(ex. a1のとき、x0,y1 など)
                        If yloc = 9 Then
                            Exit For
                        End If

                        If GameData(xloc, yloc) = SIRO Then
                            'ここに取れば相手の駒を引っくり返せる
                            '手持ち数あればそれぷらすする
                            If hantens Then
                                hanten = hanten + hantens
                            End If
                            Exit For
                        ElseIf GameData(xloc, yloc) = KURO Then
                            hantens = hantens + 1
                        Else
                            '自分しか探索しないので相手はそこ探索してない
                            Exit For
                        End If
                    Next

                    '下
                    hantens = 0
                    ' Down means only Y increases.
                    For k = 1 To 8

                        yloc = j + k
                        '盤面外なのは見るに値しない
                        '(ex. a1のとき、x0,y1 など)
                        If yloc = 9 Then
                            Exit For
                        End If

                        If GameData(i, yloc) = SIRO Then
                            'ここに取れば相手の駒を引っくり返せる
                            '手持ち数あればそれぷらすする
                            If hantens Then
                                hanten = hanten + hantens
                            End If
                            Exit For
                        ElseIf GameData(i, yloc) = KURO Then
                            hantens = hantens + 1
                        Else
                            '自分しか探索しないので相手はそこ探索してない
                            Exit For
                        End If
                    Next

                    '左下
                    hantens = 0
                    ' Down-left means X decreases and Y increases. This completes the eight
                    ' directions for this square.
                    For k = 1 To 8
                        xloc = i - k
                        '盤面外なのは見るに値しない
                        '(ex. a1のとき、x0,y1 など)
                        If xloc = 0 Then
                            Exit For
                        End If

                        yloc = j + k
                        '盤面外なのは見るに値しない
                        '(ex. a1のとき、x0,y1 など)
                        If yloc = 9 Then
                            Exit For
                        End If

                        If GameData(xloc, yloc) = SIRO Then
                            'ここに取れば相手の駒を引っくり返せる
                            '手持ち数あればそれぷらすする
                            If hantens Then
                                hanten = hanten + hantens
                            End If
                            Exit For
                        ElseIf GameData(xloc, yloc) = KURO Then
                            hantens = hantens + 1
                        Else
                            '自分しか探索しないので相手はそこ探索してない
                            Exit For
                        End If
                    Next

                    'もし最大以上の場所が見つかったら、書き換え
                    If hantenMax < hanten Then
                        ' The strict comparison means a tie keeps the square found first in scan
                        ' order (i, then j). For example, if (3,4) and (5,6) both flip 2, (3,4) is
                        ' chosen. Because hantenMax starts at 0, a square that flips nothing can
                        ' never be picked.
                        hantenMax = hanten
                        KomaX = i
                        KomaY = j
                    End If

                End If

            Next

        Next

        ' No empty square flips anything. The board, the cursor and the label are left as they
        ' were, and the flag set here makes Check_and_Reverse return False in computer mode.
        If KomaX = 0 And KomaY = 0 Then
            ComputerNotReverseFlag = True
            Exit Sub
        End If

        ' The chosen square is highlighted as the new cursor.
        KomaObj(KomaX, KomaY).BackColor = Color.FromArgb(255, 255, 128)
        ' Asc takes the first character of the number written as a string, and adding 16 turns
        ' digits into letters. For example, 5 becomes "5", which is code 53, plus 16 gives 69,
        ' which is "E", so columns 1 to 8 show as A to H. Str puts a leading space before the
        ' positive row, for example " 4".
        CursorLoc.Text = "カーソル（" + Chr(Asc(KomaX) + 16) + ", " + Str(KomaY) + "）"
        '以前カーソルがあった駒を元に戻す
        If KomaObj(KomaX, KomaY).Name <> CursorObj.Name Then
            CursorObj.BackColor = Color.White
        End If

        ' Only the placed piece is written here. The flips are left to Check_and_Reverse, which
        ' recomputes them from GameData.
        KomaObj(KomaX, KomaY).image = siroImage
        ' Check_and_Reverse takes its square from CursorObj's name, so the cursor assignment just
        ' after this line is what points it at the chosen square.
        GameData(KomaX, KomaY) = SIRO

        'カーソルの位置を移動
        CursorObj = KomaObj(KomaX, KomaY)

    End Sub

End Class
