''' <summary>
''' Opens the help, version and move-history dialogs from the main menu and checks their text and
''' how they close. Help and version are each opened twice, because OK disposes the dialog and the
''' second opening must still give a working one. The history dialog is read after two human moves.
''' </summary>
Public Class DialogTests

    <Fact>
    Public Sub HelpShowsItsTextAndOkClosesIt()
        Using f As osero.frmMain = OpenMain()
            ' The second round shows that the My.Forms default instance yields a new dialog after
            ' OK has disposed the first.
            For Each time As Integer In {1, 2}
                Assert.Empty(Menu(f.menuSetumei))
                Dim help As osero.DialogSetu = osero.My.MyProject.Forms.DialogSetu
                Assert.True(help.Visible)
                Assert.Contains("●○● あたしのつくったリバーシ ○●○", help.txtSetu.Text)
                Assert.Contains("■更新履歴", help.txtSetu.Text)
                help.SetuOK.PerformClick()
                Assert.True(help.IsDisposed)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub VersionShowsTheVersionAndOkClosesIt()
        Using f As osero.frmMain = OpenMain()
            For Each time As Integer In {1, 2}
                Assert.Empty(Menu(f.menuVersion))
                Dim ver As osero.DialogVer = osero.My.MyProject.Forms.DialogVer
                Assert.True(ver.Visible)
                Assert.Contains("あたしのつくったリバーシ Ver 3.5", ver.txtVer.Text)
                ver.VerOK.PerformClick()
                Assert.True(ver.IsDisposed)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub DataListsTheRecordedMovesInOrder()
        Using f As osero.frmMain = OpenMain()
            Assert.Empty(Menu(f.menuHuman))
            ' The data menu stays disabled until a move has been recorded.
            Assert.False(f.menuData.Enabled)
            PlayMoves(f, "D3 C3")
            Assert.True(f.menuData.Enabled)
            Assert.Empty(Menu(f.menuData))
            Dim hist As osero.DialogHist = osero.My.MyProject.Forms.DialogHist
            Assert.True(hist.Visible)
            ' The history dialog sits left of the main window; its right edge may reach at most 8
            ' pixels past the main window's left edge.
            Assert.True(hist.Right <= f.Left + 8)
            Assert.Equal("●（D, 3）" & Environment.NewLine & "○（C, 3）" & Environment.NewLine, hist.txtHist.Text)
            hist.Close()
        End Using
    End Sub

End Class
