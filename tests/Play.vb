Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' テストから frmMain を、利用者と同じようにマウス・キー・メニュー・タイマーで操作する。
''' </summary>
Friend Module Play

    ' 始めの盤面（Board の形）
    Friend Const START As String = "--------/--------/--------/---ox---/---xo---/--------/--------/--------"

    ' プログラムの起動（My.Application の OnCreateMainForm）と同じ既定インスタンスを開く。
    ' タイマーは止めておき、Tick はテストが自分で送る。
    Function OpenMain() As osero.frmMain
        ' xunit が Mono で作る AppDomain は BaseDirectory の末尾に / が付かない。プログラムを
        ' 起動したときと同じく末尾に / を付けて、画像（kuro.gif など）が実行ファイルの横から読めるようにする。
        Dim setup As AppDomainSetup = CType(GetType(AppDomain).GetProperty("SetupInformationNoCopy", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(AppDomain.CurrentDomain), AppDomainSetup)
        ' The check keeps repeated calls from adding another slash.
        If Not setup.ApplicationBase.EndsWith("/") Then setup.ApplicationBase &= "/"
        ' The default instance from My.Forms: once a test's Using disposes it, the next access
        ' creates a new form, so each test starts from a fresh window.
        Dim f As osero.frmMain = osero.My.MyProject.Forms.frmMain
        ' Stopped before Show so that Tick handlers run only when a test calls Tick.
        f.Timer1.Stop()
        f.Timer2.Stop()
        f.Show()
        ' Lets the messages queued by Show be handled before the test reads any control.
        Application.DoEvents()
        Return f
    End Function

    ' action の間に出たメッセージボックスの本文を集め、answer で閉じる。
    Function Messages(ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim seen As New List(Of String)
        ' Keeps each box from being recorded twice when the timer fires again before that box has
        ' closed.
        Dim answered As New HashSet(Of Form)
        ' A Windows Forms timer ticks on the UI thread, so its ticks are pumped by the modal loop
        ' of any message box opened inside action, which is how boxes are found while action is
        ' blocked.
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   ' Matching depends on the internal type name and private field
                                   ' of the Windows Forms implementation in use.
                                   If box.GetType().Name = "MessageBoxForm" AndAlso answered.Add(box) Then
                                       seen.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                                       ' Setting DialogResult on a modal form closes it, and the
                                       ' MessageBox call inside action returns answer.
                                       box.DialogResult = answer
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            ' Runs even when action fails an assertion, so the timer cannot answer boxes in later
            ' tests.
            t.Stop()
            t.Dispose()
        End Try
        Return seen
    End Function

    ' コントロールの保護されたイベント発生メソッド（OnClick など）を呼ぶ。
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        ' Calling the protected OnX method runs the control's handlers as a real event would, with
        ' no mouse, focus or running timer needed.
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {e})
    End Sub

    ' "D3" のマス（Koma43）
    Function Square(ByVal f As osero.frmMain, ByVal cell As String) As PictureBox
        ' "D3" gives Asc("D") 68 - 64 = 4, so "Koma43", column then row; only direct children of
        ' Game are searched.
        Return CType(f.Game.Controls.Find("Koma" & (Asc(cell(0)) - 64) & cell(1), False)(0), PictureBox)
    End Function

    ' マウスでクリックしてからダブルクリックする。出たメッセージを返す。
    Function Place(ByVal f As osero.frmMain, ByVal cell As String) As List(Of String)
        Dim koma As PictureBox = Square(f, cell)
        Return Messages(Sub()
                            ' The click moves the cursor and the double click places, in the same
                            ' order as a real mouse.
                            Raise(koma, "OnClick", EventArgs.Empty)
                            Raise(koma, "OnDoubleClick", EventArgs.Empty)
                        End Sub)
    End Function

    ' 一手ずつ打つ。メッセージが出たらそこで失敗にする。
    Sub PlayMoves(ByVal f As osero.frmMain, ByVal cells As String)
        For Each cell As String In cells.Split(" "c)
            Assert.Empty(Place(f, cell))
        Next
    End Sub

    Function Key(ByVal f As osero.frmMain, ByVal k As Keys) As List(Of String)
        ' Modifiers travel inside k, as in ShiftKey Or Shift.
        Return Messages(Sub() Raise(f, "OnKeyDown", New KeyEventArgs(k)))
    End Function

    Function Tick(ByVal t As Timer, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        ' Runs the Tick handler once, synchronously, even though OpenMain stopped the timer.
        Return Messages(Sub() Raise(t, "OnTick", EventArgs.Empty), answer)
    End Function

    Function Menu(ByVal item As ToolStripMenuItem, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        Return Messages(Sub() item.PerformClick(), answer)
    End Function

    ' データ を開いて手の一覧を読み、閉じる。
    Function DataList(ByVal f As osero.frmMain) As String
        ' Opening the data menu must raise no message box.
        Assert.Empty(Menu(f.menuData))
        Dim hist As osero.DialogHist = osero.My.MyProject.Forms.DialogHist
        Dim text As String = hist.txtHist.Text
        hist.Close()
        Return text
    End Function

    ' 盤面を画面の絵から読む。行ごとに A～H、x は黒（真っ黒）、o は白（灰色）、- は空き（緑）。
    Function Board(ByVal f As osero.frmMain) As String
        Dim rows As New List(Of String)
        For r As Integer = 1 To 8
            Dim line As String = ""
            For c As Integer = 1 To 8
                ' One pixel at (14, 14) of each square's bitmap is sampled; black is tested first
                ' because pure black also has equal channels and would otherwise read as white.
                Dim p As Color = CType(Square(f, Chr(64 + c) & r).Image, Bitmap).GetPixel(14, 14)
                line &= If(p.R = 0 AndAlso p.G = 0 AndAlso p.B = 0, "x", If(p.R = p.G AndAlso p.G = p.B, "o", "-"))
            Next
            rows.Add(line)
        Next
        ' Eight rows, top row first, each eight characters from A to H, joined by "/".
        Return String.Join("/", rows)
    End Function

    ' 白、黒、残りの表示
    Function Counts(ByVal f As osero.frmMain) As String
        ' The starting position reads "2 2 60".
        Return f.WCnt.Text & " " & f.BCnt.Text & " " & f.RCnt.Text
    End Function

End Module
