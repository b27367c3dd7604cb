' A settings dialog that lets the user choose between a local .sdf database file and a SQL Server
' connection. On load it fills its text boxes from shared module-level settings, and on save it
' writes them back. It can also try a connection before saving. The two radio buttons decide which
' set of shared variables the boxes map to, and the browse button is enabled only for the file
' option. The file-option test temporarily puts the box values into the shared variables and
' restores the earlier values after the attempt.
Imports System.Data.SqlClient

Public Class frmOptionDB3

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSansyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSansyo.Click
        Dim strFileName As String

        ' The file dialog opens in the application folder, proposes strDefaultFileName and filters
        ' on .sdf files; an empty name leaves the current box text untouched.
        strFileName = Get_FileName(strDefaultFileName, Get_AppPath(), "データファイル(*.sdf)|*.sdf|すべてのファイル(*.*)|*.*", "データベースファイル")
        If strFileName.Length > 0 Then
            txtDB.Text = strFileName
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim intRet As Integer

        ' The file option stores its path and password in the CE variables and sets type 2; the
        ' server option sets type 1, and intADOSettingSaveFlag picks which of the two save
        ' routines is called.
        If optCompact.Checked = True Then
            strDBFileNameCE = txtDB.Text
            strSQLCEPassword = txtPass.Text

            intDBType = 2
            intRet = Put_Sys_Compact()

        Else
            strSQLName = txtServer.Text
            strSQLID = txtUser.Text
            strSQLPassword = txtPass.Text

            strDBFilename = txtDB.Text

            intDBType = 1

            If intADOSettingSaveFlag = 0 Then
                intRet = Put_SysADO()
            Else
                intRet = Put_SysADO_Config()
            End If
        End If
        ' The type is written after either branch, so the next load of this form selects the
        ' matching radio button; the return values are not checked.
        intRet = Put_Sys_DBType()
        Me.Close()
    End Sub

    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        Dim strCnct As String = ""
        Dim strOLD As String = ""
        Dim strOLDCE As String = ""
        Dim strOLDCEPW As String = ""

        If optCompact.Checked = True Then
            If txtDB.Text.Length = 0 Then
                MessageBox.Show("指定を行ってからテストを行って下さい。", "テスト接続", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor
            ' 一旦古いのを保存

            strOLDCE = strConnectionStringCE
            strOLD = strDBFileNameCE
            strOLDCEPW = strSQLCEPassword

            ' Create_Connection_Compact and DB_Open_Compact work from the shared variables, so the
            ' box values are placed there only for this test and the three saved values are put
            ' back after the close.
            strDBFileNameCE = txtDB.Text
            strSQLCEPassword = txtPass.Text

            strConnectionStringCE = Create_Connection_Compact()

            Dim intRet As Integer
            intRet = DB_Open_Compact()
            ' A return of 0 from DB_Open_Compact counts as success; any other value shows the
            ' failure message.
            If intRet = 0 Then
                Cursor.Current = Cursors.Arrow
                MessageBox.Show("正常に接続できました。", "接続テスト", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Cursor.Current = Cursors.Arrow
                MessageBox.Show("接続できません", "接続テスト", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            intRet = DB_Close_Compact()

            strConnectionStringCE = strOLDCE
            strDBFileNameCE = strOLD
            strSQLCEPassword = strOLDCEPW
        Else
            If txtServer.TextLength = 0 OrElse txtDB.TextLength = 0 Then
                MessageBox.Show("指定を行ってからテストを行って下さい。", "テスト接続", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If


            Cursor.Current = Cursors.WaitCursor

            ' An empty user name selects Windows authentication (SSPI); otherwise SQL login is
            ' used, and the Password key is added only when one was typed. Example: server S,
            ' database D, user U, no password gives Data Source=S;Integrated
            ' Security=false;Initial Catalog=D;User ID=U;
            If txtUser.TextLength = 0 Then
                    strCnct = "Data Source=" & txtServer.Text & ";Integrated Security=SSPI;Initial Catalog=" & txtDB.Text & ";"
                Else
                    strCnct = "Data Source=" & txtServer.Text & ";Integrated Security=false;Initial Catalog=" & txtDB.Text & ";"
                    If txtPass.TextLength = 0 Then
                        strCnct = strCnct & "User ID=" & txtUser.Text & ";"
                    Else
                        strCnct = strCnct & "User ID=" & txtUser.Text & ";Password=" & txtPass.Text & ";"
                    End If
                End If

                Try
                    sqlConn = New SqlClient.SqlConnection(strCnct)
                    sqlCmd = New SqlClient.SqlCommand()
                    With sqlCmd
                        .CommandType = CommandType.Text
                        ' Reading sysobjects checks that the login can query the chosen database,
                        ' not only that the server answers.
                        .CommandText = "select * From sysobjects"
                        .Connection = sqlConn
                    End With

                    sqlConn.Open()
                    sqlDataRdr = sqlCmd.ExecuteReader()

                    Cursor.Current = Cursors.Arrow
                    MessageBox.Show("正常に接続できました。", "接続テスト", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Catch exx As Exception
                    Cursor.Current = Cursors.Arrow
                    ' The full exception text is shown as the failure message.
                    MsgBox(exx.ToString)
                Finally
                    ' The Finally block closes the shared reader and connection whether the query
                    ' succeeded or failed.
                    If Not (sqlDataRdr Is Nothing) Then
                        sqlDataRdr.Close()
                    End If
                    If sqlConn.State <> ConnectionState.Closed Then
                        sqlConn.Close()
                    End If
                End Try
            End If
    End Sub

    Private Sub frmOptionDB3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any type other than 2 is shown as the server option.
        If intDBType = 2 Then
            optCompact.Checked = True
            cmdSansyo.Enabled = True

            txtDB.Text = strDBFileNameCE
            txtPass.Text = strSQLCEPassword

        Else
            optSQLServer.Checked = True
            cmdSansyo.Enabled = False

            txtServer.Text = strSQLName
            txtUser.Text = strSQLID
            txtPass.Text = strSQLPassword

            txtDB.Text = strDBFilename
        End If
    End Sub

    Private Sub optSQLServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSQLServer.CheckedChanged
        ' Each radio handler keeps the browse button in step with the selection, since only the
        ' file option uses a file path.
        cmdSansyo.Enabled = Not (optSQLServer.Checked)
    End Sub

    Private Sub optCompact_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCompact.CheckedChanged
        cmdSansyo.Enabled = optCompact.Checked
    End Sub
End Class
