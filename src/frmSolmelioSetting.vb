''' <summary>
''' Lets the user view and change the data file path held in strSolmelioDBName. Loading puts the
''' path in txtDataFile, browsing can replace it, and saving copies the box back before calling
''' Put_Sys_Solmelio; cancel closes without writing anything.
''' </summary>
Public Class frmSolmelioSetting

    Private Sub frmSolmelioSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtDataFile.Text = strSolmelioDBName
    End Sub

    Private Sub cmdSansyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSansyo.Click
        Dim strFileName As String

        strFileName = Get_FileName("", Get_AppPath(), "データファイル(*.mdb)|*.mdb|すべてのファイル(*.*)|*.*", "Dynamicsのデータファイル")
        ' An empty result from the file dialog leaves the box unchanged.
        If strFileName.Length > 0 Then
            txtDataFile.Text = strFileName
        End If
    End Sub

    ' The connection is opened once at start-up, so a changed path takes effect at the next start.
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim intRet As Integer

        ' The global is set first because Put_Sys_Solmelio takes no arguments.
        strSolmelioDBName = txtDataFile.Text
        intRet = Put_Sys_Solmelio()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
