''' <summary>
''' Tests placing stones by mouse and keyboard, the refusal of illegal squares, and how the turn
''' moves in random trial versus human play. AFTER_D3 and AFTER_D3_C3 are the boards expected after
''' black D3 and then white C3, shared by several tests. Random trial, the mode at startup, keeps
''' the turn with the same colour until the turn button is pressed, while human play passes it after
''' each legal move.
''' </summary>
Public Class PlayTests

    ''' <summary>
    ''' Black D3 flips D4.
    ''' </summary>
    Const AFTER_D3 As String = "--------/--------/---x----/---xx---/---xo---/--------/--------/--------"
    ''' <summary>
    ''' White C3 then flips D4 back along the diagonal to E5.
    ''' </summary>
    Const AFTER_D3_C3 As String = "--------/--------/--ox----/---ox---/---xo---/--------/--------/--------"

    <Fact>
    Public Sub MouseClickMovesTheCursorAndDoubleClickPlacesAndFlips()
        Using f As osero.frmMain = OpenMain()
            ' A single click only moves the cursor: the label shows D3, D3 turns yellow and A1
            ' goes back to white.
            Assert.Empty(Messages(Sub() Raise(f.Koma43, "OnClick", EventArgs.Empty)))
            Assert.Equal("カーソル（D, 3）", f.CursorLoc.Text)
            Assert.Equal(Color.FromArgb(255, 255, 128), f.Koma43.BackColor)
            Assert.Equal(Color.White, f.Koma11.BackColor)

            Assert.Empty(Place(f, "D3"))
            Assert.Equal(AFTER_D3, Board(f))
            ' One white, four black and 59 empty squares.
            Assert.Equal("1 4 59", Counts(f))
        End Using
    End Sub

    <Fact>
    Public Sub SquaresThatFlipNothingOrAreTakenAreRefused()
        Using f As osero.frmMain = OpenMain()
            ' At the start A1 flips nothing and D4 is already taken; neither attempt changes the
            ' board or the counts.
            Assert.Equal({"リバースできません"}, Place(f, "A1"))
            Assert.Equal({"すでにコマが置かれています"}, Place(f, "D4"))
            Assert.Equal(START, Board(f))
            Assert.Equal("2 2 60", Counts(f))
        End Using
    End Sub

    <Fact>
    Public Sub KeysMoveTheCursorAndShiftPlaces()
        Using f As osero.frmMain = OpenMain()
            Assert.Empty(Menu(f.menuHuman))
            ' A top-row digit changes the row and keeps the column, so 3 moves the cursor from A1
            ' to A3, and D then sets the column.
            Assert.Empty(Key(f, Keys.D3))
            Assert.Equal("カーソル（A, 3）", f.CursorLoc.Text)
            Assert.Empty(Key(f, Keys.D))
            Assert.Equal("カーソル（D, 3）", f.CursorLoc.Text)
            ' Shift places a stone at the cursor.
            Assert.Empty(Key(f, Keys.ShiftKey Or Keys.Shift))
            Assert.Equal(AFTER_D3, Board(f))

            ' NumPad3 moves the cursor to column C and keeps row 3.
            Assert.Empty(Key(f, Keys.NumPad3))
            Assert.Equal("カーソル（C, 3）", f.CursorLoc.Text)
            Assert.Empty(Key(f, Keys.ShiftKey Or Keys.Shift))
            Assert.Equal(AFTER_D3_C3, Board(f))
            ' A third Shift lands on the now occupied C3 and is refused.
            Assert.Equal({"すでにコマが置かれています"}, Key(f, Keys.ShiftKey Or Keys.Shift))
        End Using
    End Sub

    <Fact>
    Public Sub RandomTrialKeepsTheTurnUntilTheButtonPassesIt()
        Using f As osero.frmMain = OpenMain()
            Assert.Empty(Place(f, "D3"))
            ' In random trial the turn stays with black after D3.
            Assert.Equal("●   次は黒の番よ", f.JunMsg.Text)
            ' Data and resign stay disabled in random trial even after a move.
            Assert.False(f.menuData.Enabled)
            Assert.False(f.menuGameOver.Enabled)
            f.buttonJunChange.PerformClick()
            Assert.Equal("○   次は白の番よ", f.JunMsg.Text)
            Assert.Empty(Place(f, "C3"))
            Assert.Equal(AFTER_D3_C3, Board(f))

            ' 対戦の種類を変えると画面はクリアされる
            Assert.Empty(Menu(f.menuHuman))
            Assert.Equal(START, Board(f))
            ' The mode change also resets the counts.
            Assert.Equal("2 2 60", Counts(f))
        End Using
    End Sub

    <Fact>
    Public Sub HumanPlayPassesTheTurnAfterEachLegalMove()
        Using f As osero.frmMain = OpenMain()
            Assert.Empty(Menu(f.menuHuman))
            Assert.Equal("人間同士の対戦", f.FightName.Text)
            ' Human play disables the turn button, since turns pass on their own.
            Assert.False(f.buttonJunChange.Enabled)
            Assert.False(f.menuGameOver.Enabled)
            Assert.Empty(Place(f, "D3"))
            Assert.Equal("○   次は白の番よ", f.JunMsg.Text)
            ' Resigning becomes possible after the first move.
            Assert.True(f.menuGameOver.Enabled)
            ' An illegal square leaves the turn with white.
            Assert.Equal({"リバースできません"}, Place(f, "A1"))
            Assert.Equal("○   次は白の番よ", f.JunMsg.Text)
            Assert.Empty(Place(f, "C3"))
            Assert.Equal("●   次は黒の番よ", f.JunMsg.Text)
            Assert.Equal(AFTER_D3_C3, Board(f))
        End Using
    End Sub

End Class
