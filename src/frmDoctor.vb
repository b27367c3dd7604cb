''' <summary>
''' Lets the user edit the doctor master list in a grid and saves it by replacing the whole table.
''' On load the grid is filled from the shared arrays strDoctorName, strDoctorName_English and
''' strDoctor_Email. Save uses intDBType to pick the SQL Server path or the Compact path. Each path
''' opens the database, deletes every doctor row, inserts one row per grid line that has a name,
''' commits, and closes the database in Finally. The form closes after Save or Cancel, and errors
''' are only shown in message boxes.
''' </summary>
Public Class frmDoctor

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Ret As Integer

        'レコードが１件もない場合、処理しない
        If Me.dgvData.Rows.Count > 1 Then
            ' An intDBType of 1 selects SQL Server; any other value uses the Compact database.
            If intDBType = 1 Then
                Ret = Put_Data_SQL()
            Else
                Ret = Put_Data_Compact()
            End If
        End If

        ' The form closes whether or not the save worked; any failure has already been shown by a
        ' message box inside the save function.
        Me.Close()
    End Sub

    Private Sub frmDoctor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Ret As Integer
        Me.Icon = frmMain.Icon
        Ret = Set_Data()
    End Sub
    ''' <summary>
    ''' Builds each INSERT as literal SQL text, so every value is quoted by hand: a name such as
    ''' O'Neil becomes 'O''Neil'.
    ''' </summary>
    Private Function Put_Data_Compact() As Integer
        Dim Ret As Integer
        Dim Sql_Msg As String = ""
        Dim SubSql_Msg As String = ""
        Dim iLoop As Integer = 0
        Dim RowCount As Integer = 0
        Dim str医師名 As String = ""
        Dim str医師名英 As String = ""
        Dim strEmail As String = ""

        'レコードが１件もない場合、処理しない
        If Me.dgvData.Rows.Count <= 1 Then
            '処理しないで終了
            Exit Function
        End If
        Try
            'データベースをオープン
            Ret = DB_Open_Compact()
            ' The delete and the inserts run in one transaction: the close in Finally rolls them back
            ' unless the commit at the end ran, so a failure keeps the old rows.
            If Ret = 0 Then SqlCeCmd.Transaction = SqlCeConn.BeginTransaction()
            '------------------------------------------------------------
            '          医師マスタ処理
            '------------------------------------------------------------
            Sql_Msg = "DELETE FROM 医師"
            Ret = Execute_Query_Compact(Sql_Msg, 0)
            If Ret = 0 Then
                '全件削除実行時
                With dgvData
                    ' RowCount is the last row index, so the loop also reaches the blank new-entry
                    ' row, which the Nothing check then skips.
                    RowCount = .Rows.Count - 1
                    Sql_Msg = "INSERT INTO 医師(医師名,医師名英,EMAIL)"
                    For iLoop = 0 To RowCount

                        '------------------------
                        '新規データ追加
                        '------------------------
                        If .Rows(iLoop).Cells(0).Value Is Nothing Then
                            'なにもしないで次のループへ
                        Else
                            str医師名 = .Rows(iLoop).Cells(0).Value.ToString
                            '文字列中に1つの[']が入っていた場合、2つに変換し、'で囲む
                            str医師名 = "'" & str医師名.Replace("'", "''") & "'"
                            If .Rows(iLoop).Cells(1).Value Is Nothing Then
                                ' NULL is left unquoted so the column stores a real NULL rather
                                ' than the text "NULL".
                                str医師名英 = "NULL"
                            Else
                                str医師名英 = .Rows(iLoop).Cells(1).Value.ToString
                                '文字列中に1つの[']が入っていた場合、2つに変換し、'で囲む
                                str医師名英 = "'" & str医師名英.Replace("'", "''") & "'"
                            End If
                            If .Rows(iLoop).Cells(2).Value Is Nothing Then
                                strEmail = "NULL"
                            Else
                                strEmail = .Rows(iLoop).Cells(2).Value.ToString
                                '文字列中に1つの[']が入っていた場合、2つに変換し、'で囲む
                                strEmail = "'" & strEmail.Replace("'", "''") & "'"
                            End If
                            '保存実行
                            SubSql_Msg = " Values (" & str医師名 & "," _
                                                     & str医師名英 & "," _
                                                     & strEmail & ")"
                            Ret = Execute_Query_Compact(Sql_Msg & SubSql_Msg, 0)
                            ' Leaving here skips the Commit, and the calling Save handler still
                            ' closes the form.
                            If Ret = -1 Then
                                MessageBox.Show("データが保存できません。", _
                                                "エラー発生", _
                                                MessageBoxButtons.OK, _
                                                MessageBoxIcon.Warning)
                                Exit Function
                            End If
                        End If
                    Next iLoop
                End With
            Else
                MessageBox.Show("現在の医師マスタが削除できません。", _
                                                "エラー発生", _
                                                MessageBoxButtons.OK, _
                                                MessageBoxIcon.Warning)
                ' The delete failed, so no insert is tried.
                Exit Function
            End If
            ' Reached only after every named row has been inserted.
            SqlCeCmd.Transaction.Commit()

        Catch ex As Exception
            ' Any exception, including one from opening the database, ends here before the Commit.
            MessageBox.Show(ex.Message, _
                            "エラー発生", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Exit Function
        Finally
            Ret = DB_Close_Compact()
        End Try
    End Function
    ''' <summary>
    ''' SQL Server counterpart of Put_Data_Compact: replaces the doctor table with the grid rows,
    ''' passing the values as parameters.
    ''' </summary>
    Private Function Put_Data_SQL() As Integer
        Dim Ret As Integer
        Dim iLoop As Integer = 0

        Try
            'データベースをオープン
            Ret = DB_Open_SQL()
            ' One transaction, as in Put_Data_Compact; the inserts take it from sqlCmd.
            If Ret = 0 Then sqlCmd.Transaction = sqlConn.BeginTransaction()
            ' The delete runs only if the open succeeded, so an open failure and a delete failure
            ' show the same message.
            If Ret = 0 Then Ret = Execute_Query("DELETE FROM 医師", 0)
            If Ret <> 0 Then
                MessageBox.Show("現在の医師マスタが削除できません。", _
                                                "エラー発生", _
                                                MessageBoxButtons.OK, _
                                                MessageBoxIcon.Warning)
                Exit Function
            End If
            With dgvData
                For iLoop = 0 To .Rows.Count - 1
                    ' The blank new-entry row has no name and is skipped, as in Put_Data_Compact.
                    If .Rows(iLoop).Cells(0).Value IsNot Nothing Then
                        ' A new command is made for each row but keeps the same connection and the
                        ' transaction of the previous command, so sqlCmd.Transaction still refers
                        ' to the same transaction at the Commit.
                        sqlCmd = New SqlClient.SqlCommand("INSERT INTO 医師(医師名,医師名英,EMAIL) Values (@name,@english,@email)", sqlConn, sqlCmd.Transaction)
                        sqlCmd.Parameters.AddWithValue("@name", .Rows(iLoop).Cells(0).Value.ToString)
                        ' A Nothing cell becomes DBNull and is stored as NULL; the other values go
                        ' in as parameters, so quotes need no doubling.
                        sqlCmd.Parameters.AddWithValue("@english", If(.Rows(iLoop).Cells(1).Value, DBNull.Value))
                        sqlCmd.Parameters.AddWithValue("@email", If(.Rows(iLoop).Cells(2).Value, DBNull.Value))
                        ' An error here jumps to the Catch and skips the Commit.
                        sqlCmd.ExecuteNonQuery()
                    End If
                Next iLoop
            End With
            sqlCmd.Transaction.Commit()

        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                            "エラー発生", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Exit Function
        Finally
            ' Finally runs on every exit, including the early Exit Function after a failed delete.
            Ret = DB_Close_SQL()
        End Try
    End Function
    ''' <summary>
    ''' Copies array slots 1 to 20 into the grid, skipping slots whose name is empty. For example,
    ''' names in slots 2 and 5 fill grid rows 0 and 1.
    ''' </summary>
    Private Function Set_Data() As Integer
        Dim iLoop As Integer = 0
        ' It starts at -1 so that the first added row gets index 0.
        Dim RowCount As Integer = -1
        Try
            With dgvData
                ' The grid stays hidden while it is filled and is shown again after the loop.
                .Visible = False
                For iLoop = 1 To 20
                    If strDoctorName(iLoop).Length > 0 Then
                        RowCount += 1
                        .Rows.Add()
                        .Rows(RowCount).Cells(0).Value = strDoctorName(iLoop)
                        .Rows(RowCount).Cells(1).Value = strDoctorName_English(iLoop)
                        .Rows(RowCount).Cells(2).Value = strDoctor_Email(iLoop)
                    End If
                    ' Lets the window process pending messages once per slot while the grid is
                    ' filled.
                    Application.DoEvents()
                Next iLoop
                .Visible = True
            End With
        Catch ex As Exception
        End Try
    End Function

End Class
