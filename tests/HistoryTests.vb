''' <summary>
''' Tests replaying a recorded game: StartReplay finishes the WIPE_GAME human game and chooses
''' replay, and the test then steps the replay by raising Timer2's Tick itself. Each tick puts back
''' one recorded move starting from the opening position, and the tick after the last move reports
''' the end and re-enables the menus. The clear button cancels a replay midway and starts a fresh
''' game.
''' </summary>
Public Class HistoryTests

    ' 人間同士の対局を終わらせて、再現を始める。
    Function StartReplay(ByVal f As osero.frmMain) As List(Of String)
        Assert.Empty(Menu(f.menuHuman))
        ' Ten moves plus F7 give eleven recorded moves, matching the eleven ticks of the replay
        ' test.
        PlayMoves(f, GameEndTests.WIPE_GAME)
        Assert.Equal({"黒の勝ち！"}, Place(f, "F7"))
        Return Menu(f.menuReplay)
    End Function

    <Fact>
    Public Sub ReplayPlaysTheRecordedGameMoveByMove()
        Using f As osero.frmMain = OpenMain()
            Assert.Empty(StartReplay(f))
            Assert.Equal("*** 対戦の再現中 ***", f.JunMsg.Text)
            ' Replay begins from the starting position, not from the final board.
            Assert.Equal(START, Board(f))
            For Each item As ToolStripMenuItem In {f.menuRandom, f.menuComputer, f.menuHuman, f.menuReplay}
                Assert.False(item.Enabled)
            Next
            Assert.Equal({"ゲームは終了しています。ゲームを再開するには" & vbCrLf & "「画面のクリア」ボタンをクリックしてください。"}, Place(f, "E6"))

            Assert.Empty(Tick(f.Timer2))
            Assert.Equal("--------/--------/--------/--xxx---/---xo---/--------/--------/--------", Board(f))
            Assert.Empty(Tick(f.Timer2))
            Assert.Equal("--------/--------/--o-----/--xox---/---xo---/--------/--------/--------", Board(f))
            ' Ticks 3 to 11 replay the remaining nine moves, eleven in all.
            For i As Integer = 3 To 11
                Assert.Empty(Tick(f.Timer2))
            Next
            Assert.Equal(GameEndTests.WIPE_BOARD, Board(f))

            ' The twelfth tick finds no move left and reports that the replay is over.
            Assert.Equal({"対戦の再現が終了しました"}, Tick(f.Timer2))
            Assert.Equal("", f.JunMsg.Text)
            For Each item As ToolStripMenuItem In {f.menuRandom, f.menuComputer, f.menuHuman, f.menuReplay}
                Assert.True(item.Enabled)
            Next
            Assert.False(f.menuLebel1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ClearStartsANewGameAndCancelsAReplay()
        Using f As osero.frmMain = OpenMain()
            Assert.Empty(StartReplay(f))
            Assert.Empty(Tick(f.Timer2))
            ' Clear is clicked after one replay tick, while the replay is still running.
            f.buttonGamenClear.PerformClick()
            Assert.Equal(START, Board(f))
            Assert.Equal("2 2 60", Counts(f))
            Assert.Equal("●   次は黒の番よ", f.JunMsg.Text)
            For Each item As ToolStripMenuItem In {f.menuRandom, f.menuComputer, f.menuHuman}
                Assert.True(item.Enabled)
            Next
            ' Replay is not offered after clearing, since no game has ended.
            Assert.False(f.menuReplay.Enabled)
            Assert.False(f.menuLebel2.Enabled)
            ' Another Timer2 tick leaves the start untouched, so clearing stopped the replay.
            Assert.Empty(Tick(f.Timer2))
            Assert.Equal(START, Board(f))
            Assert.Empty(Place(f, "D3"))
            ' The turn passes to white after D3, so the human play chosen before the replay is
            ' still in force; random trial would keep black.
            Assert.Equal("○   次は白の番よ", f.JunMsg.Text)
        End Using
    End Sub

End Class
