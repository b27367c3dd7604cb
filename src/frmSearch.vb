''' <summary>
''' Lets the user search vaccination records, then open a record's PDF certificate or export the
''' results to CSV. On load the form fills the doctor list and builds a fixed 61-column grid in
''' Set_Grid. cmdSearch turns the filter boxes into one SELECT statement and passes it to
''' Set_Data_SQL or Set_Data_Compact, chosen by intDBType. Both loaders clear the grid and refill it
''' row by row in the same column order. cmdDisp and cmdOut only read the grid. cmdDisp uses the
''' patient number and issue date in the current row to find a PDF under strSaveForderName, and
''' cmdOut writes every row to a CSV file.
''' </summary>
Public Class frmSearch

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the certificate PDF for the selected row. The path is built from strSaveForderName,
    ''' three nine-digit folder levels derived from the patient number, and a file name carrying the
    ''' issue date. If no folder is set, or File_Found reports the file missing, nothing happens and
    ''' no message is shown.
    ''' </summary>
    Private Sub cmdDisp_Click(sender As System.Object, e As System.EventArgs) Handles cmdDisp.Click
        Dim strRes As String
        Dim strDate As String
        Dim RecNo As Integer
        Dim rowIndex As Integer
        Dim strForderName1 As String = ""
        Dim strFilename As String = ""

        strDate = ""
        strFilename = ""

        ' An empty grid has no row to read, so the handler stops before using CurrentCellAddress.
        If dgvData.Rows.Count = 0 Then Exit Sub
        Dim cellAddress As System.Drawing.Point = dgvData.CurrentCellAddress
        ' CurrentCellAddress.Y is the row index of the current cell. Because Set_Grid sets
        ' FullRowSelect, clicking any cell in a row makes that row the one read here.
        rowIndex = cellAddress.Y
        ' Cell 0 holds the patient number as set by Set_Data_Compact or Set_Data_SQL. It must parse
        ' as an integer, because it names the certificate folder below.
        strRes = dgvData.Rows(rowIndex).Cells(0).Value.ToString
        ' Integer.Parse accepts only a whole number, and no Try surrounds this handler, so a blank
        ' or non-numeric patient number raises its exception out of the click.
        RecNo = Integer.Parse(strRes)

        ' Cell 5 holds the issue date as the loaders stored it, with any "0:00:00" time part
        ' already removed, so only the date reaches the file name.
        strDate = dgvData.Rows(rowIndex).Cells(5).Value.ToString

        ' An empty strSaveForderName means no certificate folder is configured, so the method
        ' exits without building a path.
        If strSaveForderName.Length > 0 Then
            ' Fix truncates the floating-point division, which gives the thousand and hundred
            ' buckets the number falls in. For RecNo 12345, Fix(12.345)*1000 = 12000 and
            ' Fix(123.45)*100 = 12300. The folder is then
            ' strSaveForderName\000012000\000012300\000012345, with each level padded to nine
            ' digits by the format string.
            strForderName1 = strSaveForderName + "\" + Format(Fix(RecNo / 1000) * 1000, "000000000") + "\" + Format(Fix(RecNo / 100) * 100, "000000000") + "\" + Format(RecNo, "000000000")
        Else
            Exit Sub
        End If

        If strForderName1.Length > 0 Then
            ' The file name is the fixed prefix, then the issue date with its slashes removed,
            ' then ".pdf". A date written as yyyy/MM/dd therefore becomes yyyyMMdd in the name.
            strFilename = strForderName1 + "\" + "予防接種証明書-" + strDate.Replace("/", "") + ".pdf"
        Else
            strFilename = ""
        End If

        ' File_Found gates the launch, so a missing certificate is skipped quietly and never
        ' passed to Process.Start.
        If strFilename.Length > 0 And File_Found(strFilename) Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' Passing a file path to Process.Start opens it in the program registered for .pdf
            ' files. The wait cursor is set only around this call.
            Process.Start(strFilename)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid as currently filled to a CSV file the user names. No query is run, so the
    ''' file holds the result of the last search.
    ''' </summary>
    Private Sub cmdOut_Click(sender As System.Object, e As System.EventArgs) Handles cmdOut.Click
        Dim Res As Integer
        Dim strPath As String
        Dim strFile As String

        If dgvData.Rows.Count = 0 Then Exit Sub

        ' The suggested name is the prefix plus a timestamp down to the second, so exports made in
        ' different seconds get different default names.
        strFile = "予防接種証明書-" + DateTime.Now.ToString("yyyyMMdd-HHmmss") + ".csv"
        ' Get_FileName receives the suggested name, the application folder as the starting
        ' location, the file-type filter and the dialog title. An empty result skips the export.
        strPath = Get_FileName(strFile, Get_AppPath(), "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*", "保存ファイル名")

        If strPath.Length > 0 Then
            ' A return of 0 from DGV2CSV counts as success. Any other value leads to the generic
            ' message below, which does not give a cause.
            Res = DGV2CSV(dgvData, strPath)

            If Res = 0 Then
                System.Windows.Forms.MessageBox.Show(strPath & "に保存しました。", "保存完了",
                                                     System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Else
                System.Windows.Forms.MessageBox.Show("保存できません。", "エラー",
                                                     System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a WHERE clause from up to four filters and reloads the grid. Patient number and name
    ''' are alternatives, and the number wins when both are filled. The period and the doctor are
    ''' added with AND. For example, number 123 with doctor text A gives " WHERE 患者番号='123' AND 医師
    ''' Like '%A%'". With no filter at all, every row of the table is loaded.
    ''' </summary>
    Private Sub cmdSearch_Click(sender As System.Object, e As System.EventArgs) Handles cmdSearch.Click
        Dim Res As Integer
        Dim strSQL As String
        Dim strCondition As String = ""
        Dim ConditionFlg As Integer = 0

        ' The period is accepted only when both pickers are empty or both are set. The first two
        ' branches are empty on purpose so execution just continues, while exactly one set date
        ' shows an error and stops the search.
        If txtSDay1.Value = Nothing AndAlso txtSDay2.Value = Nothing Then
        ElseIf Not txtSDay1.Value = Nothing AndAlso Not txtSDay2.Value = Nothing Then
        Else
            MessageBox.Show("期間は両方指定して下さい。", "指定エラー",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        strSQL = "SELECT * FROM 予防接種データ"

        ' A patient number must match exactly. A name is used only when no number is given, and it
        ' matches names that start with the typed text. Single quotes are doubled so the typed
        ' text stays inside the SQL string literal.
        If txtSCode.Text.Length > 0 Then
            strCondition = " WHERE 患者番号='" & txtSCode.Text.Replace("'", "''") & "'"
            ConditionFlg = 1
        ElseIf txtSName.Text.Length > 0 Then
            ' The trailing % makes this a prefix match, so entering part of a surname finds every
            ' name beginning with it.
            strCondition = " WHERE 氏名 LIKE '" & txtSName.Text.Replace("'", "''") & "%'"
            ConditionFlg = 1
        End If


        ' Only txtSDay1 is tested here because the check above guarantees txtSDay2 is also set
        ' whenever txtSDay1 is. The picker texts go into the SQL as displayed, and both ends of
        ' the range are inclusive.
        If Not txtSDay1.Value = Nothing Then
            ' ConditionFlg records whether a WHERE has been written yet, so each later filter
            ' knows whether to start the clause or append with AND.
            If ConditionFlg = 0 Then
                strCondition = " WHERE (発行日 >='" & txtSDay1.Text & "' AND 発行日<='" & txtSDay2.Text & "')"
                ConditionFlg = 1
            Else
                strCondition = strCondition & " AND (発行日 >='" & txtSDay1.Text & "' AND 発行日<='" & txtSDay2.Text & "')"
            End If
        End If

        ' The doctor text, typed or picked from the list filled at load, matches anywhere in the
        ' 医師 column because of the % wildcards on both sides.
        If cmbDoctor.Text.Length > 0 Then
            If ConditionFlg = 0 Then
                strCondition = " WHERE 医師 Like '%" & cmbDoctor.Text.Replace("'", "''") & "%'"
                ConditionFlg = 1
            Else
                strCondition = strCondition & " AND 医師 Like '%" & cmbDoctor.Text.Replace("'", "''") & "%'"
            End If
        End If

        ' intDBType 1 uses the SQL Server path, and anything else uses SQL Server Compact. Each
        ' branch opens, fills the grid and closes its own connection, in that order. The loaders
        ' let the window handle input between rows, so the button is off until they finish.
        cmdSearch.Enabled = False
        ' Each call overwrites Res in turn and the value is not examined. The loaders report their
        ' own exceptions in a message box.
        If intDBType = 1 Then
            Res = DB_Open_SQL()
            Res = Set_Data_SQL(strSQL & strCondition)
            Res = DB_Close_SQL()
        Else
            Res = DB_Open_Compact()
            Res = Set_Data_Compact(strSQL & strCondition)
            Res = DB_Close_Compact()
        End If
        cmdSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Prepares the form. It copies the main window's icon, clears both period pickers, lists the
    ''' doctor names and builds the grid columns.
    ''' </summary>
    Private Sub frmSearch_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim Res As Integer

        Me.Icon = frmMain.Icon
        ' Each picker is given today's date and then cleared, so the form opens with no period
        ' filter and cmdSearch takes its both-empty path.
        txtSDay1.Value = DateTime.Today
        txtSDay2.Value = DateTime.Today
        txtSDay1.Value = Nothing
        txtSDay2.Value = Nothing
        cmbDoctor.Items.Clear()

        ' strDoctorName is read at indexes 1 to 20. Blank entries are skipped, so the list holds
        ' only the names that are set, in index order.
        For i As Integer = 1 To 20
            If Not strDoctorName(i).Length = 0 Then
                cmbDoctor.Items.Add(strDoctorName(i))
            End If
        Next

        ' Set_Grid must run before any search, because the loaders write cells 0 to 60 by index
        ' and those columns must already exist. Its return value is not checked.
        Res = Set_Grid()

    End Sub


    ''' <summary>
    ''' Fills the grid from the SQL Server Compact result set for the given query. The shared
    ''' SqlCeResultSet is set by Execute_Query_Compact. Returns 0 once loading finishes, including
    ''' when nothing matched.
    ''' </summary>
    Private Function Set_Data_Compact(ByVal strWSQL As String) As Integer
        Dim intWRow As Integer = 0
        Dim i As Integer = 0
        Dim strBirthday As String = ""

        Try
            With dgvData
                .Visible = False
                ' Rows.Count is read once when the For loop starts, so removing row 0 that many
                ' times empties the grid. The grid is hidden meanwhile so it does not redraw after
                ' each removal.
                If .Rows.Count > 0 Then
                    For i = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            ' Execute_Query_Compact leaves its result set in the shared SqlCeResultSet. Its return
            ' value is stored as this function's result, but it is replaced by 0 below once
            ' loading ends. It survives only when an exception occurs later in the Try.
            Set_Data_Compact = Execute_Query_Compact(strWSQL, 1)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If Not SqlCeResultSet Is Nothing Then
                If SqlCeResultSet.HasRows Then
                    ' intWRow starts at -1 and is raised before each Rows.Add, so it equals the
                    ' index of the row just added: 0 for the first record, 1 for the second.
                    intWRow = -1
                    With dgvData
                        .Visible = False
                        ' Read moves to the next record and returns False after the last one,
                        ' which ends the loop.
                        Do Until Not SqlCeResultSet.Read
                            intWRow = intWRow + 1
                            .Rows.Add()
                            ' Each cell index here must match the column at the same index in
                            ' Set_Grid. Cell 0 (patient number) and cell 5 (issue date) are also
                            ' read back by cmdDisp.
                            .Rows(intWRow).Cells(0).Value = SqlCeResultSet("患者番号").ToString.Trim
                            .Rows(intWRow).Cells(1).Value = SqlCeResultSet("氏名").ToString.Trim

                            .Rows(intWRow).Cells(2).Value = SqlCeResultSet("性別").ToString.Trim
                            ' The birth date goes through CDate and then Convert_Date_Wareki with
                            ' mode 3. An empty or unparsable value makes CDate throw, which jumps
                            ' to the Catch and leaves the rows already added in the grid.
                            strBirthday = Convert_Date_Wareki(CDate(SqlCeResultSet("生年月日").ToString.Trim), 3)
                            .Rows(intWRow).Cells(3).Value = strBirthday
                            .Rows(intWRow).Cells(4).Value = SqlCeResultSet("フリガナ").ToString.Trim
                            ' Replace removes a midnight time part "0:00:00" from the date text,
                            ' and Trim drops the space left in front of it.
                            .Rows(intWRow).Cells(5).Value = SqlCeResultSet("発行日").ToString.Replace("0:00:00", "").Trim
                            .Rows(intWRow).Cells(6).Value = SqlCeResultSet("医師").ToString.Trim
                            ''(7)DPT1
                            .Rows(intWRow).Cells(7).Value = SqlCeResultSet("DPT1").ToString.Trim
                            ''(8)DPT2
                            .Rows(intWRow).Cells(8).Value = SqlCeResultSet("DPT2").ToString.Trim
                            ''(9)DPT3
                            .Rows(intWRow).Cells(9).Value = SqlCeResultSet("DPT3").ToString.Trim
                            ''(10)DPT4
                            .Rows(intWRow).Cells(10).Value = SqlCeResultSet("DPT4").ToString.Trim
                            .Rows(intWRow).Cells(11).Value = SqlCeResultSet("DPTIPV1").ToString.Trim
                            .Rows(intWRow).Cells(12).Value = SqlCeResultSet("DPTIPV2").ToString.Trim
                            .Rows(intWRow).Cells(13).Value = SqlCeResultSet("DPTIPV3").ToString.Trim
                            .Rows(intWRow).Cells(14).Value = SqlCeResultSet("DPTIPV4").ToString.Trim
                            .Rows(intWRow).Cells(15).Value = SqlCeResultSet("DT").ToString.Trim
                            .Rows(intWRow).Cells(16).Value = SqlCeResultSet("TOPV1").ToString.Trim
                            .Rows(intWRow).Cells(17).Value = SqlCeResultSet("TOPV2").ToString.Trim
                            .Rows(intWRow).Cells(18).Value = SqlCeResultSet("BCG").ToString.Trim
                            .Rows(intWRow).Cells(19).Value = SqlCeResultSet("BCG_Comment").ToString.Trim
                            .Rows(intWRow).Cells(20).Value = SqlCeResultSet("Measles").ToString.Trim
                            .Rows(intWRow).Cells(21).Value = SqlCeResultSet("Rubella").ToString.Trim
                            .Rows(intWRow).Cells(22).Value = SqlCeResultSet("Mumps").ToString.Trim
                            .Rows(intWRow).Cells(23).Value = SqlCeResultSet("HB1").ToString.Trim
                            .Rows(intWRow).Cells(24).Value = SqlCeResultSet("HB2").ToString.Trim
                            .Rows(intWRow).Cells(25).Value = SqlCeResultSet("HB3").ToString.Trim

                            ' ChickenPOX fills the column headed Varicella. Further down, HepA
                            ' fills the A型肝炎 columns and HPV fills the 子宮頚癌 columns. Because field
                            ' names and headers differ, match them by index rather than by text.
                            .Rows(intWRow).Cells(26).Value = SqlCeResultSet("ChickenPOX").ToString.Trim
                            .Rows(intWRow).Cells(27).Value = SqlCeResultSet("HIB1").ToString.Trim
                            .Rows(intWRow).Cells(28).Value = SqlCeResultSet("HIB2").ToString.Trim
                            .Rows(intWRow).Cells(29).Value = SqlCeResultSet("HIB3").ToString.Trim
                            .Rows(intWRow).Cells(30).Value = SqlCeResultSet("HIB4").ToString.Trim
                            .Rows(intWRow).Cells(31).Value = SqlCeResultSet("PC1").ToString.Trim
                            .Rows(intWRow).Cells(32).Value = SqlCeResultSet("PC2").ToString.Trim
                            .Rows(intWRow).Cells(33).Value = SqlCeResultSet("PC3").ToString.Trim
                            .Rows(intWRow).Cells(34).Value = SqlCeResultSet("PC4").ToString.Trim

                            .Rows(intWRow).Cells(35).Value = SqlCeResultSet("Measles_Date").ToString.Trim
                            .Rows(intWRow).Cells(36).Value = SqlCeResultSet("Measles_Comment").ToString.Trim

                            .Rows(intWRow).Cells(37).Value = SqlCeResultSet("Rubella_Date").ToString.Trim
                            .Rows(intWRow).Cells(38).Value = SqlCeResultSet("Rubella_Comment").ToString.Trim

                            .Rows(intWRow).Cells(39).Value = SqlCeResultSet("Mumps_Date").ToString.Trim
                            .Rows(intWRow).Cells(40).Value = SqlCeResultSet("Mumps_Comment").ToString.Trim

                            .Rows(intWRow).Cells(41).Value = SqlCeResultSet("ChickenPOX_Date").ToString.Trim
                            .Rows(intWRow).Cells(42).Value = SqlCeResultSet("ChickenPOX_Comment").ToString.Trim

                            .Rows(intWRow).Cells(43).Value = SqlCeResultSet("日本脳炎1").ToString.Trim
                            .Rows(intWRow).Cells(44).Value = SqlCeResultSet("日本脳炎2").ToString.Trim
                            .Rows(intWRow).Cells(45).Value = SqlCeResultSet("日本脳炎3").ToString.Trim
                            .Rows(intWRow).Cells(46).Value = SqlCeResultSet("日本脳炎4").ToString.Trim

                            .Rows(intWRow).Cells(47).Value = SqlCeResultSet("HepA1").ToString.Trim
                            .Rows(intWRow).Cells(48).Value = SqlCeResultSet("HepA2").ToString.Trim
                            .Rows(intWRow).Cells(49).Value = SqlCeResultSet("HepA3").ToString.Trim

                            .Rows(intWRow).Cells(50).Value = SqlCeResultSet("HPV1").ToString.Trim
                            .Rows(intWRow).Cells(51).Value = SqlCeResultSet("HPV2").ToString.Trim
                            .Rows(intWRow).Cells(52).Value = SqlCeResultSet("HPV3").ToString.Trim

                            .Rows(intWRow).Cells(53).Value = SqlCeResultSet("狂犬病1").ToString.Trim
                            .Rows(intWRow).Cells(54).Value = SqlCeResultSet("狂犬病2").ToString.Trim
                            .Rows(intWRow).Cells(55).Value = SqlCeResultSet("狂犬病3").ToString.Trim
                            .Rows(intWRow).Cells(56).Value = SqlCeResultSet("腸チフス").ToString.Trim
                            .Rows(intWRow).Cells(57).Value = SqlCeResultSet("ダニ媒介性脳炎").ToString.Trim
                            .Rows(intWRow).Cells(58).Value = SqlCeResultSet("髄膜炎菌").ToString.Trim

                            .Rows(intWRow).Cells(59).Value = SqlCeResultSet("ツ反日付").ToString.Trim
                            .Rows(intWRow).Cells(60).Value = SqlCeResultSet("ツ反結果").ToString.Trim

                            ' This runs once per record, and the other buttons stay enabled, so
                            ' cmdDisp, cmdOut or cmdClose can be clicked while rows are still
                            ' being added.
                            System.Windows.Forms.Application.DoEvents()
                        Loop
                        ' The grid is shown again only after the last row, so the whole result
                        ' appears at once.
                        .Visible = True
                    End With
                    ' Closing the result set releases the shared SqlCeResultSet before cmdSearch
                    ' calls DB_Close_Compact.
                    SqlCeResultSet.Close()
                End If
            End If
            ' Reaching this line means every record was read, or none matched. Both cases report
            ' 0.
            Set_Data_Compact = 0
        Catch ex As Exception
            ' An exception may arrive while the grid is hidden, so the grid is shown again and the
            ' cursor reset before the error message appears.
            dgvData.Visible = True
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        ' The cursor is reset after the Try on both the normal path and the error path.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Function


    ''' <summary>
    ''' SQL Server counterpart of Set_Data_Compact, reading the shared sqlDataRdr set by
    ''' Execute_Query. Its column-to-cell mapping must stay identical to Set_Data_Compact so both
    ''' databases fill the same grid layout.
    ''' </summary>
    Private Function Set_Data_SQL(ByVal strWSQL As String) As Integer
        Dim intWRow As Integer = 0
        Dim i As Integer = 0
        Dim strBirthday As String = ""

        Try
            With dgvData
                .Visible = False
                If .Rows.Count > 0 Then
                    For i = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            ' Execute_Query leaves its reader in the shared sqlDataRdr, which this method reads
            ' and then closes. As in the Compact loader, the stored return value is replaced by 0
            ' when loading ends normally.
            Set_Data_SQL = Execute_Query(strWSQL, 1)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If Not sqlDataRdr Is Nothing Then
                If sqlDataRdr.HasRows Then
                    intWRow = -1
                    With dgvData
                        .Visible = False
                        Do Until Not sqlDataRdr.Read
                            intWRow = intWRow + 1
                            .Rows.Add()
                            .Rows(intWRow).Cells(0).Value = sqlDataRdr("患者番号").ToString.Trim
                            .Rows(intWRow).Cells(1).Value = sqlDataRdr("氏名").ToString.Trim

                            .Rows(intWRow).Cells(2).Value = sqlDataRdr("性別").ToString.Trim
                            ' This uses the same birth-date conversion as the Compact loader, so a
                            ' missing birth date stops loading here the same way.
                            strBirthday = Convert_Date_Wareki(CDate(sqlDataRdr("生年月日").ToString.Trim), 3)
                            .Rows(intWRow).Cells(3).Value = strBirthday
                            .Rows(intWRow).Cells(4).Value = sqlDataRdr("フリガナ").ToString.Trim
                            ' Only the date text is kept in this cell, because cmdDisp turns it
                            ' into the PDF file name.
                            .Rows(intWRow).Cells(5).Value = sqlDataRdr("発行日").ToString.Replace("0:00:00", "").Trim
                            .Rows(intWRow).Cells(6).Value = sqlDataRdr("医師").ToString.Trim
                            ''(7)DPT1
                            .Rows(intWRow).Cells(7).Value = sqlDataRdr("DPT1").ToString.Trim
                            ''(8)DPT2
                            .Rows(intWRow).Cells(8).Value = sqlDataRdr("DPT2").ToString.Trim
                            ''(9)DPT3
                            .Rows(intWRow).Cells(9).Value = sqlDataRdr("DPT3").ToString.Trim
                            ''(10)DPT4
                            .Rows(intWRow).Cells(10).Value = sqlDataRdr("DPT4").ToString.Trim
                            .Rows(intWRow).Cells(11).Value = sqlDataRdr("DPTIPV1").ToString.Trim
                            .Rows(intWRow).Cells(12).Value = sqlDataRdr("DPTIPV2").ToString.Trim
                            .Rows(intWRow).Cells(13).Value = sqlDataRdr("DPTIPV3").ToString.Trim
                            .Rows(intWRow).Cells(14).Value = sqlDataRdr("DPTIPV4").ToString.Trim
                            .Rows(intWRow).Cells(15).Value = sqlDataRdr("DT").ToString.Trim
                            .Rows(intWRow).Cells(16).Value = sqlDataRdr("TOPV1").ToString.Trim
                            .Rows(intWRow).Cells(17).Value = sqlDataRdr("TOPV2").ToString.Trim
                            .Rows(intWRow).Cells(18).Value = sqlDataRdr("BCG").ToString.Trim
                            .Rows(intWRow).Cells(19).Value = sqlDataRdr("BCG_Comment").ToString.Trim
                            .Rows(intWRow).Cells(20).Value = sqlDataRdr("Measles").ToString.Trim
                            .Rows(intWRow).Cells(21).Value = sqlDataRdr("Rubella").ToString.Trim
                            .Rows(intWRow).Cells(22).Value = sqlDataRdr("Mumps").ToString.Trim
                            .Rows(intWRow).Cells(23).Value = sqlDataRdr("HB1").ToString.Trim
                            .Rows(intWRow).Cells(24).Value = sqlDataRdr("HB2").ToString.Trim
                            .Rows(intWRow).Cells(25).Value = sqlDataRdr("HB3").ToString.Trim

                            .Rows(intWRow).Cells(26).Value = sqlDataRdr("ChickenPOX").ToString.Trim
                            .Rows(intWRow).Cells(27).Value = sqlDataRdr("HIB1").ToString.Trim
                            .Rows(intWRow).Cells(28).Value = sqlDataRdr("HIB2").ToString.Trim
                            .Rows(intWRow).Cells(29).Value = sqlDataRdr("HIB3").ToString.Trim
                            .Rows(intWRow).Cells(30).Value = sqlDataRdr("HIB4").ToString.Trim
                            .Rows(intWRow).Cells(31).Value = sqlDataRdr("PC1").ToString.Trim
                            .Rows(intWRow).Cells(32).Value = sqlDataRdr("PC2").ToString.Trim
                            .Rows(intWRow).Cells(33).Value = sqlDataRdr("PC3").ToString.Trim
                            .Rows(intWRow).Cells(34).Value = sqlDataRdr("PC4").ToString.Trim

                            .Rows(intWRow).Cells(35).Value = sqlDataRdr("Measles_Date").ToString.Trim
                            .Rows(intWRow).Cells(36).Value = sqlDataRdr("Measles_Comment").ToString.Trim

                            .Rows(intWRow).Cells(37).Value = sqlDataRdr("Rubella_Date").ToString.Trim
                            .Rows(intWRow).Cells(38).Value = sqlDataRdr("Rubella_Comment").ToString.Trim

                            .Rows(intWRow).Cells(39).Value = sqlDataRdr("Mumps_Date").ToString.Trim
                            .Rows(intWRow).Cells(40).Value = sqlDataRdr("Mumps_Comment").ToString.Trim

                            .Rows(intWRow).Cells(41).Value = sqlDataRdr("ChickenPOX_Date").ToString.Trim
                            .Rows(intWRow).Cells(42).Value = sqlDataRdr("ChickenPOX_Comment").ToString.Trim

                            .Rows(intWRow).Cells(43).Value = sqlDataRdr("日本脳炎1").ToString.Trim
                            .Rows(intWRow).Cells(44).Value = sqlDataRdr("日本脳炎2").ToString.Trim
                            .Rows(intWRow).Cells(45).Value = sqlDataRdr("日本脳炎3").ToString.Trim
                            .Rows(intWRow).Cells(46).Value = sqlDataRdr("日本脳炎4").ToString.Trim

                            .Rows(intWRow).Cells(47).Value = sqlDataRdr("HepA1").ToString.Trim
                            .Rows(intWRow).Cells(48).Value = sqlDataRdr("HepA2").ToString.Trim
                            .Rows(intWRow).Cells(49).Value = sqlDataRdr("HepA3").ToString.Trim

                            .Rows(intWRow).Cells(50).Value = sqlDataRdr("HPV1").ToString.Trim
                            .Rows(intWRow).Cells(51).Value = sqlDataRdr("HPV2").ToString.Trim
                            .Rows(intWRow).Cells(52).Value = sqlDataRdr("HPV3").ToString.Trim

                            .Rows(intWRow).Cells(53).Value = sqlDataRdr("狂犬病1").ToString.Trim
                            .Rows(intWRow).Cells(54).Value = sqlDataRdr("狂犬病2").ToString.Trim
                            .Rows(intWRow).Cells(55).Value = sqlDataRdr("狂犬病3").ToString.Trim
                            .Rows(intWRow).Cells(56).Value = sqlDataRdr("腸チフス").ToString.Trim
                            .Rows(intWRow).Cells(57).Value = sqlDataRdr("ダニ媒介性脳炎").ToString.Trim
                            .Rows(intWRow).Cells(58).Value = sqlDataRdr("髄膜炎菌").ToString.Trim

                            .Rows(intWRow).Cells(59).Value = sqlDataRdr("ツ反日付").ToString.Trim
                            .Rows(intWRow).Cells(60).Value = sqlDataRdr("ツ反結果").ToString.Trim

                            ' As in the Compact loader, this runs once per record while the other
                            ' buttons remain clickable.
                            System.Windows.Forms.Application.DoEvents()
                        Loop
                        .Visible = True
                    End With
                    ' Closing sqlDataRdr releases it before cmdSearch calls DB_Close_SQL.
                    sqlDataRdr.Close()
                End If
            End If
            ' Returns 0 whether rows were loaded or none matched.
            Set_Data_SQL = 0
        Catch ex As Exception
            dgvData.Visible = True
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Function

    ''' <summary>
    ''' Builds the 61 grid columns, indexes 0 to 60, that both loaders fill by position. Columns are
    ''' appended rather than replaced, so this is meant to run once per form, as frmSearch_Load
    ''' does. A new vaccine field needs the same index here and in both loaders. Returns 0 on
    ''' success, or -1 after showing the error.
    ''' </summary>
    Private Function Set_Grid() As Integer
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
            With dgvData
                .Visible = False
                '行ヘッダーのセルの配置を設定する
                .RowHeadersDefaultCellStyle.Alignment _
                    = DataGridViewContentAlignment.MiddleCenter

                ' Columns.Add gives each column an internal name and a header. The HeaderText set
                ' next may differ, as column 2 shows with "性".
                .Columns.Add("column1", "患者番号")
                .Columns(0).HeaderText = "患者番号"
                .Columns(0).Width = 90
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column2", "氏名")
                .Columns(1).HeaderText = "氏名"
                .Columns(1).Width = 160

                .Columns.Add("column3", "性別")
                .Columns(2).HeaderText = "性"
                .Columns(2).Width = 30

                .Columns.Add("column4", "生年月日")
                .Columns(3).HeaderText = "生年月日"
                .Columns(3).Width = 85
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column5", "フリガナ")
                .Columns(4).HeaderText = "フリガナ"
                .Columns(4).Width = 160
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column6", "発行日")
                .Columns(5).HeaderText = "発行日"
                .Columns(5).Width = 90
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column7", "医師")
                .Columns(6).HeaderText = "医師"
                .Columns(6).Width = 160
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column8", "DPT1")
                .Columns(7).HeaderText = "DPT1(三種)"
                .Columns(7).Width = 160

                .Columns.Add("column9", "DPT2")
                .Columns(8).HeaderText = "DPT2"
                .Columns(8).Width = 160
                .Columns.Add("column10", "DPT3")
                .Columns(9).HeaderText = "DPT3"
                .Columns(9).Width = 160
                .Columns.Add("column11", "DPT4")
                .Columns(10).HeaderText = "DPT4"
                .Columns(10).Width = 160

                .Columns.Add("column12", "DPTIPV1")
                .Columns(11).HeaderText = "DPTIPV1(三種+ポリオ)"
                .Columns(11).Width = 160

                .Columns.Add("column13", "DPTIPV2")
                .Columns(12).HeaderText = "DPTIPV2"
                .Columns(12).Width = 160
                .Columns.Add("column14", "DPTIPV3")
                .Columns(13).HeaderText = "DPTIPV3"
                .Columns(13).Width = 160
                .Columns.Add("column15", "DPTIPV4")
                .Columns(14).HeaderText = "DPTIPV4"
                .Columns(14).Width = 160

                .Columns.Add("column16", "DT")
                .Columns(15).HeaderText = "DT(二種)"
                .Columns(15).Width = 160

                .Columns.Add("column17", "TOPV1")
                .Columns(16).HeaderText = "TOPV1(経口ポリオ)"
                .Columns(16).Width = 160
                .Columns.Add("column18", "TOPV2")
                .Columns(17).HeaderText = "TOPV2"
                .Columns(17).Width = 160

                .Columns.Add("column19", "BCG")
                .Columns(18).HeaderText = "BCG"
                .Columns(18).Width = 160
                .Columns.Add("column20", "BCG注釈")
                .Columns(19).HeaderText = "BCG注釈"
                .Columns(19).Width = 190
                .Columns.Add("column21", "Measles")
                .Columns(20).HeaderText = "Measles麻疹"
                .Columns(20).Width = 160
                .Columns.Add("column22", "Rubella")
                .Columns(21).HeaderText = "Rubella風疹"
                .Columns(21).Width = 160
                .Columns.Add("column23", "Mumps")
                .Columns(22).HeaderText = "Mumps耳下腺炎"
                .Columns(22).Width = 160

                .Columns.Add("column24", "HB1")
                .Columns(23).HeaderText = "HB1(B型肝炎)"
                .Columns(23).Width = 160
                .Columns.Add("column25", "HB2")
                .Columns(24).HeaderText = "HB2"
                .Columns(24).Width = 160
                .Columns.Add("column26", "HB3")
                .Columns(25).HeaderText = "HB3"
                .Columns(25).Width = 160
                .Columns.Add("column27", "Varicella")
                .Columns(26).HeaderText = "Varicella水痘"
                .Columns(26).Width = 160

                .Columns.Add("column28", "Hib1")
                .Columns(27).HeaderText = "Hib1"
                .Columns(27).Width = 160
                .Columns.Add("column29", "Hib2")
                .Columns(28).HeaderText = "Hib2"
                .Columns(28).Width = 160
                .Columns.Add("column30", "Hib3")
                .Columns(29).HeaderText = "Hib3"
                .Columns(29).Width = 160
                .Columns.Add("column31", "Hib4")
                .Columns(30).HeaderText = "Hib4"
                .Columns(30).Width = 160

                .Columns.Add("column32", "PC1")
                .Columns(31).HeaderText = "PC1(肺炎球菌)"
                .Columns(31).Width = 160

                .Columns.Add("column33", "PC2")
                .Columns(32).HeaderText = "PC2"
                .Columns(32).Width = 160
                .Columns.Add("column34", "PC3")
                .Columns(33).HeaderText = "PC3"
                .Columns(33).Width = 160
                .Columns.Add("column35", "PC4")
                .Columns(34).HeaderText = "PC4"
                .Columns(34).Width = 160

                .Columns.Add("column36", "Measles_Date")
                .Columns(35).HeaderText = "Measles麻疹感染日"
                .Columns(35).Width = 160
                .Columns.Add("column37", "Measles_Comment")
                .Columns(36).HeaderText = "Measles麻疹検査結果"
                .Columns(36).Width = 160

                .Columns.Add("column38", "Rubella_Date")
                .Columns(37).HeaderText = "Rubella風疹感染日"
                .Columns(37).Width = 160
                .Columns.Add("column39", "Rubella_Comment")
                .Columns(38).HeaderText = "Rubella風疹検査結果"
                .Columns(38).Width = 160

                .Columns.Add("column40", "Mumps_Date")
                .Columns(39).HeaderText = "Mumps耳下腺炎感染"
                .Columns(39).Width = 160
                .Columns.Add("column41", "Mumps_Comment")
                .Columns(40).HeaderText = "Mumps耳下腺炎結果"
                .Columns(40).Width = 160
                .Columns.Add("column42", "Varicella_Date")
                .Columns(41).HeaderText = "Varicella水痘感染日"
                .Columns(41).Width = 160
                .Columns.Add("column43", "Varicella_Comment")
                .Columns(42).HeaderText = "Varicella水痘検査結果"
                .Columns(42).Width = 160

                .Columns.Add("column44", "日本脳炎1")
                .Columns(43).HeaderText = "日本脳炎1"
                .Columns(43).Width = 160

                .Columns.Add("column45", "日本脳炎2")
                .Columns(44).HeaderText = "日本脳炎2"
                .Columns(44).Width = 160

                .Columns.Add("column46", "日本脳炎3")
                .Columns(45).HeaderText = "日本脳炎3"
                .Columns(45).Width = 160

                .Columns.Add("column47", "日本脳炎4")
                .Columns(46).HeaderText = "日本脳炎4"
                .Columns(46).Width = 160

                .Columns.Add("column48", "A型肝炎1")
                .Columns(47).HeaderText = "A型肝炎1"
                .Columns(47).Width = 160

                .Columns.Add("column49", "A型肝炎2")
                .Columns(48).HeaderText = "A型肝炎2"
                .Columns(48).Width = 160

                .Columns.Add("column50", "A型肝炎3")
                .Columns(49).HeaderText = "A型肝炎3"
                .Columns(49).Width = 160

                .Columns.Add("column51", "子宮頚癌1")
                .Columns(50).HeaderText = "子宮頚癌1"
                .Columns(50).Width = 160

                .Columns.Add("column52", "子宮頚癌2")
                .Columns(51).HeaderText = "子宮頚癌2"
                .Columns(51).Width = 160

                .Columns.Add("column53", "子宮頚癌3")
                .Columns(52).HeaderText = "子宮頚癌3"
                .Columns(52).Width = 160

                .Columns.Add("column54", "狂犬病1")
                .Columns(53).HeaderText = "狂犬病1"
                .Columns(53).Width = 160

                .Columns.Add("column55", "狂犬病2")
                .Columns(54).HeaderText = "狂犬病2"
                .Columns(54).Width = 160

                .Columns.Add("column56", "狂犬病3")
                .Columns(55).HeaderText = "狂犬病3"
                .Columns(55).Width = 160

                .Columns.Add("column57", "腸チフス")
                .Columns(56).HeaderText = "腸チフス"
                .Columns(56).Width = 160

                .Columns.Add("column58", "ダニ媒介性脳炎")
                .Columns(57).HeaderText = "ダニ媒介性脳炎"
                .Columns(57).Width = 160

                .Columns.Add("column59", "髄膜炎菌")
                .Columns(58).HeaderText = "髄膜炎菌"
                .Columns(58).Width = 160

                .Columns.Add("column60", "ツ反日付")
                .Columns(59).HeaderText = "ツ反日付"
                .Columns(59).Width = 160

                .Columns.Add("column61", "ツ反結果")
                .Columns(60).HeaderText = "ツ反結果"
                .Columns(60).Width = 160

                ' Freezing column 1 also freezes column 0 to its left, so the patient number and
                ' name stay in view while scrolling across the vaccine columns. DividerWidth draws
                ' a line after the frozen part.
                .Columns(1).Frozen = True
                .Columns(1).DividerWidth = 1
            End With

            Dim c As DataGridViewColumn
            ' Every column is set to not sortable, so clicking a header never reorders the rows.
            For Each c In dgvData.Columns
                c.SortMode = _
                DataGridViewColumnSortMode.NotSortable
            Next
            ' FullRowSelect highlights the whole row, and that row is the one cmdDisp reads
            ' through the current cell.
            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgvData.Visible = True
            Return 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End Try
    End Function

End Class
