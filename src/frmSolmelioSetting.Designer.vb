<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSolmelioSetting
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDataFile = New System.Windows.Forms.TextBox()
        Me.cmdSansyo = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "データファイル"
        '
        'txtDataFile
        '
        Me.txtDataFile.Location = New System.Drawing.Point(100, 15)
        Me.txtDataFile.Name = "txtDataFile"
        Me.txtDataFile.Size = New System.Drawing.Size(300, 22)
        Me.txtDataFile.TabIndex = 0
        '
        'cmdSansyo
        '
        Me.cmdSansyo.Location = New System.Drawing.Point(410, 13)
        Me.cmdSansyo.Name = "cmdSansyo"
        Me.cmdSansyo.Size = New System.Drawing.Size(60, 26)
        Me.cmdSansyo.TabIndex = 1
        Me.cmdSansyo.Text = "参照"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(290, 55)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(85, 28)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "保存"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(385, 55)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(85, 28)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "キャンセル"
        '
        'frmSolmelioSetting
        '
        Me.ClientSize = New System.Drawing.Size(485, 95)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDataFile)
        Me.Controls.Add(Me.cmdSansyo)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSolmelioSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dynamics接続設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDataFile As System.Windows.Forms.TextBox
    Friend WithEvents cmdSansyo As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
