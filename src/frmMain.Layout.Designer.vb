Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolHost = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuToolOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuToolDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuToolDoctor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHistorySearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.txtSName = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSCode = New WakoTextBoxEx.WakoTextBoxEx()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtRomaji = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBirthday = New WakoTextBoxEx.WakoTextBoxEx()
        Me.cmbSex = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtName = New wakoTextBoxKana.WakoTextBoxKana.WakoTextBoxKana()
        Me.txtFurigana = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCode = New WakoTextBoxEx.WakoTextBoxEx()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtHPV3 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtHPV2 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtHPV1 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtHA3 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtHA2 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtHA1 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtJE4 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtJE3 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtJE2 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtJE1 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtPC4 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtPC3 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtPC2 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtPC1 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtHib4 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtHib3 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtHib2 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtHib1 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtChickenPOX = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtHB3 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtHB2 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtHB1 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtMumps = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtRubella = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTOPV2 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTOPV1 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtMeasles = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtDT = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtDPTIPV1 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtDPT4 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtDPT3 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtDPT2 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtDPT1 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtChickenPOX_Comment = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtChickenPOX_Date = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtRubella_Comment = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtRubella_Date = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtMumps_Comment = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtMumps_Date = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtMeasles_Comment = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtMeasles_Date = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtDoc3 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtDoc2 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtDoc1 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTifusu = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtNoen = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtZuimaku = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTuhan = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTuhan2 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtCreateDay = New WakoDateTimePicker.WakoDateTimePicker()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cmbDoctor = New WakoCombBoxEx.WakoComboBoxEx()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.chkPreview = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.XlsReportCtrl1 = New VBReport.XlsReportCtrl.XlsReportCtrl()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtBCG = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDPTIPV4 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDPTIPV3 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDPTIPV2 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtBCGComment = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cmdSearch_HOST = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTool, Me.mnuHistory, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1082, 26)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileEnd})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(85, 22)
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuFileEnd
        '
        Me.mnuFileEnd.Name = "mnuFileEnd"
        Me.mnuFileEnd.Size = New System.Drawing.Size(118, 22)
        Me.mnuFileEnd.Text = "終了(&X)"
        '
        'mnuTool
        '
        Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolHost, Me.ToolStripSeparator1, Me.mnuToolOption, Me.ToolStripMenuItem3, Me.mnuToolDB, Me.ToolStripMenuItem4, Me.mnuToolDoctor})
        Me.mnuTool.Name = "mnuTool"
        Me.mnuTool.Size = New System.Drawing.Size(74, 22)
        Me.mnuTool.Text = "ツール(&T)"
        '
        'mnuToolHost
        '
        Me.mnuToolHost.Name = "mnuToolHost"
        Me.mnuToolHost.Size = New System.Drawing.Size(191, 22)
        Me.mnuToolHost.Text = "ホスト設定(&H)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(188, 6)
        '
        'mnuToolOption
        '
        Me.mnuToolOption.Name = "mnuToolOption"
        Me.mnuToolOption.Size = New System.Drawing.Size(191, 22)
        Me.mnuToolOption.Text = "オプション(&O)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(188, 6)
        '
        'mnuToolDB
        '
        Me.mnuToolDB.Name = "mnuToolDB"
        Me.mnuToolDB.Size = New System.Drawing.Size(191, 22)
        Me.mnuToolDB.Text = "データベース設定(&D)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(188, 6)
        '
        'mnuToolDoctor
        '
        Me.mnuToolDoctor.Name = "mnuToolDoctor"
        Me.mnuToolDoctor.Size = New System.Drawing.Size(191, 22)
        Me.mnuToolDoctor.Text = "医師マスタ(&M)"
        '
        'mnuHistory
        '
        Me.mnuHistory.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHistorySearch})
        Me.mnuHistory.Name = "mnuHistory"
        Me.mnuHistory.Size = New System.Drawing.Size(86, 22)
        Me.mnuHistory.Text = "作成履歴(&C)"
        '
        'mnuHistorySearch
        '
        Me.mnuHistorySearch.Name = "mnuHistorySearch"
        Me.mnuHistorySearch.Size = New System.Drawing.Size(118, 22)
        Me.mnuHistorySearch.Text = "検索(&S)"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpManual, Me.ToolStripMenuItem2, Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(75, 22)
        Me.mnuHelp.Text = "ヘルプ(&H)"
        '
        'mnuHelpManual
        '
        Me.mnuHelpManual.Name = "mnuHelpManual"
        Me.mnuHelpManual.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpManual.Text = "オンラインマニュアル(&M)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(213, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpAbout.Text = "バージョン情報(&A)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdSearch_HOST)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.txtSName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtSCode)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 23)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(644, 54)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(431, 11)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(98, 37)
        Me.cmdSearch.TabIndex = 4
        Me.cmdSearch.Text = "検索(&S)"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'txtSName
        '
        Me.txtSName.BackColor = System.Drawing.Color.White
        Me.txtSName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtSName.Location = New System.Drawing.Point(245, 16)
        Me.txtSName.Name = "txtSName"
        Me.txtSName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSName.OutBackColor = System.Drawing.Color.White
        Me.txtSName.Size = New System.Drawing.Size(179, 22)
        Me.txtSName.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(202, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "氏名"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "患者番号"
        '
        'txtSCode
        '
        Me.txtSCode.BackColor = System.Drawing.Color.White
        Me.txtSCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSCode.Location = New System.Drawing.Point(80, 16)
        Me.txtSCode.Name = "txtSCode"
        Me.txtSCode.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode.OutBackColor = System.Drawing.Color.White
        Me.txtSCode.Size = New System.Drawing.Size(105, 22)
        Me.txtSCode.TabIndex = 0
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(979, 31)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(98, 37)
        Me.cmdEnd.TabIndex = 6
        Me.cmdEnd.Text = "終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.txtRomaji)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtBirthday)
        Me.GroupBox2.Controls.Add(Me.cmbSex)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtName)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtFurigana)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtCode)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 77)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(949, 67)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "患者情報"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(841, 45)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(97, 15)
        Me.Label43.TabIndex = 12
        Me.Label43.Text = "例) S60/4/15"
        '
        'txtRomaji
        '
        Me.txtRomaji.BackColor = System.Drawing.Color.White
        Me.txtRomaji.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtRomaji.Location = New System.Drawing.Point(469, 38)
        Me.txtRomaji.Name = "txtRomaji"
        Me.txtRomaji.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtRomaji.OutBackColor = System.Drawing.Color.White
        Me.txtRomaji.Size = New System.Drawing.Size(179, 22)
        Me.txtRomaji.TabIndex = 7
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.Red
        Me.Label42.Location = New System.Drawing.Point(377, 41)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(86, 15)
        Me.Label42.TabIndex = 6
        Me.Label42.Text = "氏名ローマ字"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(772, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 15)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "生年月日"
        '
        'txtBirthday
        '
        Me.txtBirthday.BackColor = System.Drawing.Color.White
        Me.txtBirthday.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtBirthday.Location = New System.Drawing.Point(844, 15)
        Me.txtBirthday.Name = "txtBirthday"
        Me.txtBirthday.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtBirthday.OutBackColor = System.Drawing.Color.White
        Me.txtBirthday.Size = New System.Drawing.Size(97, 22)
        Me.txtBirthday.TabIndex = 11
        '
        'cmbSex
        '
        Me.cmbSex.BackColor = System.Drawing.Color.White
        Me.cmbSex.FormattingEnabled = True
        Me.cmbSex.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbSex.Items.AddRange(New Object() {"男", "女"})
        Me.cmbSex.Location = New System.Drawing.Point(700, 15)
        Me.cmbSex.Name = "cmbSex"
        Me.cmbSex.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbSex.OutBackColor = System.Drawing.Color.White
        Me.cmbSex.Size = New System.Drawing.Size(55, 23)
        Me.cmbSex.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(659, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 15)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "性別"
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.FuriganaControl = Me.txtFurigana
        Me.txtName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtName.Location = New System.Drawing.Point(236, 14)
        Me.txtName.Name = "txtName"
        Me.txtName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtName.OutBackColor = System.Drawing.Color.White
        Me.txtName.Size = New System.Drawing.Size(171, 22)
        Me.txtName.TabIndex = 3
        '
        'txtFurigana
        '
        Me.txtFurigana.BackColor = System.Drawing.Color.White
        Me.txtFurigana.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtFurigana.Location = New System.Drawing.Point(469, 14)
        Me.txtFurigana.Name = "txtFurigana"
        Me.txtFurigana.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtFurigana.OutBackColor = System.Drawing.Color.White
        Me.txtFurigana.Size = New System.Drawing.Size(179, 22)
        Me.txtFurigana.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(421, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "フリガナ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(200, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "氏名"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(7, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "患者番号"
        '
        'txtCode
        '
        Me.txtCode.BackColor = System.Drawing.Color.White
        Me.txtCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCode.Location = New System.Drawing.Point(80, 14)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCode.OutBackColor = System.Drawing.Color.White
        Me.txtCode.Size = New System.Drawing.Size(105, 22)
        Me.txtCode.TabIndex = 1
        '
        'txtHPV3
        '
        Me.txtHPV3.BackColor = System.Drawing.Color.White
        Me.txtHPV3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHPV3.Location = New System.Drawing.Point(609, 395)
        Me.txtHPV3.Name = "txtHPV3"
        Me.txtHPV3.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHPV3.OutBackColor = System.Drawing.Color.White
        Me.txtHPV3.Size = New System.Drawing.Size(186, 22)
        Me.txtHPV3.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.txtHPV3, "子宮頸がん")
        '
        'txtHPV2
        '
        Me.txtHPV2.BackColor = System.Drawing.Color.White
        Me.txtHPV2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHPV2.Location = New System.Drawing.Point(360, 395)
        Me.txtHPV2.Name = "txtHPV2"
        Me.txtHPV2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHPV2.OutBackColor = System.Drawing.Color.White
        Me.txtHPV2.Size = New System.Drawing.Size(186, 22)
        Me.txtHPV2.TabIndex = 71
        Me.ToolTip1.SetToolTip(Me.txtHPV2, "子宮頸がん")
        '
        'txtHPV1
        '
        Me.txtHPV1.BackColor = System.Drawing.Color.White
        Me.txtHPV1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHPV1.Location = New System.Drawing.Point(119, 395)
        Me.txtHPV1.Name = "txtHPV1"
        Me.txtHPV1.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHPV1.OutBackColor = System.Drawing.Color.White
        Me.txtHPV1.Size = New System.Drawing.Size(186, 22)
        Me.txtHPV1.TabIndex = 69
        Me.ToolTip1.SetToolTip(Me.txtHPV1, "子宮頸がん")
        '
        'txtHA3
        '
        Me.txtHA3.BackColor = System.Drawing.Color.White
        Me.txtHA3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHA3.Location = New System.Drawing.Point(609, 370)
        Me.txtHA3.Name = "txtHA3"
        Me.txtHA3.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHA3.OutBackColor = System.Drawing.Color.White
        Me.txtHA3.Size = New System.Drawing.Size(186, 22)
        Me.txtHA3.TabIndex = 67
        Me.ToolTip1.SetToolTip(Me.txtHA3, "A型肝炎")
        '
        'txtHA2
        '
        Me.txtHA2.BackColor = System.Drawing.Color.White
        Me.txtHA2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHA2.Location = New System.Drawing.Point(360, 370)
        Me.txtHA2.Name = "txtHA2"
        Me.txtHA2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHA2.OutBackColor = System.Drawing.Color.White
        Me.txtHA2.Size = New System.Drawing.Size(186, 22)
        Me.txtHA2.TabIndex = 65
        Me.ToolTip1.SetToolTip(Me.txtHA2, "A型肝炎")
        '
        'txtHA1
        '
        Me.txtHA1.BackColor = System.Drawing.Color.White
        Me.txtHA1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHA1.Location = New System.Drawing.Point(119, 367)
        Me.txtHA1.Name = "txtHA1"
        Me.txtHA1.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHA1.OutBackColor = System.Drawing.Color.White
        Me.txtHA1.Size = New System.Drawing.Size(186, 22)
        Me.txtHA1.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.txtHA1, "A型肝炎")
        '
        'txtJE4
        '
        Me.txtJE4.BackColor = System.Drawing.Color.White
        Me.txtJE4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtJE4.Location = New System.Drawing.Point(846, 258)
        Me.txtJE4.Name = "txtJE4"
        Me.txtJE4.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtJE4.OutBackColor = System.Drawing.Color.White
        Me.txtJE4.Size = New System.Drawing.Size(186, 22)
        Me.txtJE4.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.txtJE4, "日本脳炎")
        '
        'txtJE3
        '
        Me.txtJE3.BackColor = System.Drawing.Color.White
        Me.txtJE3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtJE3.Location = New System.Drawing.Point(609, 258)
        Me.txtJE3.Name = "txtJE3"
        Me.txtJE3.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtJE3.OutBackColor = System.Drawing.Color.White
        Me.txtJE3.Size = New System.Drawing.Size(186, 22)
        Me.txtJE3.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.txtJE3, "日本脳炎")
        '
        'txtJE2
        '
        Me.txtJE2.BackColor = System.Drawing.Color.White
        Me.txtJE2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtJE2.Location = New System.Drawing.Point(360, 258)
        Me.txtJE2.Name = "txtJE2"
        Me.txtJE2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtJE2.OutBackColor = System.Drawing.Color.White
        Me.txtJE2.Size = New System.Drawing.Size(186, 22)
        Me.txtJE2.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.txtJE2, "日本脳炎")
        '
        'txtJE1
        '
        Me.txtJE1.BackColor = System.Drawing.Color.White
        Me.txtJE1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtJE1.Location = New System.Drawing.Point(119, 258)
        Me.txtJE1.Name = "txtJE1"
        Me.txtJE1.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtJE1.OutBackColor = System.Drawing.Color.White
        Me.txtJE1.Size = New System.Drawing.Size(186, 22)
        Me.txtJE1.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.txtJE1, "日本脳炎")
        '
        'txtPC4
        '
        Me.txtPC4.BackColor = System.Drawing.Color.White
        Me.txtPC4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPC4.Location = New System.Drawing.Point(846, 314)
        Me.txtPC4.Name = "txtPC4"
        Me.txtPC4.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPC4.OutBackColor = System.Drawing.Color.White
        Me.txtPC4.Size = New System.Drawing.Size(186, 22)
        Me.txtPC4.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.txtPC4, "Pneumococcal Conjugate")
        '
        'txtPC3
        '
        Me.txtPC3.BackColor = System.Drawing.Color.White
        Me.txtPC3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPC3.Location = New System.Drawing.Point(609, 314)
        Me.txtPC3.Name = "txtPC3"
        Me.txtPC3.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPC3.OutBackColor = System.Drawing.Color.White
        Me.txtPC3.Size = New System.Drawing.Size(186, 22)
        Me.txtPC3.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.txtPC3, "Pneumococcal Conjugate")
        '
        'txtPC2
        '
        Me.txtPC2.BackColor = System.Drawing.Color.White
        Me.txtPC2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPC2.Location = New System.Drawing.Point(360, 314)
        Me.txtPC2.Name = "txtPC2"
        Me.txtPC2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPC2.OutBackColor = System.Drawing.Color.White
        Me.txtPC2.Size = New System.Drawing.Size(186, 22)
        Me.txtPC2.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.txtPC2, "Pneumococcal Conjugate")
        '
        'txtPC1
        '
        Me.txtPC1.BackColor = System.Drawing.Color.White
        Me.txtPC1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPC1.Location = New System.Drawing.Point(119, 314)
        Me.txtPC1.Name = "txtPC1"
        Me.txtPC1.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPC1.OutBackColor = System.Drawing.Color.White
        Me.txtPC1.Size = New System.Drawing.Size(186, 22)
        Me.txtPC1.TabIndex = 49
        Me.ToolTip1.SetToolTip(Me.txtPC1, "Pneumococcal Conjugate")
        '
        'txtHib4
        '
        Me.txtHib4.BackColor = System.Drawing.Color.White
        Me.txtHib4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHib4.Location = New System.Drawing.Point(846, 286)
        Me.txtHib4.Name = "txtHib4"
        Me.txtHib4.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHib4.OutBackColor = System.Drawing.Color.White
        Me.txtHib4.Size = New System.Drawing.Size(186, 22)
        Me.txtHib4.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.txtHib4, "ビブ(インフルエンザ菌ｂ型)　")
        '
        'txtHib3
        '
        Me.txtHib3.BackColor = System.Drawing.Color.White
        Me.txtHib3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHib3.Location = New System.Drawing.Point(609, 286)
        Me.txtHib3.Name = "txtHib3"
        Me.txtHib3.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHib3.OutBackColor = System.Drawing.Color.White
        Me.txtHib3.Size = New System.Drawing.Size(186, 22)
        Me.txtHib3.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.txtHib3, "ビブ(インフルエンザ菌ｂ型)　")
        '
        'txtHib2
        '
        Me.txtHib2.BackColor = System.Drawing.Color.White
        Me.txtHib2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHib2.Location = New System.Drawing.Point(360, 286)
        Me.txtHib2.Name = "txtHib2"
        Me.txtHib2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHib2.OutBackColor = System.Drawing.Color.White
        Me.txtHib2.Size = New System.Drawing.Size(186, 22)
        Me.txtHib2.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.txtHib2, "ビブ(インフルエンザ菌ｂ型)　")
        '
        'txtHib1
        '
        Me.txtHib1.BackColor = System.Drawing.Color.White
        Me.txtHib1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHib1.Location = New System.Drawing.Point(119, 286)
        Me.txtHib1.Name = "txtHib1"
        Me.txtHib1.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHib1.OutBackColor = System.Drawing.Color.White
        Me.txtHib1.Size = New System.Drawing.Size(186, 22)
        Me.txtHib1.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.txtHib1, "ビブ(インフルエンザ菌ｂ型)　")
        '
        'txtChickenPOX
        '
        Me.txtChickenPOX.BackColor = System.Drawing.Color.White
        Me.txtChickenPOX.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtChickenPOX.Location = New System.Drawing.Point(637, 198)
        Me.txtChickenPOX.Name = "txtChickenPOX"
        Me.txtChickenPOX.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtChickenPOX.OutBackColor = System.Drawing.Color.White
        Me.txtChickenPOX.Size = New System.Drawing.Size(370, 22)
        Me.txtChickenPOX.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtChickenPOX, "水痘（水ぼうそう）")
        '
        'txtHB3
        '
        Me.txtHB3.BackColor = System.Drawing.Color.White
        Me.txtHB3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHB3.Location = New System.Drawing.Point(609, 342)
        Me.txtHB3.Name = "txtHB3"
        Me.txtHB3.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHB3.OutBackColor = System.Drawing.Color.White
        Me.txtHB3.Size = New System.Drawing.Size(186, 22)
        Me.txtHB3.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.txtHB3, "B型肝炎")
        '
        'txtHB2
        '
        Me.txtHB2.BackColor = System.Drawing.Color.White
        Me.txtHB2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHB2.Location = New System.Drawing.Point(360, 342)
        Me.txtHB2.Name = "txtHB2"
        Me.txtHB2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHB2.OutBackColor = System.Drawing.Color.White
        Me.txtHB2.Size = New System.Drawing.Size(186, 22)
        Me.txtHB2.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.txtHB2, "B型肝炎")
        '
        'txtHB1
        '
        Me.txtHB1.BackColor = System.Drawing.Color.White
        Me.txtHB1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHB1.Location = New System.Drawing.Point(119, 339)
        Me.txtHB1.Name = "txtHB1"
        Me.txtHB1.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHB1.OutBackColor = System.Drawing.Color.White
        Me.txtHB1.Size = New System.Drawing.Size(186, 22)
        Me.txtHB1.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.txtHB1, "B型肝炎")
        '
        'txtMumps
        '
        Me.txtMumps.BackColor = System.Drawing.Color.White
        Me.txtMumps.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMumps.Location = New System.Drawing.Point(637, 226)
        Me.txtMumps.Name = "txtMumps"
        Me.txtMumps.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtMumps.OutBackColor = System.Drawing.Color.White
        Me.txtMumps.Size = New System.Drawing.Size(370, 22)
        Me.txtMumps.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.txtMumps, "流行性耳下腺炎（おたふくかぜ）")
        '
        'txtRubella
        '
        Me.txtRubella.BackColor = System.Drawing.Color.White
        Me.txtRubella.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtRubella.Location = New System.Drawing.Point(119, 226)
        Me.txtRubella.Name = "txtRubella"
        Me.txtRubella.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtRubella.OutBackColor = System.Drawing.Color.White
        Me.txtRubella.Size = New System.Drawing.Size(370, 22)
        Me.txtRubella.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.txtRubella, "風疹")
        '
        'txtTOPV2
        '
        Me.txtTOPV2.BackColor = System.Drawing.Color.White
        Me.txtTOPV2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTOPV2.Location = New System.Drawing.Point(637, 170)
        Me.txtTOPV2.Name = "txtTOPV2"
        Me.txtTOPV2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTOPV2.OutBackColor = System.Drawing.Color.White
        Me.txtTOPV2.Size = New System.Drawing.Size(370, 22)
        Me.txtTOPV2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtTOPV2, "経口生ポリオ")
        '
        'txtTOPV1
        '
        Me.txtTOPV1.BackColor = System.Drawing.Color.White
        Me.txtTOPV1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTOPV1.Location = New System.Drawing.Point(119, 170)
        Me.txtTOPV1.Name = "txtTOPV1"
        Me.txtTOPV1.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTOPV1.OutBackColor = System.Drawing.Color.White
        Me.txtTOPV1.Size = New System.Drawing.Size(370, 22)
        Me.txtTOPV1.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.txtTOPV1, "経口生ポリオ")
        '
        'txtMeasles
        '
        Me.txtMeasles.BackColor = System.Drawing.Color.White
        Me.txtMeasles.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMeasles.Location = New System.Drawing.Point(637, 142)
        Me.txtMeasles.Name = "txtMeasles"
        Me.txtMeasles.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtMeasles.OutBackColor = System.Drawing.Color.White
        Me.txtMeasles.Size = New System.Drawing.Size(370, 22)
        Me.txtMeasles.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.txtMeasles, "麻疹（はしか）")
        '
        'txtDT
        '
        Me.txtDT.BackColor = System.Drawing.Color.White
        Me.txtDT.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDT.Location = New System.Drawing.Point(119, 142)
        Me.txtDT.Name = "txtDT"
        Me.txtDT.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDT.OutBackColor = System.Drawing.Color.White
        Me.txtDT.Size = New System.Drawing.Size(370, 22)
        Me.txtDT.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.txtDT, "ジフテリア、破傷風")
        '
        'txtDPTIPV1
        '
        Me.txtDPTIPV1.BackColor = System.Drawing.Color.White
        Me.txtDPTIPV1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDPTIPV1.Location = New System.Drawing.Point(119, 86)
        Me.txtDPTIPV1.Name = "txtDPTIPV1"
        Me.txtDPTIPV1.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDPTIPV1.OutBackColor = System.Drawing.Color.White
        Me.txtDPTIPV1.Size = New System.Drawing.Size(370, 22)
        Me.txtDPTIPV1.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtDPTIPV1, "ジフテリア、百日咳、破傷風、不活化ポリオワクチン")
        '
        'txtDPT4
        '
        Me.txtDPT4.BackColor = System.Drawing.Color.White
        Me.txtDPT4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDPT4.Location = New System.Drawing.Point(637, 49)
        Me.txtDPT4.Name = "txtDPT4"
        Me.txtDPT4.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDPT4.OutBackColor = System.Drawing.Color.White
        Me.txtDPT4.Size = New System.Drawing.Size(370, 22)
        Me.txtDPT4.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtDPT4, "ジフテリア、百日咳、破傷風")
        '
        'txtDPT3
        '
        Me.txtDPT3.BackColor = System.Drawing.Color.White
        Me.txtDPT3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDPT3.Location = New System.Drawing.Point(119, 49)
        Me.txtDPT3.Name = "txtDPT3"
        Me.txtDPT3.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDPT3.OutBackColor = System.Drawing.Color.White
        Me.txtDPT3.Size = New System.Drawing.Size(370, 22)
        Me.txtDPT3.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtDPT3, "ジフテリア、百日咳、破傷風")
        '
        'txtDPT2
        '
        Me.txtDPT2.BackColor = System.Drawing.Color.White
        Me.txtDPT2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDPT2.Location = New System.Drawing.Point(637, 21)
        Me.txtDPT2.Name = "txtDPT2"
        Me.txtDPT2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDPT2.OutBackColor = System.Drawing.Color.White
        Me.txtDPT2.Size = New System.Drawing.Size(370, 22)
        Me.txtDPT2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtDPT2, "ジフテリア、百日咳、破傷風")
        '
        'txtDPT1
        '
        Me.txtDPT1.BackColor = System.Drawing.Color.White
        Me.txtDPT1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDPT1.Location = New System.Drawing.Point(119, 21)
        Me.txtDPT1.Name = "txtDPT1"
        Me.txtDPT1.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDPT1.OutBackColor = System.Drawing.Color.White
        Me.txtDPT1.Size = New System.Drawing.Size(370, 22)
        Me.txtDPT1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtDPT1, "ジフテリア、百日咳、破傷風")
        '
        'txtChickenPOX_Comment
        '
        Me.txtChickenPOX_Comment.BackColor = System.Drawing.Color.White
        Me.txtChickenPOX_Comment.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtChickenPOX_Comment.Location = New System.Drawing.Point(121, 223)
        Me.txtChickenPOX_Comment.Name = "txtChickenPOX_Comment"
        Me.txtChickenPOX_Comment.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtChickenPOX_Comment.OutBackColor = System.Drawing.Color.White
        Me.txtChickenPOX_Comment.Size = New System.Drawing.Size(888, 22)
        Me.txtChickenPOX_Comment.TabIndex = 97
        Me.ToolTip1.SetToolTip(Me.txtChickenPOX_Comment, "水痘の抗体価等")
        '
        'txtChickenPOX_Date
        '
        Me.txtChickenPOX_Date.BackColor = System.Drawing.Color.White
        Me.txtChickenPOX_Date.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtChickenPOX_Date.Location = New System.Drawing.Point(121, 195)
        Me.txtChickenPOX_Date.Name = "txtChickenPOX_Date"
        Me.txtChickenPOX_Date.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtChickenPOX_Date.OutBackColor = System.Drawing.Color.White
        Me.txtChickenPOX_Date.Size = New System.Drawing.Size(370, 22)
        Me.txtChickenPOX_Date.TabIndex = 96
        Me.ToolTip1.SetToolTip(Me.txtChickenPOX_Date, "水痘の感染日")
        '
        'txtRubella_Comment
        '
        Me.txtRubella_Comment.BackColor = System.Drawing.Color.White
        Me.txtRubella_Comment.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtRubella_Comment.Location = New System.Drawing.Point(122, 162)
        Me.txtRubella_Comment.Name = "txtRubella_Comment"
        Me.txtRubella_Comment.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtRubella_Comment.OutBackColor = System.Drawing.Color.White
        Me.txtRubella_Comment.Size = New System.Drawing.Size(887, 22)
        Me.txtRubella_Comment.TabIndex = 94
        Me.ToolTip1.SetToolTip(Me.txtRubella_Comment, "風疹の抗体価等")
        '
        'txtRubella_Date
        '
        Me.txtRubella_Date.BackColor = System.Drawing.Color.White
        Me.txtRubella_Date.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtRubella_Date.Location = New System.Drawing.Point(121, 134)
        Me.txtRubella_Date.Name = "txtRubella_Date"
        Me.txtRubella_Date.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtRubella_Date.OutBackColor = System.Drawing.Color.White
        Me.txtRubella_Date.Size = New System.Drawing.Size(370, 22)
        Me.txtRubella_Date.TabIndex = 93
        Me.ToolTip1.SetToolTip(Me.txtRubella_Date, "風疹の感染日")
        '
        'txtMumps_Comment
        '
        Me.txtMumps_Comment.BackColor = System.Drawing.Color.White
        Me.txtMumps_Comment.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMumps_Comment.Location = New System.Drawing.Point(121, 106)
        Me.txtMumps_Comment.Name = "txtMumps_Comment"
        Me.txtMumps_Comment.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtMumps_Comment.OutBackColor = System.Drawing.Color.White
        Me.txtMumps_Comment.Size = New System.Drawing.Size(888, 22)
        Me.txtMumps_Comment.TabIndex = 91
        Me.ToolTip1.SetToolTip(Me.txtMumps_Comment, "流行性耳下腺炎（おたふくかぜ）の抗体価等")
        '
        'txtMumps_Date
        '
        Me.txtMumps_Date.BackColor = System.Drawing.Color.White
        Me.txtMumps_Date.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMumps_Date.Location = New System.Drawing.Point(121, 78)
        Me.txtMumps_Date.Name = "txtMumps_Date"
        Me.txtMumps_Date.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtMumps_Date.OutBackColor = System.Drawing.Color.White
        Me.txtMumps_Date.Size = New System.Drawing.Size(370, 22)
        Me.txtMumps_Date.TabIndex = 90
        Me.ToolTip1.SetToolTip(Me.txtMumps_Date, "流行性耳下腺炎（おたふくかぜ）の感染日")
        '
        'txtMeasles_Comment
        '
        Me.txtMeasles_Comment.BackColor = System.Drawing.Color.White
        Me.txtMeasles_Comment.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMeasles_Comment.Location = New System.Drawing.Point(121, 50)
        Me.txtMeasles_Comment.Name = "txtMeasles_Comment"
        Me.txtMeasles_Comment.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtMeasles_Comment.OutBackColor = System.Drawing.Color.White
        Me.txtMeasles_Comment.Size = New System.Drawing.Size(888, 22)
        Me.txtMeasles_Comment.TabIndex = 88
        Me.ToolTip1.SetToolTip(Me.txtMeasles_Comment, "麻疹(はしか）の抗体価等")
        '
        'txtMeasles_Date
        '
        Me.txtMeasles_Date.BackColor = System.Drawing.Color.White
        Me.txtMeasles_Date.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMeasles_Date.Location = New System.Drawing.Point(121, 22)
        Me.txtMeasles_Date.Name = "txtMeasles_Date"
        Me.txtMeasles_Date.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtMeasles_Date.OutBackColor = System.Drawing.Color.White
        Me.txtMeasles_Date.Size = New System.Drawing.Size(370, 22)
        Me.txtMeasles_Date.TabIndex = 87
        Me.ToolTip1.SetToolTip(Me.txtMeasles_Date, "麻疹(はしか）の感染日")
        '
        'txtDoc3
        '
        Me.txtDoc3.BackColor = System.Drawing.Color.White
        Me.txtDoc3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDoc3.Location = New System.Drawing.Point(609, 423)
        Me.txtDoc3.Name = "txtDoc3"
        Me.txtDoc3.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDoc3.OutBackColor = System.Drawing.Color.White
        Me.txtDoc3.Size = New System.Drawing.Size(186, 22)
        Me.txtDoc3.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.txtDoc3, "狂犬病")
        '
        'txtDoc2
        '
        Me.txtDoc2.BackColor = System.Drawing.Color.White
        Me.txtDoc2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDoc2.Location = New System.Drawing.Point(360, 423)
        Me.txtDoc2.Name = "txtDoc2"
        Me.txtDoc2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDoc2.OutBackColor = System.Drawing.Color.White
        Me.txtDoc2.Size = New System.Drawing.Size(186, 22)
        Me.txtDoc2.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.txtDoc2, "狂犬病")
        '
        'txtDoc1
        '
        Me.txtDoc1.BackColor = System.Drawing.Color.White
        Me.txtDoc1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDoc1.Location = New System.Drawing.Point(119, 423)
        Me.txtDoc1.Name = "txtDoc1"
        Me.txtDoc1.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDoc1.OutBackColor = System.Drawing.Color.White
        Me.txtDoc1.Size = New System.Drawing.Size(186, 22)
        Me.txtDoc1.TabIndex = 75
        Me.ToolTip1.SetToolTip(Me.txtDoc1, "狂犬病")
        '
        'txtTifusu
        '
        Me.txtTifusu.BackColor = System.Drawing.Color.White
        Me.txtTifusu.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTifusu.Location = New System.Drawing.Point(119, 454)
        Me.txtTifusu.Name = "txtTifusu"
        Me.txtTifusu.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTifusu.OutBackColor = System.Drawing.Color.White
        Me.txtTifusu.Size = New System.Drawing.Size(186, 22)
        Me.txtTifusu.TabIndex = 81
        Me.ToolTip1.SetToolTip(Me.txtTifusu, "腸チフス")
        '
        'txtNoen
        '
        Me.txtNoen.BackColor = System.Drawing.Color.White
        Me.txtNoen.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtNoen.Location = New System.Drawing.Point(421, 454)
        Me.txtNoen.Name = "txtNoen"
        Me.txtNoen.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtNoen.OutBackColor = System.Drawing.Color.White
        Me.txtNoen.Size = New System.Drawing.Size(186, 22)
        Me.txtNoen.TabIndex = 83
        Me.ToolTip1.SetToolTip(Me.txtNoen, "ダニ媒介性脳炎")
        '
        'txtZuimaku
        '
        Me.txtZuimaku.BackColor = System.Drawing.Color.White
        Me.txtZuimaku.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtZuimaku.Location = New System.Drawing.Point(738, 454)
        Me.txtZuimaku.Name = "txtZuimaku"
        Me.txtZuimaku.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtZuimaku.OutBackColor = System.Drawing.Color.White
        Me.txtZuimaku.Size = New System.Drawing.Size(186, 22)
        Me.txtZuimaku.TabIndex = 85
        Me.ToolTip1.SetToolTip(Me.txtZuimaku, "髄膜筋炎")
        '
        'txtTuhan
        '
        Me.txtTuhan.BackColor = System.Drawing.Color.White
        Me.txtTuhan.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTuhan.Location = New System.Drawing.Point(121, 339)
        Me.txtTuhan.Name = "txtTuhan"
        Me.txtTuhan.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTuhan.OutBackColor = System.Drawing.Color.White
        Me.txtTuhan.Size = New System.Drawing.Size(370, 22)
        Me.txtTuhan.TabIndex = 99
        Me.ToolTip1.SetToolTip(Me.txtTuhan, "ツベリクリン反応の実施日")
        Me.txtTuhan.Visible = False
        '
        'txtTuhan2
        '
        Me.txtTuhan2.BackColor = System.Drawing.Color.White
        Me.txtTuhan2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtTuhan2.Location = New System.Drawing.Point(122, 263)
        Me.txtTuhan2.Multiline = True
        Me.txtTuhan2.Name = "txtTuhan2"
        Me.txtTuhan2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTuhan2.OutBackColor = System.Drawing.Color.White
        Me.txtTuhan2.Size = New System.Drawing.Size(887, 70)
        Me.txtTuhan2.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.txtTuhan2, "ツベリクリン反応の実施日")
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.Color.Red
        Me.Label40.Location = New System.Drawing.Point(619, 691)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(52, 15)
        Me.Label40.TabIndex = 9
        Me.Label40.Text = "作成日"
        '
        'txtCreateDay
        '
        Me.txtCreateDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtCreateDay.Location = New System.Drawing.Point(682, 688)
        Me.txtCreateDay.Name = "txtCreateDay"
        Me.txtCreateDay.Size = New System.Drawing.Size(114, 22)
        Me.txtCreateDay.TabIndex = 10
        Me.txtCreateDay.Value = New Date(2012, 11, 2, 15, 58, 25, 385)
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Red
        Me.Label41.Location = New System.Drawing.Point(822, 691)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(37, 15)
        Me.Label41.TabIndex = 11
        Me.Label41.Text = "医師"
        '
        'cmbDoctor
        '
        Me.cmbDoctor.BackColor = System.Drawing.Color.White
        Me.cmbDoctor.FormattingEnabled = True
        Me.cmbDoctor.Location = New System.Drawing.Point(869, 688)
        Me.cmbDoctor.Name = "cmbDoctor"
        Me.cmbDoctor.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbDoctor.OutBackColor = System.Drawing.Color.White
        Me.cmbDoctor.Size = New System.Drawing.Size(151, 23)
        Me.cmbDoctor.TabIndex = 12
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(979, 100)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(98, 37)
        Me.cmdPrint.TabIndex = 13
        Me.cmdPrint.Text = "印刷(&P)"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'chkPreview
        '
        Me.chkPreview.AutoSize = True
        Me.chkPreview.Location = New System.Drawing.Point(979, 76)
        Me.chkPreview.Name = "chkPreview"
        Me.chkPreview.Size = New System.Drawing.Size(81, 19)
        Me.chkPreview.TabIndex = 14
        Me.chkPreview.Text = "プレビュー"
        Me.chkPreview.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 143)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1065, 539)
        Me.TabControl1.TabIndex = 29
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1057, 510)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "予防接種履歴"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label59)
        Me.GroupBox3.Controls.Add(Me.txtZuimaku)
        Me.GroupBox3.Controls.Add(Me.Label58)
        Me.GroupBox3.Controls.Add(Me.txtNoen)
        Me.GroupBox3.Controls.Add(Me.Label57)
        Me.GroupBox3.Controls.Add(Me.txtTifusu)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.txtDoc3)
        Me.GroupBox3.Controls.Add(Me.Label55)
        Me.GroupBox3.Controls.Add(Me.txtDoc2)
        Me.GroupBox3.Controls.Add(Me.Label56)
        Me.GroupBox3.Controls.Add(Me.txtDoc1)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.txtHPV3)
        Me.GroupBox3.Controls.Add(Me.Label52)
        Me.GroupBox3.Controls.Add(Me.txtHPV2)
        Me.GroupBox3.Controls.Add(Me.Label53)
        Me.GroupBox3.Controls.Add(Me.txtHPV1)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.txtHA3)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.txtHA2)
        Me.GroupBox3.Controls.Add(Me.Label50)
        Me.GroupBox3.Controls.Add(Me.txtHA1)
        Me.GroupBox3.Controls.Add(Me.Label44)
        Me.GroupBox3.Controls.Add(Me.txtJE4)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.txtJE3)
        Me.GroupBox3.Controls.Add(Me.Label46)
        Me.GroupBox3.Controls.Add(Me.txtJE2)
        Me.GroupBox3.Controls.Add(Me.Label47)
        Me.GroupBox3.Controls.Add(Me.txtJE1)
        Me.GroupBox3.Controls.Add(Me.XlsReportCtrl1)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.txtPC4)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.txtPC3)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.txtPC2)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.txtPC1)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.txtHib4)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.txtHib3)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.txtHib2)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.txtHib1)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.txtChickenPOX)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.txtHB3)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.txtHB2)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.txtHB1)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtMumps)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.txtRubella)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.txtBCG)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtTOPV2)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtTOPV1)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtMeasles)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtDT)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.txtDPTIPV4)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtDPTIPV3)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtDPTIPV2)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtDPTIPV1)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtDPT4)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtDPT3)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtDPT2)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtDPT1)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1041, 493)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "接種情報"
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(625, 457)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(107, 15)
        Me.Label59.TabIndex = 84
        Me.Label59.Text = "髄膜筋炎"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(308, 457)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(107, 15)
        Me.Label58.TabIndex = 82
        Me.Label58.Text = "ダニ媒介性脳炎"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(6, 457)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(107, 15)
        Me.Label57.TabIndex = 80
        Me.Label57.Text = "腸チフス"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(558, 426)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(45, 15)
        Me.Label54.TabIndex = 78
        Me.Label54.Text = "3回目"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(311, 426)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(45, 15)
        Me.Label55.TabIndex = 76
        Me.Label55.Text = "2回目"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(6, 426)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(107, 15)
        Me.Label56.TabIndex = 74
        Me.Label56.Text = "狂犬病  1回目"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(558, 398)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(45, 15)
        Me.Label51.TabIndex = 72
        Me.Label51.Text = "3回目"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(311, 398)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(45, 15)
        Me.Label52.TabIndex = 70
        Me.Label52.Text = "2回目"
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(6, 398)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(107, 15)
        Me.Label53.TabIndex = 68
        Me.Label53.Text = "子宮頸癌1回目"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(558, 373)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(45, 15)
        Me.Label48.TabIndex = 66
        Me.Label48.Text = "3回目"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(311, 373)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(45, 15)
        Me.Label49.TabIndex = 64
        Me.Label49.Text = "2回目"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(13, 370)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(100, 15)
        Me.Label50.TabIndex = 62
        Me.Label50.Text = "A型肝炎 1回目"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(800, 261)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(45, 15)
        Me.Label44.TabIndex = 38
        Me.Label44.Text = "4回目"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(557, 261)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(45, 15)
        Me.Label45.TabIndex = 36
        Me.Label45.Text = "3回目"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(309, 261)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(45, 15)
        Me.Label46.TabIndex = 34
        Me.Label46.Text = "2回目"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(3, 261)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(110, 15)
        Me.Label47.TabIndex = 32
        Me.Label47.Text = "日本脳炎 1回目"
        '
        'XlsReportCtrl1
        '
        Me.XlsReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsReportCtrl1.CtrlMode = VBReport.XlsReportCtrl.xlCtrlMode.C_CM_FIELD
        Me.XlsReportCtrl1.Location = New System.Drawing.Point(499, 35)
        Me.XlsReportCtrl1.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.XlsReportCtrl1.Name = "XlsReportCtrl1"
        Me.XlsReportCtrl1.Size = New System.Drawing.Size(85, 40)
        Me.XlsReportCtrl1.TabIndex = 23
        Me.XlsReportCtrl1.TempPath = ""
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(800, 317)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 15)
        Me.Label34.TabIndex = 54
        Me.Label34.Text = "4回目"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(558, 317)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(45, 15)
        Me.Label35.TabIndex = 52
        Me.Label35.Text = "3回目"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(309, 317)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(45, 15)
        Me.Label32.TabIndex = 50
        Me.Label32.Text = "2回目"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(8, 317)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(105, 15)
        Me.Label33.TabIndex = 48
        Me.Label33.Text = "肺炎球菌1回目"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(800, 289)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(45, 15)
        Me.Label30.TabIndex = 46
        Me.Label30.Text = "4回目"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(557, 289)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(45, 15)
        Me.Label31.TabIndex = 44
        Me.Label31.Text = "3回目"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(309, 289)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 15)
        Me.Label28.TabIndex = 42
        Me.Label28.Text = "2回目"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(43, 289)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 15)
        Me.Label29.TabIndex = 40
        Me.Label29.Text = "Hib 1回目"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(538, 201)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(93, 15)
        Me.Label26.TabIndex = 26
        Me.Label26.Text = "Chicken POX"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(558, 345)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(45, 15)
        Me.Label27.TabIndex = 60
        Me.Label27.Text = "3回目"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(311, 345)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(45, 15)
        Me.Label24.TabIndex = 58
        Me.Label24.Text = "2回目"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(13, 342)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 15)
        Me.Label25.TabIndex = 56
        Me.Label25.Text = "B型肝炎 1回目"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(580, 229)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(51, 15)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "Mumps"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(61, 229)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(52, 15)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Rubella"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(76, 201)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 15)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "BCG"
        '
        'txtBCG
        '
        Me.txtBCG.BackColor = System.Drawing.Color.White
        Me.txtBCG.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtBCG.Location = New System.Drawing.Point(119, 198)
        Me.txtBCG.Name = "txtBCG"
        Me.txtBCG.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtBCG.OutBackColor = System.Drawing.Color.White
        Me.txtBCG.Size = New System.Drawing.Size(370, 22)
        Me.txtBCG.TabIndex = 25
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(543, 173)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 15)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "TOPV 2回目"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(25, 173)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 15)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "TOPV 1回目"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(573, 145)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 15)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Measles"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(82, 145)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(31, 15)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "DT "
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(523, 117)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 15)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "DPT+IPV 4回目"
        '
        'txtDPTIPV4
        '
        Me.txtDPTIPV4.BackColor = System.Drawing.Color.White
        Me.txtDPTIPV4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDPTIPV4.Location = New System.Drawing.Point(637, 114)
        Me.txtDPTIPV4.Name = "txtDPTIPV4"
        Me.txtDPTIPV4.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDPTIPV4.OutBackColor = System.Drawing.Color.White
        Me.txtDPTIPV4.Size = New System.Drawing.Size(370, 22)
        Me.txtDPTIPV4.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 117)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(108, 15)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "DPT+IPV 3回目"
        '
        'txtDPTIPV3
        '
        Me.txtDPTIPV3.BackColor = System.Drawing.Color.White
        Me.txtDPTIPV3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDPTIPV3.Location = New System.Drawing.Point(119, 114)
        Me.txtDPTIPV3.Name = "txtDPTIPV3"
        Me.txtDPTIPV3.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDPTIPV3.OutBackColor = System.Drawing.Color.White
        Me.txtDPTIPV3.Size = New System.Drawing.Size(370, 22)
        Me.txtDPTIPV3.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(523, 89)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 15)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "DPT+IPV 2回目"
        '
        'txtDPTIPV2
        '
        Me.txtDPTIPV2.BackColor = System.Drawing.Color.White
        Me.txtDPTIPV2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDPTIPV2.Location = New System.Drawing.Point(637, 86)
        Me.txtDPTIPV2.Name = "txtDPTIPV2"
        Me.txtDPTIPV2.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDPTIPV2.OutBackColor = System.Drawing.Color.White
        Me.txtDPTIPV2.Size = New System.Drawing.Size(370, 22)
        Me.txtDPTIPV2.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 89)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 15)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "DPT+IPV 1回目"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(553, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 15)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "DPT 4回目"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(40, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 15)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "DPT 3回目"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(553, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 15)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "DPT 2回目"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(40, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "DPT 1回目"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1057, 510)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "抗体検査結果"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtBCGComment)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.txtTuhan2)
        Me.GroupBox4.Controls.Add(Me.Label60)
        Me.GroupBox4.Controls.Add(Me.txtTuhan)
        Me.GroupBox4.Controls.Add(Me.txtChickenPOX_Comment)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.txtChickenPOX_Date)
        Me.GroupBox4.Controls.Add(Me.txtRubella_Comment)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.txtRubella_Date)
        Me.GroupBox4.Controls.Add(Me.txtMumps_Comment)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.txtMumps_Date)
        Me.GroupBox4.Controls.Add(Me.txtMeasles_Comment)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.txtMeasles_Date)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 20)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1034, 484)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "結果"
        '
        'txtBCGComment
        '
        Me.txtBCGComment.BackColor = System.Drawing.Color.White
        Me.txtBCGComment.Location = New System.Drawing.Point(121, 373)
        Me.txtBCGComment.Multiline = True
        Me.txtBCGComment.Name = "txtBCGComment"
        Me.txtBCGComment.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtBCGComment.OutBackColor = System.Drawing.Color.White
        Me.txtBCGComment.Size = New System.Drawing.Size(888, 36)
        Me.txtBCGComment.TabIndex = 102
        Me.txtBCGComment.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(48, 376)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 15)
        Me.Label20.TabIndex = 101
        Me.Label20.Text = "BCG注釈"
        Me.Label20.Visible = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(22, 263)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(99, 15)
        Me.Label60.TabIndex = 98
        Me.Label60.Text = "ツベリクリン反応" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(21, 198)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(93, 15)
        Me.Label39.TabIndex = 95
        Me.Label39.Text = "Chicken POX"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(63, 137)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(52, 15)
        Me.Label38.TabIndex = 92
        Me.Label38.Text = "Rubella"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(63, 81)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(51, 15)
        Me.Label37.TabIndex = 89
        Me.Label37.Text = "Mumps"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(63, 25)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(58, 15)
        Me.Label36.TabIndex = 86
        Me.Label36.Text = "Measles"
        '
        'cmdSearch_HOST
        '
        Me.cmdSearch_HOST.Location = New System.Drawing.Point(536, 11)
        Me.cmdSearch_HOST.Name = "cmdSearch_HOST"
        Me.cmdSearch_HOST.Size = New System.Drawing.Size(98, 37)
        Me.cmdSearch_HOST.TabIndex = 6
        Me.cmdSearch_HOST.Text = "ﾎｽﾄ検索(&H)"
        Me.cmdSearch_HOST.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1082, 719)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.chkPreview)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmbDoctor)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.txtCreateDay)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "英文予防接種証明書発行業務 "
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
