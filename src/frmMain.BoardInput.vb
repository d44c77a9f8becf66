' Handles board input for the reversi board, where each cell is a label named KomaXY, with X as
' the column digit and Y as the row digit. A single click moves the yellow cursor highlight and
' updates the cursor text. A double click places the player's piece on the clicked cell. On the
' keyboard, digit keys change the row, letter and numpad keys change the column, and Shift places
' a piece on the cursor cell. Both placement paths share CursorObj, GameData, GameEndFlag,
' MyReverseFinishedFlag, Te and HistoryData, and they run the same sequence: end and turn guards,
' an empty-cell check, the write, Check_and_Reverse, recording, counting, then Jun_Change.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used as the caption of every message box in this file.
    ''' </summary>
    Private Const MsgBoxTitle As String = "あたしのつくったリバーシ"

#Region "カーソルの置かれた場所（LABELに置き換え）"
    ''' <summary>
    ''' sender is typed Object, so name and BackColor are resolved at run time through late binding.
    ''' </summary>
    Private Sub Koma_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
             Koma11.Click, Koma21.Click, Koma31.Click, Koma41.Click, Koma51.Click, _
             Koma61.Click, Koma71.Click, Koma81.Click, Koma12.Click, Koma22.Click, _
             Koma32.Click, Koma42.Click, Koma52.Click, Koma62.Click, Koma72.Click, _
             Koma82.Click, Koma13.Click, Koma23.Click, Koma33.Click, Koma43.Click, _
             Koma53.Click, Koma63.Click, Koma73.Click, Koma83.Click, Koma14.Click, _
             Koma24.Click, Koma34.Click, Koma44.Click, Koma54.Click, Koma64.Click, _
             Koma74.Click, Koma84.Click, Koma15.Click, Koma25.Click, Koma35.Click, _
             Koma45.Click, Koma55.Click, Koma65.Click, Koma75.Click, Koma85.Click, _
             Koma16.Click, Koma26.Click, Koma36.Click, Koma46.Click, Koma56.Click, _
             Koma66.Click, Koma76.Click, Koma86.Click, Koma17.Click, Koma27.Click, _
             Koma37.Click, Koma47.Click, Koma57.Click, Koma67.Click, Koma77.Click, _
             Koma87.Click, Koma18.Click, Koma28.Click, Koma38.Click, Koma48.Click, _
             Koma58.Click, Koma68.Click, Koma78.Click, Koma88.Click


        ' Clicking the cell that is already the cursor does nothing; otherwise the new cell would
        ' be turned yellow and then straight back to white.
        If CursorObj.name <> sender.name Then
            sender.BackColor = Color.FromArgb(255, 255, 128)
            CursorObj.BackColor = Color.White
            Dim a, b
            ' Adding 16 to a digit's character code gives a letter, '1' (49) becomes 'A' (65); for
            ' example, Koma35 shows as "C, 5".
            a = Chr(Asc(Mid(sender.name, 5, 1)) + 16)
            b = Mid(sender.name, 6, 1)
            CursorLoc.Text = "カーソル（" + a + ", " + b + "）"
            CursorObj = sender
        End If

    End Sub

    ''' <summary>
    ''' Places SelfSide's piece on the double-clicked cell, using the same steps as the Shift key in
    ''' frmMain_KeyDown.
    ''' </summary>
    Private Sub Koma_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
               Koma11.DoubleClick, Koma21.DoubleClick, Koma31.DoubleClick, Koma41.DoubleClick, Koma51.DoubleClick, _
               Koma61.DoubleClick, Koma71.DoubleClick, Koma81.DoubleClick, Koma12.DoubleClick, Koma22.DoubleClick, _
               Koma32.DoubleClick, Koma42.DoubleClick, Koma52.DoubleClick, Koma62.DoubleClick, Koma72.DoubleClick, _
               Koma82.DoubleClick, Koma13.DoubleClick, Koma23.DoubleClick, Koma33.DoubleClick, Koma43.DoubleClick, _
               Koma53.DoubleClick, Koma63.DoubleClick, Koma73.DoubleClick, Koma83.DoubleClick, Koma14.DoubleClick, _
               Koma24.DoubleClick, Koma34.DoubleClick, Koma44.DoubleClick, Koma54.DoubleClick, Koma64.DoubleClick, _
               Koma74.DoubleClick, Koma84.DoubleClick, Koma15.DoubleClick, Koma25.DoubleClick, Koma35.DoubleClick, _
               Koma45.DoubleClick, Koma55.DoubleClick, Koma65.DoubleClick, Koma75.DoubleClick, Koma85.DoubleClick, _
               Koma16.DoubleClick, Koma26.DoubleClick, Koma36.DoubleClick, Koma46.DoubleClick, Koma56.DoubleClick, _
               Koma66.DoubleClick, Koma76.DoubleClick, Koma86.DoubleClick, Koma17.DoubleClick, Koma27.DoubleClick, _
               Koma37.DoubleClick, Koma47.DoubleClick, Koma57.DoubleClick, Koma67.DoubleClick, Koma77.DoubleClick, _
               Koma87.DoubleClick, Koma18.DoubleClick, Koma28.DoubleClick, Koma38.DoubleClick, Koma48.DoubleClick, _
               Koma58.DoubleClick, Koma68.DoubleClick, Koma78.DoubleClick, Koma88.DoubleClick

        ' GameEndFlag = -1 means the game is over; the wording of the message depends on AgainFlag
        ' and FightStyle, and nothing is placed.
        If GameEndFlag = -1 Then
            If AgainFlag = -1 Then
                MsgBox("ゲームは終了しています。ゲームを再開するには" + vbCrLf + _
                "「画面のクリア」ボタンをクリックしてください。", MsgBoxStyle.Exclamation, MsgBoxTitle)
            ElseIf FightStyle = FS_COMPUTER Then
                MsgBox("ゲームは終了しています。ゲームを再開するには" + vbCrLf + "「画面のクリア」ボタンをクリックするか、" + vbCrLf + _
                "「対戦の種類」または「レベル」を変更してください。", MsgBoxStyle.Exclamation, MsgBoxTitle)
            Else
                MsgBox("ゲームは終了しています。ゲームを再開するには「画面のクリア」" + vbCrLf + _
                "ボタンをクリックするか、「対戦の種類」を変更してください。", MsgBoxStyle.Exclamation, MsgBoxTitle)
            End If
            Exit Sub
        End If
        ' Against the computer, a -1 left in MyReverseFinishedFlag from the player's last move
        ' blocks input until that flag changes.
        If FightStyle = FS_COMPUTER And MyReverseFinishedFlag = -1 Then
            MsgBox("やだ、待ってよー。あたし、まだいってない！" + vbCrLf + "せっかちなんだから、もー。ぷんぷん！！", MsgBoxStyle.Exclamation, MsgBoxTitle)
            Exit Sub
        End If
        sender.BackColor = Color.FromArgb(255, 255, 128)
        Dim A, B
        ' A is the column digit and B the row digit, taken from the label name, for example "3"
        ' and "5" from Koma35; CInt turns them into GameData indexes.
        A = Mid(sender.name, 5, 1)
        B = Mid(sender.name, 6, 1)

        ' Only an empty (NASI) cell can take a piece; an occupied cell only shows a message.
        If GameData(CInt(A), CInt(B)) = NASI Then

            If SelfSide = KURO Then
                sender.image = kuroImage
            ElseIf SelfSide = SIRO Then
                sender.image = siroImage
            End If

            ' The board array is updated before Check_and_Reverse(SelfSide) is called.
            GameData(CInt(A), CInt(B)) = SelfSide

            CursorObj = sender 'カーソルオブジェクトを更新

            ''''''''''''''''''''''可能ならばひっくり返す''''''''''''''''''

            MyReverseFinishedFlag = Check_and_Reverse(SelfSide)

            ' Moves are recorded only when Check_and_Reverse returns -1, and never in the
            ' random trial. Te is incremented first, so HistoryData(0) is never written.
            If MyReverseFinishedFlag = -1 And Not FightStyle = FS_RANDOM Then
                Te = Te + 1
                HistoryData(Te).Col = CInt(A)
                HistoryData(Te).Row = CInt(B)
                ' The first recorded move enables the data and game-over menus.
                If Te = 1 Then
                    menuData.Enabled = True
                    menuGameOver.Enabled = True
                End If
            End If

            ' The piece count runs after every placement on an empty cell, whether or not the move
            ' was recorded.
            Siro_Kuro_Count()
            If (FightStyle = FS_HUMAN Or FightStyle = FS_COMPUTER) Then
                ' The turn passes only after a move that returned -1, and only when GameEndFlag,
                ' read after the count, is still 0.
                If MyReverseFinishedFlag = -1 And GameEndFlag = 0 Then
                    Jun_Change()
                End If
            End If

        Else
            ' Reached when the clicked cell already holds a piece.
            MsgBox("すでにコマが置かれています", MsgBoxStyle.Exclamation, MsgBoxTitle)
        End If

    End Sub

    ''' <summary>
    ''' Keys act on the cell in CursorObj; its column and row digits are read from the label name.
    ''' </summary>
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim 現在のX As Object = Mid(CursorObj.name, 5, 1)
        Dim 現在のY As Object = Mid(CursorObj.name, 6, 1)

        '1キーから8キー
        If Keys.D1 <= e.KeyCode And e.KeyCode <= Keys.D8 Then
            ' Keys.D1 is 49, so subtracting 48 maps D1 to D8 onto rows 1 to 8; pressing D3 gives
            ' "3".
            Dim 変更後のY As String = CStr(e.KeyCode - 48)

            ' The new cell is highlighted before the old one is cleared, so pressing the current
            ' row would leave the cursor white; this check prevents that.
            If 現在のY <> 変更後のY Then
                KomaObj(現在のX, Str(変更後のY)).BackColor = Color.FromArgb(255, 255, 128)
                CursorObj.BackColor = Color.White

                ' The column digit becomes its letter (+16), for example "2" becomes "B", for the
                ' status text.
                Dim X As Object = Chr(Asc(現在のX) + 16)

                CursorLoc.Text = "カーソル（" + X + ", " + 変更後のY + "）"
                CursorObj = KomaObj(現在のX, Str(変更後のY))
            End If

            'aキーからhキー
        ElseIf Keys.A <= e.KeyCode And e.KeyCode <= Keys.H Then
            ' Keys.A is 65, so A to H map to columns 1 to 8; pressing C gives "3".
            Dim 変更後のX As String = CStr(e.KeyCode - 64)

            If 現在のX <> 変更後のX Then
                KomaObj(Str(変更後のX), 現在のY).BackColor = Color.FromArgb(255, 255, 128)
                CursorObj.BackColor = Color.White

                ' Column "3" gives character code 51 + 16 = 67, which is 'C'.
                Dim X As Object = Chr(Asc(変更後のX) + 16)

                CursorLoc.Text = "カーソル（" + X + ", " + 現在のY + "）"
                CursorObj = KomaObj(Str(変更後のX), 現在のY)
            End If

            'テンキーの1キーからテンキーの8キー
        ElseIf Keys.NumPad1 <= e.KeyCode And e.KeyCode <= Keys.NumPad8 Then
            ' Keys.NumPad1 is 97, so subtracting 96 gives 1 to 8; numpad keys change the column,
            ' like the letter keys.
            Dim 変更後のX As String = CStr(e.KeyCode - 96)

            If 現在のX <> 変更後のX Then
                KomaObj(Str(変更後のX), 現在のY).BackColor = Color.FromArgb(255, 255, 128)
                CursorObj.BackColor = Color.White

                Dim X As Object = Chr(Asc(変更後のX) + 16)

                CursorLoc.Text = "カーソル（" + X + ", " + 現在のY + "）"
                CursorObj = KomaObj(Str(変更後のX), 現在のY)
            End If

            '決定キー（Shift）
        ElseIf e.KeyCode = Keys.ShiftKey Then
            ' Shift runs the same end-of-game and computer-turn guards as Koma_DoubleClick before
            ' placing a piece.
            If GameEndFlag = -1 Then
                If AgainFlag = -1 Then
                    MsgBox("ゲームは終了しています。ゲームを再開するには" + vbCrLf + _
                    "「画面のクリア」ボタンをクリックしてください。", MsgBoxStyle.Exclamation, MsgBoxTitle)
                ElseIf FightStyle = FS_COMPUTER Then
                    MsgBox("ゲームは終了しています。ゲームを再開するには" + vbCrLf + "「画面のクリア」ボタンをクリックするか、" + vbCrLf + _
                    "「対戦の種類」または「レベル」を変更してください。", MsgBoxStyle.Exclamation, MsgBoxTitle)
                Else
                    MsgBox("ゲームは終了しています。ゲームを再開するには「画面のクリア」" + vbCrLf + _
                    "ボタンをクリックするか、「対戦の種類」を変更してください。", MsgBoxStyle.Exclamation, MsgBoxTitle)
                End If
                Exit Sub
            End If
            If FightStyle = FS_COMPUTER And MyReverseFinishedFlag = -1 Then
                MsgBox("やだ、待ってよー。あたし、まだいってない！" + vbCrLf + "せっかちなんだから、もー。ぷんぷん！！", MsgBoxStyle.Exclamation, MsgBoxTitle)
                Exit Sub
            End If

            ' The target is the cursor cell, not a clicked label, so CursorObj needs no update
            ' here.
            Dim X As Object = Mid(CursorObj.name, 5, 1)
            Dim Y As Object = Mid(CursorObj.name, 6, 1)

            ' As with a double click, only an empty cell is filled.
            If GameData(CInt(X), CInt(Y)) = NASI Then
                If SelfSide = KURO Then
                    CursorObj.image = kuroImage
                ElseIf SelfSide = SIRO Then
                    CursorObj.image = siroImage
                End If

                GameData(CInt(X), CInt(Y)) = SelfSide

                ''''''''''''''''''''''可能ならばひっくり返す''''''''''''''''''

                MyReverseFinishedFlag = Check_and_Reverse(SelfSide)

                ' Recording follows the same rule as in Koma_DoubleClick: Te is incremented first,
                ' and the cursor cell's column and row are stored.
                If MyReverseFinishedFlag = -1 And Not FightStyle = FS_RANDOM Then
                    Te = Te + 1
                    HistoryData(Te).Col = CInt(X)
                    HistoryData(Te).Row = CInt(Y)
                    If Te = 1 Then
                        menuData.Enabled = True
                        menuGameOver.Enabled = True
                    End If
                End If

                ' The counting and turn-change steps match the double-click path, so both input
                ' methods leave the same state.
                Siro_Kuro_Count()
                If (FightStyle = FS_HUMAN Or FightStyle = FS_COMPUTER) Then
                    If MyReverseFinishedFlag = -1 And GameEndFlag = 0 Then
                        Jun_Change()
                    End If
                End If

            Else
                MsgBox("すでにコマが置かれています", MsgBoxStyle.Exclamation, MsgBoxTitle)
            End If
        End If
    End Sub
#End Region

End Class
