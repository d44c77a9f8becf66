' Shows the game's fixed help text in a dialog. The Load handler builds one long string by
' appending line after line, then puts it into the txtSetu text box. The OK handler sets an OK
' result and closes the form. The text is rebuilt on every load and nothing else is kept between
' openings.
Option Strict On
Option Explicit On

Imports System.Windows.Forms

Public Class DialogSetu

    ''' <summary>
    ''' Setting DialogResult to OK gives that value to a caller that opened the form with
    ''' ShowDialog. The explicit Close then ends the form however it was shown.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles SetuOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' This runs on every load, so the whole text is assembled again each time the dialog opens.
    ''' Edits to the wording only need to be made here.
    ''' </summary>
    Private Sub DialogSetu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The string starts empty so every line can be added with the same pattern. Each append
        ' starts with vbCrLf, which leaves one blank line at the very top of the text box.
        Dim strSetu As String = ""

        ' Headings and indents are laid out with full-width spaces rather than tabs. New lines
        ' should copy that spacing so they line up with the existing sections.
        strSetu += vbCrLf & "　　　　　　　　　　　　　　　　　 ●○● あたしのつくったリバーシ ○●○"
        ' A lone vbCrLf appended after a line that already started with one produces an empty
        ' line, which is how sections are separated throughout.
        strSetu += vbCrLf
        strSetu += vbCrLf & "　　　　　　　　　　　　　　　　　　　　　　 《ゲームの説明》"
        strSetu += vbCrLf
        ' The first section describes the three game types, each as a bullet line followed by more
        ' deeply indented explanation lines.
        strSetu += vbCrLf & "　■対戦の種類"
        strSetu += vbCrLf & "　　●ランダム試行"
        strSetu += vbCrLf & "　　　　別に必要ないのかもしれませんが作りました。同じ色のコマが続けて置けたりしてしまいますので、"
        strSetu += vbCrLf & "　　　　順番の切り替え（ゲーム盤の下の方にボタンがあります）が必要です。"
        strSetu += vbCrLf & "　　●コンピュータと対戦"
        strSetu += vbCrLf & "　　　　これこそゲームソフトらしい機能ですが、コンピュータがどうしようもなく弱いのが特徴です（笑）"
        strSetu += vbCrLf & "　　　　コンピュータに勝たせてあげるには、どうしたらいいかと考えながら、ゲームをすると楽しいかも。"
        strSetu += vbCrLf & "　　●人間同士の対戦"
        strSetu += vbCrLf & "　　　　お友達とかわりばんこにゲームを楽しんでください。"
        strSetu += vbCrLf
        ' The level section applies only to the computer game type, as its heading states.
        strSetu += vbCrLf & "　■レベル（※「コンピュータと対戦」のみの機能です）"
        strSetu += vbCrLf & "　　●レベル１"
        strSetu += vbCrLf & "　　　　今までのバージョンの「コンピュータと対戦」と同じものです。リバーシを少しでもやったことのある"
        strSetu += vbCrLf & "　　　　人なら、たぶん余裕で勝てると思います。"
        strSetu += vbCrLf & "　　●レベル２"
        strSetu += vbCrLf & "　　　　もっと強いのを作ろうと思ったのですが、今のところ、レベル１よりも弱いかも（苦笑）。処理が複雑"
        strSetu += vbCrLf & "　　　　になりすぎて、頭がうまく動きませんでした（涙）。気が向いたら、いつか再挑戦するつもりです。"
        strSetu += vbCrLf
        ' The game-history section covers replay, move data and resigning.
        strSetu += vbCrLf & "　■対戦履歴（※「コンピュータと対戦」および「人間同士の対戦」のみの機能です）"
        strSetu += vbCrLf & "　　●再現"
        strSetu += vbCrLf & "　　　　ゲーム終了後、そのゲームの対戦が再現できます。"
        strSetu += vbCrLf & "　　●データ"
        strSetu += vbCrLf & "　　　　黒がどのマスに置いたか、白がどのマスに置いたかを記録していきます。"
        strSetu += vbCrLf & "　　　　このデータは対戦中でも見ることができます。"
        strSetu += vbCrLf & "　　●投了"
        strSetu += vbCrLf & "　　　　対戦を終了します。ただし対戦履歴は保持されるので、この後「データ」や「再現」を見ることが"
        strSetu += vbCrLf & "　　　　できます。相手のコマが取れなくなったときに押してください。"
        strSetu += vbCrLf
        ' The keyboard and mouse instructions here are plain text. This dialog does not check that
        ' they match how the board actually reacts.
        strSetu += vbCrLf & "　■その他の説明"
        strSetu += vbCrLf & "　　(1)コマを置く方法は、マウスポインターをコマを置きたいマスにあわせてダブルクリックするか、"
        strSetu += vbCrLf & "　　　 1～8およびA～H（またはa～h）キーを押して、カーソルをコマを置きたいマスにもってきて、"
        strSetu += vbCrLf & "　　　 Shiftキーを押してください。"
        strSetu += vbCrLf & "　　(2)ゲームを最初からやり直したい場合は、右下の「画面クリア」ボタンを押してください。"
        strSetu += vbCrLf & "　　(3)対戦中に「対戦の種類」や「レベル」を変更すると、自動的に画面はクリアされます。"
        strSetu += vbCrLf & "　　(4)「コンピュータと対戦」でコンピュータがコマを置くのが少し遅いのは、時間稼ぎをしているためです。"
        strSetu += vbCrLf & "　　　 この時間稼ぎがないと、人間側がコマを置くやいなや、コンピュータもコマを置いてしまうため、"
        strSetu += vbCrLf & "　　　 何が何やらわからなくなってしまいそうなので。"
        strSetu += vbCrLf & "　　(5)その他何かわからないことがありましたら、ぽんまで以下のホームページよりご連絡ください。"
        strSetu += vbCrLf & "　　　　　http://www.homepage.example/"
        strSetu += vbCrLf
        ' The update history is listed newest first, each entry with wrapped continuation lines.
        strSetu += vbCrLf & "　■更新履歴"
        strSetu += vbCrLf & "　　・Ver3.5 － 2007年11月21日　ゲーム終了後に表示される勝敗メッセージすべてに「情報アイコン」を付"
        strSetu += vbCrLf & "　　　　　　　　加。「投了」選択時に表示されるメッセージのアイコンを「注意アイコン」から「情報アイ"
        strSetu += vbCrLf & "　　　　　　　　コン」に変更。「対戦の再現」終了時にメッセージを出すように変更。"
        strSetu += vbCrLf
        strSetu += vbCrLf & "　　・Ver3.4 － 2007年11月20日　「コンピュータと対戦」時、全部のコマが白、または、全部のコマが黒に"
        strSetu += vbCrLf & "　　　　　　　　なったとき、勝敗メッセージが表示された後、リバースできないことによる負けメッセージ"
        strSetu += vbCrLf & "　　　　　　　　も表示されてしまう不具合を修正。"
        strSetu += vbCrLf
        strSetu += vbCrLf & "　　・Ver3.3 － 2007年11月03日　「コンピュータと対戦」時、コンピュータの思考中に人間がカーソルを移"
        strSetu += vbCrLf & "　　　　　　　　動させると、その直後、コンピュータがカーソルのあるマスにコマを置いたとき、カーソルが"
        strSetu += vbCrLf & "　　　　　　　　消えてしまう不具合を修正。また対戦の再現中に人間がカーソルを移動させた場合も、その直"
        strSetu += vbCrLf & "　　　　　　　　後、カーソルのあるマスにコマが置かれたとき、カーソルが消えてしまう不具合を修正。メイ"
        strSetu += vbCrLf & "　　　　　　　　ン画面の初期表示位置をスクリーン中央に設定する。３つのダイアログボックスの初期表示位"
        strSetu += vbCrLf & "　　　　　　　　置は、メイン画面から見た相対位置が常に同じになるように設定。"
        strSetu += vbCrLf
        strSetu += vbCrLf & "　　・Ver3.2 － 2007年10月23日　「人間同士の対戦」の終了後、対戦の再現を行うと、再現の終了後にメニ"
        strSetu += vbCrLf & "　　　　　　　　ューの「レベル１」および「レベル２」が使用可能になってしまう不具合を修正。"
        strSetu += vbCrLf
        strSetu += vbCrLf & "　　・Ver3.1 － 2007年10月22日　どの対戦についても、６４マスがすべて埋まって勝負がついたとき、終了"
        strSetu += vbCrLf & "　　　　　　　　音とメッセージが２回出てしまう不具合を修正。また「コンピュータと対戦」において、６４"
        strSetu += vbCrLf & "　　　　　　　　マスがすべて埋まって勝負がついた後、対戦の再現を行うと、再現の終了後も、メニューの"
        strSetu += vbCrLf & "　　　　　　　　「レベル１」および「レベル２」が使用可能にならない不具合を修正。"
        strSetu += vbCrLf
        strSetu += vbCrLf & "　　・Ver3.0 － 2007年10月21日　メニューに「レベル」を追加し、今までの「コンピュータと対戦」の処理"
        strSetu += vbCrLf & "　　　　　　　　は「レベル１」で動作させる。「レベル２」には新しいコンピュータの思考処理を追加。"
        strSetu += vbCrLf & "　　　　　　　　対戦の再現中にコマを置こうとしたときのメッセージを修正。メニューの「対戦の種類」で、"
        strSetu += vbCrLf & "　　　　　　　　すでにチェックの入った項目をクリックしたとき、画面がクリアしてしまう不具合を修正。"
        strSetu += vbCrLf
        strSetu += vbCrLf & "　　・Ver2.1 － 2007年10月14日　「画面のクリア」ボタンをクリックした後、コマの数が初期値に戻らない"
        strSetu += vbCrLf & "　　　　　　　　不具合を修正。対戦の再現中に「画面のクリア」ボタンをクリックしても、「再現」は中止"
        strSetu += vbCrLf & "　　　　　　　　されず、おまけに画面が乱れる不具合を修正。メイン画面の最大化ボタンを使用不可にする。"
        strSetu += vbCrLf
        strSetu += vbCrLf & "　　・Ver2.0 － 2007年10月09日　Vistaパソコンに「Visual Basic 2005 Express Edition」を入れて、プログ"
        strSetu += vbCrLf & "　　　　　　　　ラムを移植してリニューアルしました。画面のデザインや操作に使うキーの種類を若干変更"
        strSetu += vbCrLf & "　　　　　　　　してます。マウス操作には変更はありません。"
        strSetu += vbCrLf
        strSetu += vbCrLf & "　　・Ver1.0 － 1996年12月26日　Windows95パソコンの「Visual Basic 4.0 Enterprise Edition」で作成"
        strSetu += vbCrLf
        ' A short summary of the game rules closes the text.
        strSetu += vbCrLf & "　■おまけ（リバーシのルール）"
        strSetu += vbCrLf & "　　・「黒」と「白」が、かわりばんこにコマを置いていきます"
        strSetu += vbCrLf & "　　・はさんだ相手のコマはひっくり返して、自分の色のコマにすることができます"
        strSetu += vbCrLf & "　　・相手のコマを一つもひっくり返せない場所に、コマを置くことはできません"
        strSetu += vbCrLf & "　　・相手のコマがひっくり返せるマスがなくなったら、その人は負けです"
        strSetu += vbCrLf & "　　・マス目がすべて埋まった時点で、コマの数が多いほうが勝ちです"

        ' The text box is filled once, after the full string is built. Each of the 89 appends
        ' above makes a new string.
        txtSetu.Text = strSetu

    End Sub

End Class
