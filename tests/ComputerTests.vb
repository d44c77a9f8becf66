''' <summary>
''' Checks the computer opponent: after each black move the test raises Timer1's Tick itself so
''' white answers, then reads the board from the square images. Level 1 is expected to pick the move
''' flipping the most stones, with ties settled by board position, while level 2 is expected to
''' prefer an edge square. Both tests rely on OpenMain having stopped the timers, so the computer
''' moves only when Tick is raised.
''' </summary>
Public Class ComputerTests

    ''' <summary>
    ''' Shown when black tries to move before the computer has answered, that is, before Timer1 has
    ''' ticked.
    ''' </summary>
    Const WAIT_MSG As String = "やだ、待ってよー。あたし、まだいってない！" & vbCrLf & "せっかちなんだから、もー。ぷんぷん！！"

    ' 黒を打ち、コンピュータ（白）の番を Timer1 の Tick で進める。
    Sub PlayAgainstComputer(ByVal f As osero.frmMain, ByVal blackMoves As String)
        ' Each cell must raise no message box when placed and none on the following tick; any
        ' message fails the assertion for that move.
        For Each cell As String In blackMoves.Split(" "c)
            Assert.Empty(Place(f, cell))
            Assert.Empty(Tick(f.Timer1))
        Next
    End Sub

    <Fact>
    Public Sub LevelOneAnswersOnTimer1WithTheMostFlips()
        Using f As osero.frmMain = OpenMain()
            Assert.False(f.menuLebel1.Enabled)
            Assert.Empty(Menu(f.menuComputer))
            Assert.Equal("コンピュータと対戦１", f.FightName.Text)
            Assert.True(f.menuLebel2.Enabled)
            Assert.Equal("●   次はあなたの番よ", f.JunMsg.Text)

            Assert.Empty(Place(f, "C4"))
            Assert.Equal("○   う～ん・・・・・", f.JunMsg.Text)
            Assert.Equal({WAIT_MSG}, Place(f, "C5"))
            Assert.Empty(Tick(f.Timer1))
            Assert.Equal("●   次はあなたの番よ", f.JunMsg.Text)
            ' White answered C4 at C3, flipping D4 back along the diagonal to E5.
            Assert.Equal("--------/--------/--o-----/--xox---/---xo---/--------/--------/--------", Board(f))

            ' 白は B2、次に C5 に置く（同数なら列、行の若い順で最初のマス）
            PlayAgainstComputer(f, "C2 A2")
            Assert.Equal("--------/xxx-----/--o-----/--oox---/--ooo---/--------/--------/--------", Board(f))

            Dim moves As String = DataList(f)
            ' Six records: black C4, white C3, black C2, white B2, black A2 and white C5, one line
            ' each.
            Assert.Equal(6, moves.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries).Length)
            Assert.EndsWith("○（C, 5）" & Environment.NewLine, moves)
        End Using
    End Sub

    <Fact>
    Public Sub LevelTwoTakesAnEdgeSquareFirst()
        Using f As osero.frmMain = OpenMain()
            Assert.Empty(Menu(f.menuComputer))
            ' One round at level 1 first, so the level change below must clear a board that is no
            ' longer the start.
            PlayAgainstComputer(f, "C4")
            ' レベルを変えると画面はクリアされる
            Assert.Empty(Menu(f.menuLebel2))
            Assert.Equal("コンピュータと対戦２", f.FightName.Text)
            ' White, black and remaining counts of the starting position.
            Assert.Equal("2 2 60", Counts(f))

            ' レベル１なら C5 のところ、レベル２は端の A1 を取る
            PlayAgainstComputer(f, "C4 C2 A2")
            Assert.Equal("o-------/xox-----/--o-----/--xox---/---xo---/--------/--------/--------", Board(f))

            ' Random trial disables both level menus, so levels only apply against the computer.
            Assert.Empty(Menu(f.menuRandom))
            Assert.False(f.menuLebel1.Enabled)
            Assert.False(f.menuLebel2.Enabled)
        End Using
    End Sub

End Class
