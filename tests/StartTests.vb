''' <summary>
''' Checks the main window as it first opens (starting position, counts, cursor highlighted on A1,
''' random trial, black to move) and that the end menu closes and disposes it.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensWithTheStartingPosition()
        Using f As osero.frmMain = OpenMain()
            Assert.Equal(START, Board(f))
            Assert.Equal("2 2 60", Counts(f))
            Assert.Equal("カーソル（A, 1）", f.CursorLoc.Text)
            Assert.Equal(Color.FromArgb(255, 255, 128), f.Koma11.BackColor)
            Assert.Equal("ランダム試行", f.FightName.Text)
            Assert.Equal("●   次は黒の番よ", f.JunMsg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EndClosesTheMainWindow()
        Using f As osero.frmMain = OpenMain()
            Assert.Empty(Menu(f.menuEnd))
            Assert.True(f.IsDisposed)
        End Using
    End Sub

End Class
