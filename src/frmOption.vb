''' <summary>
''' Edits user details, printer name and save folder held in shared variables: loading copies them
''' into the controls and lists installed printers, Save copies the control text back and calls
''' Put_Sys, and Cancel just closes, leaving the variables unchanged.
''' </summary>
Public Class frmOption

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSansyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSansyo.Click
        Dim strName As String

        strName = Get_Forder("データを保存するフォルダー", Get_AppPath())

        ' An empty string from Get_Forder leaves the current folder text in place.
        If strName.Length > 0 Then
            txtForderName.Text = strName
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim ret As Integer

        ' Every field is copied back before Put_Sys runs, so Put_Sys sees the edited values.
        strUserName = txtName.Text
        strUserName2 = txtName2.Text
        strUserAddress = txtAddress.Text
        strUserTel = txtTel.Text
        strUserFAX = txtFax.Text
        strPrinterName = cmbPrinter.Text
        strSaveForderName = txtForderName.Text

        ret = Put_Sys()

        Me.Close()
    End Sub

    Private Sub frmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim PrinterName As String

        Me.Icon = frmMain.Icon

        txtName.Text = strUserName
        txtName2.Text = strUserName2
        txtAddress.Text = strUserAddress
        txtTel.Text = strUserTel
        txtFax.Text = strUserFAX
        ' The stored printer name is set here, before the installed printer names are added to the
        ' list.
        cmbPrinter.Text = strPrinterName
        txtForderName.Text = strSaveForderName


        'プリンタ名称を取得して、コンボボックスに設定する
        For Each PrinterName In System.Drawing.Printing.PrinterSettings.InstalledPrinters

            '取得したプリンタ名称一覧をコンボボックスに設定
            cmbPrinter.Items.Add(PrinterName)

        Next


    End Sub
End Class
