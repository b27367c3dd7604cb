Imports System.IO
Imports Mono.Data.Sqlite
Imports BeltaDor

' The record jobs on the local (SQL Server Compact) database and the search that starts
' from blank boxes.
Public Class CompactTests
    Inherits BaseTest

    ''' <summary>
    ''' With an empty answer queue, any message box the search raises is closed and its caption
    ''' recorded, so an empty Captions list means the search found the patient without a message.
    ''' </summary>
    Private Function Search(f As frmMain, code As String, name As String) As Dialogs
        Dim d As New Dialogs()
        f.txtSCode.Text = code
        f.txtSName.Text = name
        f.cmdSearch.PerformClick()
        d.Dispose()
        Return d
    End Function

    <Fact>
    Public Sub PrintSavesTheRecordAndTheSearchLoadsItBack()
        Dim f = OpenMain()
        ' This is set after the program has started, so the print below runs with an empty save
        ' folder.
        strSaveForderName = ""
        PrintPatient(f, "1001", "山田 太郎", "ﾔﾏﾀﾞ ﾀﾛｳ", f.txtDPT1, f.txtHPV1)

        ' Each pass reopens the program so every box starts blank and is filled from the database
        ' alone; the keys are code only, the kanji name and the hiragana name, and the last of
        ' these matches the stored half-width reading.
        For Each key In {({"1001", ""}), ({"", "山田 太郎"}), ({"", "やまだ たろう"})}
            f = Reopen()
            Assert.Empty(Search(f, key(0), key(1)).Captions)
            Assert.Equal("1001", f.txtCode.Text)
            Assert.Equal("山田 太郎", f.txtName.Text)
            Assert.Equal("ﾔﾏﾀﾞ ﾀﾛｳ", f.txtFurigana.Text)
            Assert.Equal("YAMADA TARO", f.txtRomaji.Text)
            Assert.Equal("H14.12.27", f.txtBirthday.Text)
            Assert.Equal("01佐藤一郎", f.cmbDoctor.Text)
            Assert.Equal("March 1, 2003  &&  2003/03/01", f.txtDPT1.Text)
            Assert.Equal("March 1, 2003  &&  2003/03/01", f.txtHPV1.Text)
        Next

        ' An unknown code raises the not-registered message box, and Show_Data_Compact returns -1
        ' when no row matches.
        Dim d = Search(f, "9999", "")
        Assert.Equal({"患者未登録"}, d.Captions)
        Assert.Equal(-1, Show_Data_Compact("SELECT * FROM 予防接種データ WHERE 患者番号='9999'"))
    End Sub

    <Fact>
    Public Sub ASearchLeavesNoneOfThePreviousPatientsDoses()
        Dim f = OpenMain()
        strSaveForderName = ""
        ' Patient 1001 gets two doses and 1002 none, so anything left in those boxes after loading
        ' 1002 could only come from the earlier patient.
        PrintPatient(f, "1001", "山田 太郎", "ﾔﾏﾀﾞ ﾀﾛｳ", f.txtDPT1, f.txtPC1)
        f = Reopen()
        PrintPatient(f, "1002", "鈴木 花子", "ｽｽﾞｷ ﾊﾅｺ")

        f = Reopen()
        Search(f, "1001", "")
        Assert.NotEqual("", f.txtDPT1.Text)
        Search(f, "1002", "")
        Assert.Equal("", f.txtDPT1.Text)
        Assert.Equal("", f.txtPC1.Text)
        Assert.Equal("SUZUKI HANAKO", f.txtRomaji.Text)
    End Sub

    ' The real engine refuses text longer than its NVARCHAR column; SQLite needs a trigger for that.
    Private Sub LimitLength(table As String, column As String, max As Integer)
        ' The trigger is named after its column, so limiting the same column twice fails; it
        ' checks only INSERT statements and writes straight into the database file the program
        ' uses.
        Using cn As New SqliteConnection("Data Source=" & strDBFileNameCE), cmd = cn.CreateCommand()
            cn.Open()
            cmd.CommandText = "CREATE TRIGGER " & column & "_length BEFORE INSERT ON " & table & " WHEN length(NEW." & column & ") > " & max &
                              " BEGIN SELECT RAISE(ABORT, 'String or binary data would be truncated.'); END"
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub AFailedSaveKeepsTheOldRecordAndTheOldDoctors()
        Dim f = OpenMain()
        strSaveForderName = ""
        PrintPatient(f, "1001", "山田 太郎", "ﾔﾏﾀﾞ ﾀﾛｳ", f.txtDPT1)
        LimitLength("予防接種データ", "DPT1", 1000)
        LimitLength("医師", "医師名", 100)
        ' The box text is 1000 x's plus 16 more characters, which is over the limit of 1000 set
        ' just above, so the save's insert is aborted.
        f.txtDPT1.Text = New String("x"c, 1000) & "  &&  2003/03/01"
        f.cmdPrint.PerformClick()

        f = Reopen()
        Search(f, "1001", "")
        ' Finding the first print's text shows that the aborted save left the stored record as it
        ' was.
        Assert.Equal("March 1, 2003  &&  2003/03/01", f.txtDPT1.Text)

        Dim d As New Dialogs(Sub(dlg)
                                 ' A 101-character name is one over the limit of 100, so saving
                                 ' the doctor list fails with the cannot-save message.
                                 Find(Of DataGridView)(dlg, "dgvData").Rows(0).Cells(0).Value = New String("x"c, 101)
                                 Find(Of Button)(dlg, "cmdSave").PerformClick()
                             End Sub)
        f.mnuToolDoctor.PerformClick()
        d.Dispose()
        Assert.Equal({"データが保存できません。"}, d.Messages)
        ' After reopening, the list still holds only the original doctor, so the failed save did
        ' not empty the table.
        Assert.Equal({"01佐藤一郎"}, Reopen().cmbDoctor.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub ARecordKeepsItsDoctorAfterTheDoctorLeftTheList()
        Dim f = OpenMain()
        strSaveForderName = ""
        PrintPatient(f, "1001", "山田 太郎", "ﾔﾏﾀﾞ ﾀﾛｳ")
        Dim d As New Dialogs(Sub(dlg)
                                 ' Overwriting the first grid row replaces the only doctor, so the
                                 ' saved patient's doctor is no longer in the list.
                                 Find(Of DataGridView)(dlg, "dgvData").Rows(0).Cells(0).Value = "高橋二郎"
                                 Find(Of Button)(dlg, "cmdSave").PerformClick()
                             End Sub)
        f.mnuToolDoctor.PerformClick()
        d.Dispose()

        f = Reopen()
        Search(f, "1001", "")
        ' A doctor who is missing from the list is shown with the prefix 00; printing again and
        ' reloading keeps that name, so the reprint does not drop it.
        Assert.Equal("00佐藤一郎", f.cmbDoctor.Text)
        f.cmdPrint.PerformClick()
        f = Reopen()
        Search(f, "1001", "")
        Assert.Equal("00佐藤一郎", f.cmbDoctor.Text)
    End Sub

    <Fact>
    Public Sub TheDoctorDialogSavesItsRowsForTheNextStart()
        Dim f = OpenMain()
        Dim d As New Dialogs(Sub(dlg)
                                 Dim grid = Find(Of DataGridView)(dlg, "dgvData")
                                 grid.Rows.Add("高橋二郎", Nothing, Nothing)
                                 Find(Of Button)(dlg, "cmdSave").PerformClick()
                             End Sub)
        f.mnuToolDoctor.PerformClick()
        d.Dispose()

        f = Reopen()
        Assert.Equal({"01佐藤一郎", "02高橋二郎"}, f.cmbDoctor.Items.Cast(Of String))
        ' The doctor arrays are indexed from 1 in list order, and the new row's cells, left as
        ' Nothing, read back as empty strings.
        Assert.Equal("Ichiro Sato", strDoctorName_English(1))
        Assert.Equal("", strDoctor_Email(2))
    End Sub

    <Fact>
    Public Sub TheEntryDialogsListTheMasterPhrases()
        Dim f = OpenMain()
        Dim lists As New List(Of String)
        ' Reads the last grid column of every row, the numbered phrase, and closes the dialog
        ' without OK so that no box changes.
        Dim readList = Sub(dlg As Form)
                           Dim grid = Find(Of DataGridView)(dlg, "dgvData")
                           lists.Add(String.Join("|", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(grid.ColumnCount - 1).Value))))
                           dlg.Close()
                       End Sub
        Edit(f.txtDPT1, readList)
        Edit(f.txtBCGComment, readList)
        Edit(f.txtMeasles_Comment, readList)
        Edit(f.txtTuhan2, readList)

        Assert.Equal({"01-接種済み（日付不明）|02-未接種",
                      "01-%日付% 接種済み（瘢痕あり）|02-%日付% 接種済み（瘢痕なし）",
                      "01-EIA法 IgG|02-HI法",
                      "01-胸部X線検査（%日付%）異常なし。|02-結核の症状なし。"}, lists)
    End Sub

    <Fact>
    Public Sub TheHistorySearchFiltersTheRecordsAndWritesThemAsCsv()
        Dim f = OpenMain()
        strSaveForderName = ""
        f.txtCreateDay.Value = #2026/12/01#
        PrintPatient(f, "1001", "山田 太郎", "ﾔﾏﾀﾞ ﾀﾛｳ")
        f = Reopen()
        ' The second doctor exists only in memory, so choosing 02 below refers to it without going
        ' through the doctor dialog.
        strDoctorName(2) = "高橋二郎" : strDoctorName_English(2) = "Jiro Takahashi"
        f.txtCreateDay.Value = #2026/12/10#
        PrintPatient(f, "1002", "山本 花子", "ﾔﾏﾓﾄ ﾊﾅｺ")
        f.cmbDoctor.Text = "02高橋二郎"
        ' Changing only the code and the doctor and printing again saves 1003 with the same name
        ' and day as 1002.
        f.txtCode.Text = "1003" : f.cmdPrint.PerformClick()

        Dim csv = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        Dim found As New List(Of String)
        Dim d As New Dialogs(
            Sub(dlg)
                Dim grid = Find(Of DataGridView)(dlg, "dgvData")
                Dim run = Sub(code As String, name As String, day1 As Date, day2 As Date, doctor As String)
                              Find(Of TextBox)(dlg, "txtSCode").Text = code
                              Find(Of TextBox)(dlg, "txtSName").Text = name
                              ' Nothing for a Date is its default value, which the dialog treats
                              ' as no limit, as the results show.
                              Find(Of WakoDateTimePicker.WakoDateTimePicker)(dlg, "txtSDay1").Value = day1
                              Find(Of WakoDateTimePicker.WakoDateTimePicker)(dlg, "txtSDay2").Value = day2
                              Find(Of ComboBox)(dlg, "cmbDoctor").Text = doctor
                              Find(Of Button)(dlg, "cmdSearch").PerformClick()
                              found.Add(String.Join(",", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value))))
                          End Sub
                ' Traced through the data: the code finds 1001; the one-character name matches
                ' both stored surnames; the two-character name matches only 1002 and 1003; the
                ' range starting on the fifth leaves out 1001, made on the first; the doctor
                ' filter matches only 1003.
                run("1001", "", Nothing, Nothing, "")
                run("", "山", Nothing, Nothing, "")
                run("", "山本", Nothing, Nothing, "")
                run("", "", #2026/12/05#, #2026/12/31#, "")
                run("", "", Nothing, Nothing, "高橋")
                ' Writing the CSV opens a file dialog from inside this answer, and that dialog is
                ' answered by the second action in the queue, which types the temporary path.
                Find(Of Button)(dlg, "cmdOut").PerformClick()
                ' A second click while the rows load does not start another search.
                Dim clicked = False
                ' The flag makes the handler click only on the first RowsAdded of the next run;
                ' the last expected entry lists each record once, so the nested click added no
                ' rows.
                AddHandler grid.RowsAdded, Sub()
                                               If Not clicked Then clicked = True : Find(Of Button)(dlg, "cmdSearch").PerformClick()
                                           End Sub
                run("", "", Nothing, Nothing, "")
                dlg.Close()
            End Sub,
            Sub(fileDialog) ChooseFile(fileDialog, csv))
        f.mnuHistorySearch.PerformClick()
        d.Dispose()

        Assert.Equal({"1001", "1001,1002,1003", "1002,1003", "1002,1003", "1003", "1001,1002,1003"}, found)
        Assert.DoesNotContain("エラー発生", d.Captions)
        Dim lines = File.ReadAllLines(csv)
        ' The CSV holds the header and 1003 alone, which were the rows shown by the last search
        ' before the export was clicked.
        Assert.StartsWith("患者番号,氏名,性,生年月日,フリガナ,", lines(0))
        Assert.StartsWith("1003,山本 花子,男,H14.12.27,ﾔﾏﾓﾄ ﾊﾅｺ,", lines(1))
        Assert.Equal(2, lines.Length)
    End Sub

    <Fact>
    Public Sub TheDatabaseDialogTestsTheConnectionAndSavesTheFile()
        Dim f = OpenMain()
        Dim d As New Dialogs(Sub(dlg)
                                 ' The missing file fails the connection test, while the program's
                                 ' own file passes even with backslashes, because the connection
                                 ' turns them into the platform's separator.
                                 Find(Of RadioButton)(dlg, "optCompact").Checked = True
                                 Find(Of TextBox)(dlg, "txtDB").Text = Path.Combine(Path.GetTempPath(), "missing.sdf")
                                 Find(Of Button)(dlg, "cmdTest").PerformClick()
                                 Find(Of TextBox)(dlg, "txtDB").Text = Get_AppPath() & "\Vaccination.sdf"
                                 Find(Of Button)(dlg, "cmdTest").PerformClick()
                                 Find(Of TextBox)(dlg, "txtPass").Text = "new password"
                                 Find(Of Button)(dlg, "cmdSave").PerformClick()
                             End Sub)
        f.mnuToolDB.PerformClick()
        d.Dispose()

        Assert.Equal({"接続できません", "正常に接続できました。"}, d.Messages)
        ' The globals are blanked before Get_Sys_Compact so the values must come back from the
        ' settings file; the path comes back exactly as typed, backslashes included.
        strDBFileNameCE = "" : strSQLCEPassword = ""
        Get_Sys_Compact()
        Assert.Equal({Get_AppPath() & "\Vaccination.sdf", "new password"}, {strDBFileNameCE, strSQLCEPassword})
    End Sub

End Class
