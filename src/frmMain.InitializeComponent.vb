Option Strict On
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub _
    InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.menuRandom = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.menuFightStyle = New System.Windows.Forms.ToolStripMenuItem
        Me.menuComputer = New System.Windows.Forms.ToolStripMenuItem
        Me.menuHuman = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.menuEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.menuLevel = New System.Windows.Forms.ToolStripMenuItem
        Me.menuLebel1 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuLebel2 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuHistory = New System.Windows.Forms.ToolStripMenuItem
        Me.menuReplay = New System.Windows.Forms.ToolStripMenuItem
        Me.menuData = New System.Windows.Forms.ToolStripMenuItem
        Me.menuGameOver = New System.Windows.Forms.ToolStripMenuItem
        Me.menuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSetumei = New System.Windows.Forms.ToolStripMenuItem
        Me.menuVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.Game = New System.Windows.Forms.TableLayoutPanel
        Me.Koma11 = New System.Windows.Forms.PictureBox
        Me.Koma21 = New System.Windows.Forms.PictureBox
        Me.Koma31 = New System.Windows.Forms.PictureBox
        Me.Koma41 = New System.Windows.Forms.PictureBox
        Me.Koma61 = New System.Windows.Forms.PictureBox
        Me.Koma71 = New System.Windows.Forms.PictureBox
        Me.Koma81 = New System.Windows.Forms.PictureBox
        Me.Koma12 = New System.Windows.Forms.PictureBox
        Me.Koma22 = New System.Windows.Forms.PictureBox
        Me.Koma42 = New System.Windows.Forms.PictureBox
        Me.Koma52 = New System.Windows.Forms.PictureBox
        Me.Koma62 = New System.Windows.Forms.PictureBox
        Me.Koma72 = New System.Windows.Forms.PictureBox
        Me.Koma82 = New System.Windows.Forms.PictureBox
        Me.Koma13 = New System.Windows.Forms.PictureBox
        Me.Koma23 = New System.Windows.Forms.PictureBox
        Me.Koma33 = New System.Windows.Forms.PictureBox
        Me.Koma43 = New System.Windows.Forms.PictureBox
        Me.Koma53 = New System.Windows.Forms.PictureBox
        Me.Koma63 = New System.Windows.Forms.PictureBox
        Me.Koma73 = New System.Windows.Forms.PictureBox
        Me.Koma83 = New System.Windows.Forms.PictureBox
        Me.Koma14 = New System.Windows.Forms.PictureBox
        Me.Koma24 = New System.Windows.Forms.PictureBox
        Me.Koma34 = New System.Windows.Forms.PictureBox
        Me.Koma44 = New System.Windows.Forms.PictureBox
        Me.Koma54 = New System.Windows.Forms.PictureBox
        Me.Koma64 = New System.Windows.Forms.PictureBox
        Me.Koma74 = New System.Windows.Forms.PictureBox
        Me.Koma84 = New System.Windows.Forms.PictureBox
        Me.Koma15 = New System.Windows.Forms.PictureBox
        Me.Koma25 = New System.Windows.Forms.PictureBox
        Me.Koma35 = New System.Windows.Forms.PictureBox
        Me.Koma45 = New System.Windows.Forms.PictureBox
        Me.Koma55 = New System.Windows.Forms.PictureBox
        Me.Koma65 = New System.Windows.Forms.PictureBox
        Me.Koma75 = New System.Windows.Forms.PictureBox
        Me.Koma85 = New System.Windows.Forms.PictureBox
        Me.Koma16 = New System.Windows.Forms.PictureBox
        Me.Koma26 = New System.Windows.Forms.PictureBox
        Me.Koma36 = New System.Windows.Forms.PictureBox
        Me.Koma46 = New System.Windows.Forms.PictureBox
        Me.Koma56 = New System.Windows.Forms.PictureBox
        Me.Koma66 = New System.Windows.Forms.PictureBox
        Me.Koma76 = New System.Windows.Forms.PictureBox
        Me.Koma86 = New System.Windows.Forms.PictureBox
        Me.Koma17 = New System.Windows.Forms.PictureBox
        Me.Koma27 = New System.Windows.Forms.PictureBox
        Me.Koma37 = New System.Windows.Forms.PictureBox
        Me.Koma47 = New System.Windows.Forms.PictureBox
        Me.Koma57 = New System.Windows.Forms.PictureBox
        Me.Koma67 = New System.Windows.Forms.PictureBox
        Me.Koma77 = New System.Windows.Forms.PictureBox
        Me.Koma87 = New System.Windows.Forms.PictureBox
        Me.Koma18 = New System.Windows.Forms.PictureBox
        Me.Koma28 = New System.Windows.Forms.PictureBox
        Me.Koma38 = New System.Windows.Forms.PictureBox
        Me.Koma48 = New System.Windows.Forms.PictureBox
        Me.Koma58 = New System.Windows.Forms.PictureBox
        Me.Koma68 = New System.Windows.Forms.PictureBox
        Me.Koma78 = New System.Windows.Forms.PictureBox
        Me.Koma88 = New System.Windows.Forms.PictureBox
        Me.Koma51 = New System.Windows.Forms.PictureBox
        Me.Koma32 = New System.Windows.Forms.PictureBox
        Me.buttonJunChange = New System.Windows.Forms.Button
        Me.buttonGamenClear = New System.Windows.Forms.Button
        Me.JunMsg = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.FightName = New System.Windows.Forms.Label
        Me.WLbl = New System.Windows.Forms.Label
        Me.BLbl = New System.Windows.Forms.Label
        Me.RLbl = New System.Windows.Forms.Label
        Me.WCnt = New System.Windows.Forms.Label
        Me.BCnt = New System.Windows.Forms.Label
        Me.RCnt = New System.Windows.Forms.Label
        Me.CursorLoc = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MenuStrip1.SuspendLayout()
        Me.Game.SuspendLayout()
        CType(Me.Koma11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma82, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma83, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma84, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma75, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma85, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma86, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma77, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma87, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma78, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma88, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Koma32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menuRandom
        '
        Me.menuRandom.Checked = True
        Me.menuRandom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menuRandom.Name = "menuRandom"
        resources.ApplyResources(Me.menuRandom, "menuRandom")
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFightStyle, Me.menuLevel, Me.menuHistory, Me.menuHelp})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'menuFightStyle
        '
        Me.menuFightStyle.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuRandom, Me.menuComputer, Me.menuHuman, Me.ToolStripSeparator1, Me.menuEnd})
        Me.menuFightStyle.Name = "menuFightStyle"
        resources.ApplyResources(Me.menuFightStyle, "menuFightStyle")
        '
        'menuComputer
        '
        Me.menuComputer.Name = "menuComputer"
        resources.ApplyResources(Me.menuComputer, "menuComputer")
        '
        'menuHuman
        '
        Me.menuHuman.Name = "menuHuman"
        resources.ApplyResources(Me.menuHuman, "menuHuman")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'menuEnd
        '
        Me.menuEnd.Name = "menuEnd"
        resources.ApplyResources(Me.menuEnd, "menuEnd")
        '
        'menuLevel
        '
        Me.menuLevel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuLebel1, Me.menuLebel2})
        Me.menuLevel.Name = "menuLevel"
        resources.ApplyResources(Me.menuLevel, "menuLevel")
        '
        'menuLebel1
        '
        Me.menuLebel1.Checked = True
        Me.menuLebel1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menuLebel1.Name = "menuLebel1"
        resources.ApplyResources(Me.menuLebel1, "menuLebel1")
        '
        'menuLebel2
        '
        Me.menuLebel2.Name = "menuLebel2"
        resources.ApplyResources(Me.menuLebel2, "menuLebel2")
        '
        'menuHistory
        '
        Me.menuHistory.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuReplay, Me.menuData, Me.menuGameOver})
        Me.menuHistory.Name = "menuHistory"
        resources.ApplyResources(Me.menuHistory, "menuHistory")
        '
        'menuReplay
        '
        Me.menuReplay.Name = "menuReplay"
        resources.ApplyResources(Me.menuReplay, "menuReplay")
        '
        'menuData
        '
        Me.menuData.Name = "menuData"
        resources.ApplyResources(Me.menuData, "menuData")
        '
        'menuGameOver
        '
        Me.menuGameOver.Name = "menuGameOver"
        resources.ApplyResources(Me.menuGameOver, "menuGameOver")
        '
        'menuHelp
        '
        Me.menuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuSetumei, Me.menuVersion})
        Me.menuHelp.Name = "menuHelp"
        resources.ApplyResources(Me.menuHelp, "menuHelp")
        '
        'menuSetumei
        '
        Me.menuSetumei.Name = "menuSetumei"
        resources.ApplyResources(Me.menuSetumei, "menuSetumei")
        '
        'menuVersion
        '
        Me.menuVersion.Name = "menuVersion"
        resources.ApplyResources(Me.menuVersion, "menuVersion")
        '
        'Game
        '
        Me.Game.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Game, "Game")
        Me.Game.Controls.Add(Me.Koma11, 1, 1)
        Me.Game.Controls.Add(Me.Koma21, 2, 1)
        Me.Game.Controls.Add(Me.Koma31, 3, 1)
        Me.Game.Controls.Add(Me.Koma41, 4, 1)
        Me.Game.Controls.Add(Me.Koma61, 6, 1)
        Me.Game.Controls.Add(Me.Koma71, 7, 1)
        Me.Game.Controls.Add(Me.Koma81, 8, 1)
        Me.Game.Controls.Add(Me.Koma12, 1, 2)
        Me.Game.Controls.Add(Me.Koma22, 2, 2)
        Me.Game.Controls.Add(Me.Koma42, 4, 2)
        Me.Game.Controls.Add(Me.Koma52, 5, 2)
        Me.Game.Controls.Add(Me.Koma62, 6, 2)
        Me.Game.Controls.Add(Me.Koma72, 7, 2)
        Me.Game.Controls.Add(Me.Koma82, 8, 2)
        Me.Game.Controls.Add(Me.Koma13, 1, 3)
        Me.Game.Controls.Add(Me.Koma23, 2, 3)
        Me.Game.Controls.Add(Me.Koma33, 3, 3)
        Me.Game.Controls.Add(Me.Koma43, 4, 3)
        Me.Game.Controls.Add(Me.Koma53, 5, 3)
        Me.Game.Controls.Add(Me.Koma63, 6, 3)
        Me.Game.Controls.Add(Me.Koma73, 7, 3)
        Me.Game.Controls.Add(Me.Koma83, 8, 3)
        Me.Game.Controls.Add(Me.Koma14, 1, 4)
        Me.Game.Controls.Add(Me.Koma24, 2, 4)
        Me.Game.Controls.Add(Me.Koma34, 3, 4)
        Me.Game.Controls.Add(Me.Koma44, 4, 4)
        Me.Game.Controls.Add(Me.Koma54, 5, 4)
        Me.Game.Controls.Add(Me.Koma64, 6, 4)
        Me.Game.Controls.Add(Me.Koma74, 7, 4)
        Me.Game.Controls.Add(Me.Koma84, 8, 4)
        Me.Game.Controls.Add(Me.Koma15, 1, 5)
        Me.Game.Controls.Add(Me.Koma25, 2, 5)
        Me.Game.Controls.Add(Me.Koma35, 3, 5)
        Me.Game.Controls.Add(Me.Koma45, 4, 5)
        Me.Game.Controls.Add(Me.Koma55, 5, 5)
        Me.Game.Controls.Add(Me.Koma65, 6, 5)
        Me.Game.Controls.Add(Me.Koma75, 7, 5)
        Me.Game.Controls.Add(Me.Koma85, 8, 5)
        Me.Game.Controls.Add(Me.Koma16, 1, 6)
        Me.Game.Controls.Add(Me.Koma26, 2, 6)
        Me.Game.Controls.Add(Me.Koma36, 3, 6)
        Me.Game.Controls.Add(Me.Koma46, 4, 6)
        Me.Game.Controls.Add(Me.Koma56, 5, 6)
        Me.Game.Controls.Add(Me.Koma66, 6, 6)
        Me.Game.Controls.Add(Me.Koma76, 7, 6)
        Me.Game.Controls.Add(Me.Koma86, 8, 6)
        Me.Game.Controls.Add(Me.Koma17, 1, 7)
        Me.Game.Controls.Add(Me.Koma27, 2, 7)
        Me.Game.Controls.Add(Me.Koma37, 3, 7)
        Me.Game.Controls.Add(Me.Koma47, 4, 7)
        Me.Game.Controls.Add(Me.Koma57, 5, 7)
        Me.Game.Controls.Add(Me.Koma67, 6, 7)
        Me.Game.Controls.Add(Me.Koma77, 7, 7)
        Me.Game.Controls.Add(Me.Koma87, 8, 7)
        Me.Game.Controls.Add(Me.Koma18, 1, 8)
        Me.Game.Controls.Add(Me.Koma28, 2, 8)
        Me.Game.Controls.Add(Me.Koma38, 3, 8)
        Me.Game.Controls.Add(Me.Koma48, 4, 8)
        Me.Game.Controls.Add(Me.Koma58, 5, 8)
        Me.Game.Controls.Add(Me.Koma68, 6, 8)
        Me.Game.Controls.Add(Me.Koma78, 7, 8)
        Me.Game.Controls.Add(Me.Koma88, 8, 8)
        Me.Game.Controls.Add(Me.Koma51, 5, 1)
        Me.Game.Controls.Add(Me.Koma32, 3, 2)
        Me.Game.Name = "Game"
        '
        'Koma11
        '
        Me.Koma11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Koma11.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma11, "Koma11")
        Me.Koma11.Name = "Koma11"
        Me.Koma11.TabStop = False
        '
        'Koma21
        '
        Me.Koma21.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma21, "Koma21")
        Me.Koma21.Name = "Koma21"
        Me.Koma21.TabStop = False
        '
        'Koma31
        '
        Me.Koma31.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma31, "Koma31")
        Me.Koma31.Name = "Koma31"
        Me.Koma31.TabStop = False
        '
        'Koma41
        '
        Me.Koma41.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma41, "Koma41")
        Me.Koma41.Name = "Koma41"
        Me.Koma41.TabStop = False
        '
        'Koma61
        '
        Me.Koma61.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma61, "Koma61")
        Me.Koma61.Name = "Koma61"
        Me.Koma61.TabStop = False
        '
        'Koma71
        '
        Me.Koma71.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma71, "Koma71")
        Me.Koma71.Name = "Koma71"
        Me.Koma71.TabStop = False
        '
        'Koma81
        '
        Me.Koma81.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma81, "Koma81")
        Me.Koma81.Name = "Koma81"
        Me.Koma81.TabStop = False
        '
        'Koma12
        '
        Me.Koma12.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma12, "Koma12")
        Me.Koma12.Name = "Koma12"
        Me.Koma12.TabStop = False
        '
        'Koma22
        '
        Me.Koma22.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma22, "Koma22")
        Me.Koma22.Name = "Koma22"
        Me.Koma22.TabStop = False
        '
        'Koma42
        '
        Me.Koma42.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma42, "Koma42")
        Me.Koma42.Name = "Koma42"
        Me.Koma42.TabStop = False
        '
        'Koma52
        '
        Me.Koma52.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma52, "Koma52")
        Me.Koma52.Name = "Koma52"
        Me.Koma52.TabStop = False
        '
        'Koma62
        '
        Me.Koma62.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma62, "Koma62")
        Me.Koma62.Name = "Koma62"
        Me.Koma62.TabStop = False
        '
        'Koma72
        '
        Me.Koma72.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma72, "Koma72")
        Me.Koma72.Name = "Koma72"
        Me.Koma72.TabStop = False
        '
        'Koma82
        '
        Me.Koma82.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma82, "Koma82")
        Me.Koma82.Name = "Koma82"
        Me.Koma82.TabStop = False
        '
        'Koma13
        '
        Me.Koma13.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma13, "Koma13")
        Me.Koma13.Name = "Koma13"
        Me.Koma13.TabStop = False
        '
        'Koma23
        '
        Me.Koma23.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma23, "Koma23")
        Me.Koma23.Name = "Koma23"
        Me.Koma23.TabStop = False
        '
        'Koma33
        '
        Me.Koma33.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma33, "Koma33")
        Me.Koma33.Name = "Koma33"
        Me.Koma33.TabStop = False
        '
        'Koma43
        '
        Me.Koma43.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma43, "Koma43")
        Me.Koma43.Name = "Koma43"
        Me.Koma43.TabStop = False
        '
        'Koma53
        '
        Me.Koma53.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma53, "Koma53")
        Me.Koma53.Name = "Koma53"
        Me.Koma53.TabStop = False
        '
        'Koma63
        '
        Me.Koma63.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma63, "Koma63")
        Me.Koma63.Name = "Koma63"
        Me.Koma63.TabStop = False
        '
        'Koma73
        '
        Me.Koma73.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma73, "Koma73")
        Me.Koma73.Name = "Koma73"
        Me.Koma73.TabStop = False
        '
        'Koma83
        '
        Me.Koma83.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma83, "Koma83")
        Me.Koma83.Name = "Koma83"
        Me.Koma83.TabStop = False
        '
        'Koma14
        '
        Me.Koma14.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma14, "Koma14")
        Me.Koma14.Name = "Koma14"
        Me.Koma14.TabStop = False
        '
        'Koma24
        '
        Me.Koma24.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma24, "Koma24")
        Me.Koma24.Name = "Koma24"
        Me.Koma24.TabStop = False
        '
        'Koma34
        '
        Me.Koma34.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma34, "Koma34")
        Me.Koma34.Name = "Koma34"
        Me.Koma34.TabStop = False
        '
        'Koma44
        '
        Me.Koma44.Image = My.Resources.Resources.siro
        resources.ApplyResources(Me.Koma44, "Koma44")
        Me.Koma44.Name = "Koma44"
        Me.Koma44.TabStop = False
        '
        'Koma54
        '
        Me.Koma54.Image = My.Resources.Resources.kuro
        resources.ApplyResources(Me.Koma54, "Koma54")
        Me.Koma54.Name = "Koma54"
        Me.Koma54.TabStop = False
        '
        'Koma64
        '
        Me.Koma64.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma64, "Koma64")
        Me.Koma64.Name = "Koma64"
        Me.Koma64.TabStop = False
        '
        'Koma74
        '
        Me.Koma74.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma74, "Koma74")
        Me.Koma74.Name = "Koma74"
        Me.Koma74.TabStop = False
        '
        'Koma84
        '
        Me.Koma84.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma84, "Koma84")
        Me.Koma84.Name = "Koma84"
        Me.Koma84.TabStop = False
        '
        'Koma15
        '
        Me.Koma15.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma15, "Koma15")
        Me.Koma15.Name = "Koma15"
        Me.Koma15.TabStop = False
        '
        'Koma25
        '
        Me.Koma25.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma25, "Koma25")
        Me.Koma25.Name = "Koma25"
        Me.Koma25.TabStop = False
        '
        'Koma35
        '
        Me.Koma35.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma35, "Koma35")
        Me.Koma35.Name = "Koma35"
        Me.Koma35.TabStop = False
        '
        'Koma45
        '
        Me.Koma45.Image = My.Resources.Resources.kuro
        resources.ApplyResources(Me.Koma45, "Koma45")
        Me.Koma45.Name = "Koma45"
        Me.Koma45.TabStop = False
        '
        'Koma55
        '
        Me.Koma55.Image = My.Resources.Resources.siro
        resources.ApplyResources(Me.Koma55, "Koma55")
        Me.Koma55.Name = "Koma55"
        Me.Koma55.TabStop = False
        '
        'Koma65
        '
        Me.Koma65.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma65, "Koma65")
        Me.Koma65.Name = "Koma65"
        Me.Koma65.TabStop = False
        '
        'Koma75
        '
        Me.Koma75.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma75, "Koma75")
        Me.Koma75.Name = "Koma75"
        Me.Koma75.TabStop = False
        '
        'Koma85
        '
        Me.Koma85.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma85, "Koma85")
        Me.Koma85.Name = "Koma85"
        Me.Koma85.TabStop = False
        '
        'Koma16
        '
        Me.Koma16.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma16, "Koma16")
        Me.Koma16.Name = "Koma16"
        Me.Koma16.TabStop = False
        '
        'Koma26
        '
        Me.Koma26.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma26, "Koma26")
        Me.Koma26.Name = "Koma26"
        Me.Koma26.TabStop = False
        '
        'Koma36
        '
        Me.Koma36.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma36, "Koma36")
        Me.Koma36.Name = "Koma36"
        Me.Koma36.TabStop = False
        '
        'Koma46
        '
        Me.Koma46.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma46, "Koma46")
        Me.Koma46.Name = "Koma46"
        Me.Koma46.TabStop = False
        '
        'Koma56
        '
        Me.Koma56.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma56, "Koma56")
        Me.Koma56.Name = "Koma56"
        Me.Koma56.TabStop = False
        '
        'Koma66
        '
        Me.Koma66.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma66, "Koma66")
        Me.Koma66.Name = "Koma66"
        Me.Koma66.TabStop = False
        '
        'Koma76
        '
        Me.Koma76.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma76, "Koma76")
        Me.Koma76.Name = "Koma76"
        Me.Koma76.TabStop = False
        '
        'Koma86
        '
        Me.Koma86.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma86, "Koma86")
        Me.Koma86.Name = "Koma86"
        Me.Koma86.TabStop = False
        '
        'Koma17
        '
        Me.Koma17.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma17, "Koma17")
        Me.Koma17.Name = "Koma17"
        Me.Koma17.TabStop = False
        '
        'Koma27
        '
        Me.Koma27.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma27, "Koma27")
        Me.Koma27.Name = "Koma27"
        Me.Koma27.TabStop = False
        '
        'Koma37
        '
        Me.Koma37.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma37, "Koma37")
        Me.Koma37.Name = "Koma37"
        Me.Koma37.TabStop = False
        '
        'Koma47
        '
        Me.Koma47.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma47, "Koma47")
        Me.Koma47.Name = "Koma47"
        Me.Koma47.TabStop = False
        '
        'Koma57
        '
        Me.Koma57.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma57, "Koma57")
        Me.Koma57.Name = "Koma57"
        Me.Koma57.TabStop = False
        '
        'Koma67
        '
        Me.Koma67.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma67, "Koma67")
        Me.Koma67.Name = "Koma67"
        Me.Koma67.TabStop = False
        '
        'Koma77
        '
        Me.Koma77.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma77, "Koma77")
        Me.Koma77.Name = "Koma77"
        Me.Koma77.TabStop = False
        '
        'Koma87
        '
        Me.Koma87.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma87, "Koma87")
        Me.Koma87.Name = "Koma87"
        Me.Koma87.TabStop = False
        '
        'Koma18
        '
        Me.Koma18.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma18, "Koma18")
        Me.Koma18.Name = "Koma18"
        Me.Koma18.TabStop = False
        '
        'Koma28
        '
        Me.Koma28.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma28, "Koma28")
        Me.Koma28.Name = "Koma28"
        Me.Koma28.TabStop = False
        '
        'Koma38
        '
        Me.Koma38.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma38, "Koma38")
        Me.Koma38.Name = "Koma38"
        Me.Koma38.TabStop = False
        '
        'Koma48
        '
        Me.Koma48.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma48, "Koma48")
        Me.Koma48.Name = "Koma48"
        Me.Koma48.TabStop = False
        '
        'Koma58
        '
        Me.Koma58.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma58, "Koma58")
        Me.Koma58.Name = "Koma58"
        Me.Koma58.TabStop = False
        '
        'Koma68
        '
        Me.Koma68.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma68, "Koma68")
        Me.Koma68.Name = "Koma68"
        Me.Koma68.TabStop = False
        '
        'Koma78
        '
        Me.Koma78.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma78, "Koma78")
        Me.Koma78.Name = "Koma78"
        Me.Koma78.TabStop = False
        '
        'Koma88
        '
        Me.Koma88.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma88, "Koma88")
        Me.Koma88.Name = "Koma88"
        Me.Koma88.TabStop = False
        '
        'Koma51
        '
        Me.Koma51.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma51, "Koma51")
        Me.Koma51.Name = "Koma51"
        Me.Koma51.TabStop = False
        '
        'Koma32
        '
        Me.Koma32.Image = My.Resources.Resources.nasi
        resources.ApplyResources(Me.Koma32, "Koma32")
        Me.Koma32.Name = "Koma32"
        Me.Koma32.TabStop = False
        '
        'buttonJunChange
        '
        resources.ApplyResources(Me.buttonJunChange, "buttonJunChange")
        Me.buttonJunChange.Name = "buttonJunChange"
        Me.buttonJunChange.UseVisualStyleBackColor = True
        '
        'buttonGamenClear
        '
        resources.ApplyResources(Me.buttonGamenClear, "buttonGamenClear")
        Me.buttonGamenClear.Name = "buttonGamenClear"
        Me.buttonGamenClear.UseVisualStyleBackColor = True
        '
        'JunMsg
        '
        resources.ApplyResources(Me.JunMsg, "JunMsg")
        Me.JunMsg.Name = "JunMsg"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 12000
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 2000
        '
        'FightName
        '
        resources.ApplyResources(Me.FightName, "FightName")
        Me.FightName.Name = "FightName"
        '
        'WLbl
        '
        resources.ApplyResources(Me.WLbl, "WLbl")
        Me.WLbl.Name = "WLbl"
        '
        'BLbl
        '
        resources.ApplyResources(Me.BLbl, "BLbl")
        Me.BLbl.Name = "BLbl"
        '
        'RLbl
        '
        resources.ApplyResources(Me.RLbl, "RLbl")
        Me.RLbl.Name = "RLbl"
        '
        'WCnt
        '
        resources.ApplyResources(Me.WCnt, "WCnt")
        Me.WCnt.Name = "WCnt"
        '
        'BCnt
        '
        resources.ApplyResources(Me.BCnt, "BCnt")
        Me.BCnt.Name = "BCnt"
        '
        'RCnt
        '
        resources.ApplyResources(Me.RCnt, "RCnt")
        Me.RCnt.Name = "RCnt"
        '
        'CursorLoc
        '
        resources.ApplyResources(Me.CursorLoc, "CursorLoc")
        Me.CursorLoc.Name = "CursorLoc"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.illust
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CursorLoc)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.RCnt)
        Me.Controls.Add(Me.BCnt)
        Me.Controls.Add(Me.WCnt)
        Me.Controls.Add(Me.RLbl)
        Me.Controls.Add(Me.BLbl)
        Me.Controls.Add(Me.WLbl)
        Me.Controls.Add(Me.FightName)
        Me.Controls.Add(Me.JunMsg)
        Me.Controls.Add(Me.buttonGamenClear)
        Me.Controls.Add(Me.buttonJunChange)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Game)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Game.ResumeLayout(False)
        CType(Me.Koma11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma81, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma82, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma83, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma84, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma75, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma85, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma76, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma86, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma77, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma87, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma78, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma88, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Koma32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
