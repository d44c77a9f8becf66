''' <summary>
''' Drives games to an end in three ways (a full board, one side losing all its stones, the computer
''' having no move) and by resigning from the menu. After each end, further placements give an
''' "ended" message, replay becomes available and resigning does not. The Friend move strings are
''' shared with HistoryTests.
''' </summary>
Public Class GameEndTests

    ''' <summary>
    ''' Ended message for human play; computer games get a longer variant that also names the level
    ''' menu.
    ''' </summary>
    Const ENDED_MSG As String = "ゲームは終了しています。ゲームを再開するには「画面のクリア」" & vbCrLf & "ボタンをクリックするか、「対戦の種類」を変更してください。"

    ' 人間同士で、どちらもパスせずに 60 手で盤面が埋まる対局（黒 36、白 28）
    Const FULL_GAME As String = "C4 C3 E6 C5 B3 F4 F3 F2 B5 B4 G3 D6 G2 B2 A4 F6 E7 D8 F1 F5 D3 D7 B1 A3 B6 B7 A6 C2 F7 C1 " &
                                "A1 G6 C7 D2 C6 A2 B8 G8 H7 E8 F8 D1 H8 A5 C8 H6 H5 G5 G7 E3 G4 A7 E1 H4 E2 A8 H3 G1 H1"

    ' 続けて黒が F7 に置くと白のコマがなくなる対局
    Friend Const WIPE_GAME As String = "C4 C3 C2 B2 A2 B4 F6 E6 A4 B3"
    ''' <summary>
    ''' Fifteen black stones and no white ones: 3+2+5+2+2+1 across rows 2 to 7.
    ''' </summary>
    Friend Const WIPE_BOARD As String = "--------/xxx-----/-xx-----/xxxxx---/---xx---/----xx--/-----x--/--------"

    <Fact>
    Public Sub AFullBoardEndsTheGameOnceWithTheWinner()
        Using f As osero.frmMain = OpenMain()
            Assert.Empty(Menu(f.menuHuman))
            ' FULL_GAME holds 59 moves, so H2 is the 60th and fills the last square.
            PlayMoves(f, FULL_GAME)
            Assert.Equal({"黒の勝ち！"}, Place(f, "H2"))
            Assert.Equal("xxxxxxxx/ooooxooo/oooooxox/ooooxoxx/ooooxxxx/oooxxxxx/ooxxxxxx/oxxxxxxx", Board(f))
            ' 28 + 36 = 64, no square left empty.
            Assert.Equal("28 36 0", Counts(f))
            ' The turn message is blanked once the game ends.
            Assert.Equal("", f.JunMsg.Text)
            Assert.True(f.menuReplay.Enabled)
            Assert.False(f.menuGameOver.Enabled)
            ' A1 is occupied, yet the ended message comes instead of the occupied-square one.
            Assert.Equal({ENDED_MSG}, Place(f, "A1"))
        End Using
    End Sub

    <Fact>
    Public Sub ASideWithNoStonesLosesBeforeTheBoardIsFull()
        Using f As osero.frmMain = OpenMain()
            Assert.Empty(Menu(f.menuHuman))
            PlayMoves(f, WIPE_GAME)
            Assert.Equal({"黒の勝ち！"}, Place(f, "F7"))
            Assert.Equal(WIPE_BOARD, Board(f))
            ' Black wins with 15 stones while 49 squares remain empty.
            Assert.Equal("0 15 49", Counts(f))
            Assert.Equal({ENDED_MSG}, Place(f, "H8"))
        End Using
    End Sub

    <Fact>
    Public Sub AComputerWithNoMoveLoses()
        Using f As osero.frmMain = OpenMain()
            Assert.Empty(Menu(f.menuComputer))
            ' Each black move is answered by one Timer1 tick; after D1 white has no legal square
            ' left.
            For Each cell As String In "C4 C2 D3 A1 B1".Split(" "c)
                Assert.Empty(Place(f, cell))
                Assert.Empty(Tick(f.Timer1))
            Next
            Assert.Empty(Place(f, "D1"))
            ' The loss is announced on the tick after D1, not on the placement itself.
            Assert.Equal({"あたし、もうリバースできないわ。" & vbCrLf & "くやしいけど・・・あなたの勝ちよ。"}, Tick(f.Timer1))
            Assert.Equal("xxxx----/-xx-----/--ooo---/--ooo---/--ooo---/--------/--------/--------", Board(f))
            ' A further tick stays silent, so the announcement appears only once.
            Assert.Empty(Tick(f.Timer1))
            Assert.Equal({"ゲームは終了しています。ゲームを再開するには" & vbCrLf & "「画面のクリア」ボタンをクリックするか、" & vbCrLf &
                          "「対戦の種類」または「レベル」を変更してください。"}, Place(f, "H8"))
        End Using
    End Sub

    <Fact>
    Public Sub ResigningAsksAndKeepsTheHistory()
        Using f As osero.frmMain = OpenMain()
            Assert.Empty(Menu(f.menuHuman))
            PlayMoves(f, "D3 C3")
            ' Cancel keeps the game going: resign stays enabled and replay stays disabled.
            Dim question As List(Of String) = Menu(f.menuGameOver, DialogResult.Cancel)
            Assert.Single(question)
            Assert.StartsWith("ゲームを終了します。", question(0))
            Assert.True(f.menuGameOver.Enabled)
            Assert.False(f.menuReplay.Enabled)

            ' Confirming yields exactly one message box and ends the game just as a finished board
            ' does.
            Assert.Single(Menu(f.menuGameOver, DialogResult.OK))
            Assert.Equal("", f.JunMsg.Text)
            Assert.True(f.menuReplay.Enabled)
            Assert.False(f.menuGameOver.Enabled)
            Assert.Equal({ENDED_MSG}, Place(f, "E6"))
            ' The move history survives resigning.
            Assert.Equal("●（D, 3）" & Environment.NewLine & "○（C, 3）" & Environment.NewLine, DataList(f))
        End Using
    End Sub

End Class
