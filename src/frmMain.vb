' Declares the main game window's controls, its game constants and its state fields, and handles
' the window's construction and disposal. The constructor creates the controls through
' InitializeComponent before any other code in the class can use them. Dispose releases the
' designer's component container and then the base form. The board is kept in two parallel
' 10-by-10 arrays: one holds display objects and the other holds an integer code for each cell,
' using the NASI/SIRO/KURO values.
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents menuFightStyle As ToolStripMenuItem
    Friend WithEvents menuHistory As ToolStripMenuItem
    Friend WithEvents menuComputer As ToolStripMenuItem
    Friend WithEvents menuHuman As ToolStripMenuItem
    Friend WithEvents menuReplay As ToolStripMenuItem
    Friend WithEvents menuData As ToolStripMenuItem
    Friend WithEvents menuHelp As ToolStripMenuItem
    Friend WithEvents menuSetumei As ToolStripMenuItem
    Friend WithEvents menuVersion As ToolStripMenuItem
    Friend WithEvents Game As TableLayoutPanel
    Friend WithEvents buttonJunChange As Button
    Friend WithEvents buttonGamenClear As Button
    Friend WithEvents JunMsg As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer
    Friend WithEvents FightName As Label
    Friend WithEvents WLbl As Label
    Friend WithEvents BLbl As Label
    Friend WithEvents RLbl As Label
    Friend WithEvents WCnt As Label
    Friend WithEvents BCnt As Label
    Friend WithEvents RCnt As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents CursorLoc As Label
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents menuEnd As ToolStripMenuItem
    ''' <summary>
    ''' These are declared WithEvents, so other parts of this partial class can attach handlers to
    ''' them with Handles clauses.
    ''' </summary>
    Friend WithEvents Koma11 As PictureBox
    Friend WithEvents Koma21 As PictureBox
    Friend WithEvents Koma31 As PictureBox
    Friend WithEvents Koma41 As PictureBox
    Friend WithEvents Koma61 As PictureBox
    Friend WithEvents Koma71 As PictureBox
    Friend WithEvents Koma81 As PictureBox
    Friend WithEvents Koma12 As PictureBox
    Friend WithEvents Koma22 As PictureBox
    Friend WithEvents Koma32 As PictureBox
    Friend WithEvents Koma42 As PictureBox
    Friend WithEvents Koma52 As PictureBox
    Friend WithEvents Koma62 As PictureBox
    Friend WithEvents Koma72 As PictureBox
    Friend WithEvents Koma82 As PictureBox
    Friend WithEvents Koma13 As PictureBox
    Friend WithEvents Koma23 As PictureBox
    Friend WithEvents Koma33 As PictureBox
    Friend WithEvents Koma43 As PictureBox
    Friend WithEvents Koma53 As PictureBox
    Friend WithEvents Koma63 As PictureBox
    Friend WithEvents Koma73 As PictureBox
    Friend WithEvents Koma68 As PictureBox
    Friend WithEvents Koma78 As PictureBox
    Friend WithEvents Koma88 As PictureBox
    Friend WithEvents Koma51 As PictureBox
    Friend WithEvents menuRandom As ToolStripMenuItem
    Friend WithEvents menuGameOver As ToolStripMenuItem
    Friend WithEvents menuLevel As ToolStripMenuItem
    Friend WithEvents menuLebel1 As ToolStripMenuItem
    Friend WithEvents menuLebel2 As ToolStripMenuItem

	'ゲーム環境定数
	Const NASI As Integer = 0 ' 0 =置いてない
	''' <summary>
	''' The three cell codes must stay distinct, because GameData stores exactly one of them per
	''' cell and 0 is the empty value.
	''' </summary>
	Const SIRO As Integer = 1 ' 1 =白
	Const KURO As Integer = 2  ' 2 =黒

	''' <summary>
	''' These are the valid values compared against FightStyle.
	''' </summary>
	Const FS_RANDOM As Integer = 1   'ランダム対戦
	Const FS_COMPUTER As Integer = 2 'コンピューターと対戦
	Const FS_HUMAN As Integer = 3    '人同士で対戦

	''' <summary>
	''' Only levels 1 and 2 have named constants here, even though the FightLevel comment lists six
	''' levels.
	''' </summary>
	Const FL_LEVEL1 As Integer = 1   '弱い
	Const FL_LEVEL2 As Integer = 2   '少々強い

	'********************************************************************************
	'メンバー変数
	'********************************************************************************
	Private GamePath As String  'ゲーム実行パス
	''' <summary>
	''' Each cell state has a file path and a loaded Image, so cells can be drawn without reloading
	''' the file.
	''' </summary>
	Private kuroPath As String  'くろ画像パス
	Private siroPath As String  'しろ画像パス
	Private nasiPath As String  'なし画像パス
	Private kuroImage As Image  'くろ画像
	Private siroImage As Image  'しろ画像
	Private nasiImage As Image  'なし画像

	''' <summary>
	''' Declared As Object, so member access on it is late-bound and only checked at run time.
	''' </summary>
	Private CursorObj As Object
	''' <summary>
	''' A VB array bound of 9 gives indices 0 to 9, which is 10 by 10 or 100 slots.
	''' </summary>
	Private KomaObj(9, 9) As Object
	Private GameData(9, 9) As Integer

	'ゲーム開始時に設定する項目
	Private SelfSide As Integer    ' 1 =白(後手)  2 =黒(先手)
	Private FightStyle As Integer  '1:ランダム対戦 2:コンピューターと対戦 3:人同士対戦
	Private FightLevel As Integer  '1:初級 2:中級 3:上級 4:名人級 5: 達人級 6:超達人級

	'フラグ類
	Private MyReverseFinishedFlag As Integer     ' 1:コマを裏返しがが完了したかのフラグ
	''' <summary>
	''' Only 1 and 0 are given meanings for this flag.
	''' </summary>
	Private ComputerNotReverseFlag As Integer    ' 1:コンピューターは、コマを裏返しできるコマがない、 0:対戦中（コンピューターがコマを裏返せる）
	Private ComputerTubuyaki As Integer

	'********************************************************************************
	'戦績
	'********************************************************************************
	Private GameEndFlag As Integer ' 0:シュミレーション中かゲームオーバー 1:ゲームオーバー

	'********************************************************************************
	'リプレイ再生関連
	'********************************************************************************
	Private HistoryData(61) As Hist
	Private Te As Integer
	Private AgainFlag As Integer  ' 1の場合再対戦
	Private AgainCount As Integer

    ''' <summary>
    ''' InitializeComponent must run first, or every WithEvents control above is still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, so managed components are not
        ' touched; components is Nothing when the designer added none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is always disposed, whatever the branch above does, so its window
        ' resources are released.
        MyBase.Dispose(disposing)
    End Sub
End Class
