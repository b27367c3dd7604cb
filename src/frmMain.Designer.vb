<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSCode As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents txtSName As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFurigana As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCode As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtName As wakoTextBoxKana.WakoTextBoxKana.WakoTextBoxKana
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbSex As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBirthday As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCreateDay As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents cmbDoctor As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents chkPreview As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolDoctor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtRomaji As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents mnuHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHistorySearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtHPV3 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtHPV2 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtHPV1 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtHA3 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtHA2 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtHA1 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtJE4 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtJE3 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtJE2 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtJE1 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents XlsReportCtrl1 As VBReport.XlsReportCtrl.XlsReportCtrl
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtPC4 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtPC3 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtPC2 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtPC1 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtHib4 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtHib3 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtHib2 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtHib1 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtChickenPOX As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtHB3 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtHB2 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtHB1 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtMumps As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtRubella As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtBCG As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTOPV2 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtTOPV1 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtMeasles As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtDT As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDPTIPV4 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDPTIPV3 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDPTIPV2 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDPTIPV1 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDPT4 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDPT3 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDPT2 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDPT1 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtChickenPOX_Comment As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtChickenPOX_Date As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtRubella_Comment As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtRubella_Date As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtMumps_Comment As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtMumps_Date As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtMeasles_Comment As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtMeasles_Date As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtDoc3 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtDoc2 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtDoc1 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtZuimaku As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtNoen As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtTifusu As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtBCGComment As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtTuhan2 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents txtTuhan As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents mnuToolHost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdSearch_HOST As System.Windows.Forms.Button

End Class
