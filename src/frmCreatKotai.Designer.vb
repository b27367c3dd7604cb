<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreatKotai
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDay = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbName = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgvData = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtTuikaDay = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkIMMUNIZED = New System.Windows.Forms.CheckBox
        Me.optHantei2 = New System.Windows.Forms.RadioButton
        Me.optHantei1 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkBairitu = New System.Windows.Forms.CheckBox
        Me.txtKoutai = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtJapan = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtEnglish = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDay)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 46)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(435, 60)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検査日"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(239, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "例) S40/3/24 , H3/8/5"
        '
        'txtDay
        '
        Me.txtDay.BackColor = System.Drawing.Color.White
        Me.txtDay.Location = New System.Drawing.Point(69, 31)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDay.OutBackColor = System.Drawing.Color.White
        Me.txtDay.Size = New System.Drawing.Size(152, 22)
        Me.txtDay.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "日付"
        '
        'lbName
        '
        Me.lbName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbName.Location = New System.Drawing.Point(12, 9)
        Me.lbName.Name = "lbName"
        Me.lbName.Size = New System.Drawing.Size(436, 24)
        Me.lbName.TabIndex = 1
        Me.lbName.Text = "*"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvData)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 113)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(435, 252)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "選択指定"
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.dgvData.Location = New System.Drawing.Point(6, 21)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        Me.dgvData.RowTemplate.Height = 21
        Me.dgvData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvData.Size = New System.Drawing.Size(423, 222)
        Me.dgvData.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "内容"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 360
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(455, 56)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(100, 38)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "決定(&O)"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(453, 136)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(100, 38)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtTuikaDay)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.chkIMMUNIZED)
        Me.GroupBox3.Controls.Add(Me.optHantei2)
        Me.GroupBox3.Controls.Add(Me.optHantei1)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.chkBairitu)
        Me.GroupBox3.Controls.Add(Me.txtKoutai)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 372)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(435, 121)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "検査値"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(324, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 15)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "例) S40/3/24 "
        '
        'txtTuikaDay
        '
        Me.txtTuikaDay.BackColor = System.Drawing.Color.White
        Me.txtTuikaDay.Location = New System.Drawing.Point(154, 89)
        Me.txtTuikaDay.Name = "txtTuikaDay"
        Me.txtTuikaDay.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTuikaDay.OutBackColor = System.Drawing.Color.White
        Me.txtTuikaDay.Size = New System.Drawing.Size(152, 22)
        Me.txtTuikaDay.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(66, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 15)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "追加接種日"
        '
        'chkIMMUNIZED
        '
        Me.chkIMMUNIZED.AutoSize = True
        Me.chkIMMUNIZED.Location = New System.Drawing.Point(262, 61)
        Me.chkIMMUNIZED.Name = "chkIMMUNIZED"
        Me.chkIMMUNIZED.Size = New System.Drawing.Size(116, 19)
        Me.chkIMMUNIZED.TabIndex = 6
        Me.chkIMMUNIZED.Text = "追加接種不要"
        Me.chkIMMUNIZED.UseVisualStyleBackColor = True
        '
        'optHantei2
        '
        Me.optHantei2.AutoSize = True
        Me.optHantei2.Location = New System.Drawing.Point(201, 60)
        Me.optHantei2.Name = "optHantei2"
        Me.optHantei2.Size = New System.Drawing.Size(55, 19)
        Me.optHantei2.TabIndex = 5
        Me.optHantei2.TabStop = True
        Me.optHantei2.Text = "陽性"
        Me.optHantei2.UseVisualStyleBackColor = True
        '
        'optHantei1
        '
        Me.optHantei1.AutoSize = True
        Me.optHantei1.Location = New System.Drawing.Point(69, 60)
        Me.optHantei1.Name = "optHantei1"
        Me.optHantei1.Size = New System.Drawing.Size(55, 19)
        Me.optHantei1.TabIndex = 4
        Me.optHantei1.TabStop = True
        Me.optHantei1.Text = "陰性"
        Me.optHantei1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "判定"
        '
        'chkBairitu
        '
        Me.chkBairitu.AutoSize = True
        Me.chkBairitu.Location = New System.Drawing.Point(242, 24)
        Me.chkBairitu.Name = "chkBairitu"
        Me.chkBairitu.Size = New System.Drawing.Size(92, 19)
        Me.chkBairitu.TabIndex = 2
        Me.chkBairitu.Text = "倍率で扱う"
        Me.chkBairitu.UseVisualStyleBackColor = True
        '
        'txtKoutai
        '
        Me.txtKoutai.BackColor = System.Drawing.Color.White
        Me.txtKoutai.Location = New System.Drawing.Point(69, 21)
        Me.txtKoutai.Name = "txtKoutai"
        Me.txtKoutai.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtKoutai.OutBackColor = System.Drawing.Color.White
        Me.txtKoutai.Size = New System.Drawing.Size(152, 22)
        Me.txtKoutai.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "値"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtJapan)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.txtEnglish)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 500)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(434, 83)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "直接入力"
        '
        'txtJapan
        '
        Me.txtJapan.BackColor = System.Drawing.Color.White
        Me.txtJapan.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtJapan.Location = New System.Drawing.Point(49, 52)
        Me.txtJapan.Name = "txtJapan"
        Me.txtJapan.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtJapan.OutBackColor = System.Drawing.Color.White
        Me.txtJapan.Size = New System.Drawing.Size(379, 22)
        Me.txtJapan.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 15)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "日文"
        '
        'txtEnglish
        '
        Me.txtEnglish.BackColor = System.Drawing.Color.White
        Me.txtEnglish.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEnglish.Location = New System.Drawing.Point(49, 24)
        Me.txtEnglish.Name = "txtEnglish"
        Me.txtEnglish.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtEnglish.OutBackColor = System.Drawing.Color.White
        Me.txtEnglish.Size = New System.Drawing.Size(379, 22)
        Me.txtEnglish.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "英文"
        '
        'frmCreatKotai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(562, 595)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lbName)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCreatKotai"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "抗体価　関連項目入力補助"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDay As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbName As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkBairitu As System.Windows.Forms.CheckBox
    Friend WithEvents txtKoutai As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optHantei2 As System.Windows.Forms.RadioButton
    Friend WithEvents optHantei1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtJapan As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEnglish As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTuikaDay As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkIMMUNIZED As System.Windows.Forms.CheckBox
End Class
