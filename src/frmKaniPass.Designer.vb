<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKaniPass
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
        Me.lblProductID = New System.Windows.Forms.Label()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.lnkMember = New System.Windows.Forms.LinkLabel()
        Me.cmdRegist = New System.Windows.Forms.Button()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "製品ID"
        '
        'lblProductID
        '
        Me.lblProductID.AutoSize = True
        Me.lblProductID.Location = New System.Drawing.Point(100, 15)
        Me.lblProductID.Name = "lblProductID"
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Location = New System.Drawing.Point(12, 45)
        Me.lblDays.Name = "lblDays"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "登録コード"
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(100, 75)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.Size = New System.Drawing.Size(250, 22)
        Me.txtPass.TabIndex = 0
        '
        'lnkMember
        '
        Me.lnkMember.AutoSize = True
        Me.lnkMember.Location = New System.Drawing.Point(12, 110)
        Me.lnkMember.Name = "lnkMember"
        '
        'cmdRegist
        '
        Me.cmdRegist.Location = New System.Drawing.Point(40, 140)
        Me.cmdRegist.Name = "cmdRegist"
        Me.cmdRegist.Size = New System.Drawing.Size(90, 28)
        Me.cmdRegist.TabIndex = 1
        Me.cmdRegist.Text = "登録"
        '
        'cmdContinue
        '
        Me.cmdContinue.Location = New System.Drawing.Point(140, 140)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(90, 28)
        Me.cmdContinue.TabIndex = 2
        Me.cmdContinue.Text = "試用を続ける"
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(240, 140)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(90, 28)
        Me.cmdEnd.TabIndex = 3
        Me.cmdEnd.Text = "終了"
        '
        'frmKaniPass
        '
        Me.ClientSize = New System.Drawing.Size(370, 185)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblProductID)
        Me.Controls.Add(Me.lblDays)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.lnkMember)
        Me.Controls.Add(Me.cmdRegist)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.cmdEnd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKaniPass"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "製品登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblProductID As System.Windows.Forms.Label
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents lnkMember As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdRegist As System.Windows.Forms.Button
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
End Class
