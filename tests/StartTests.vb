Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensWithTheStartingPosition()
        Dim f As osero.frmMain = OpenMain()
        Try
            Assert.Equal("--------/--------/--------/---ox---/---xo---/--------/--------/--------", Board(f))
            Assert.Equal("2 2 60", Counts(f))
            Assert.Equal("カーソル（A, 1）", f.CursorLoc.Text)
            Assert.Equal(Color.FromArgb(255, 255, 128), f.Koma11.BackColor)
            Assert.Equal("ランダム試行", f.FightName.Text)
            Assert.Equal("●   次は黒の番よ", f.JunMsg.Text)
        Finally
            f.Close()
        End Try
    End Sub

End Class
