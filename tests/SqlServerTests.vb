Imports BeltaDor

' SQL Server mode against the stand-in server that .ci/run starts.
Public Class SqlServerTests
    Inherits BaseTest

    <Fact>
    Public Sub TheConnectionTestNeedsTheRightDatabase()
        ' Each connection test goes through the database settings dialog opened from the menu, so
        ' the handler below fills in that dialog.
        Dim f = OpenMain()
        Dim d As New Dialogs(Sub(dlg)
                                 Find(Of RadioButton)(dlg, "optSQLServer").Checked = True
                                 ' The server, user and password come from environment variables;
                                 ' if one is unset, GetEnvironmentVariable returns Nothing and the
                                 ' box is left empty.
                                 Find(Of TextBox)(dlg, "txtServer").Text = Environment.GetEnvironmentVariable("BELTADOR_SQLSERVER")
                                 Find(Of TextBox)(dlg, "txtUser").Text = Environment.GetEnvironmentVariable("BELTADOR_SQLUSER")
                                 Find(Of TextBox)(dlg, "txtPass").Text = Environment.GetEnvironmentVariable("BELTADOR_SQLPASSWORD")
                                 Find(Of TextBox)(dlg, "txtDB").Text = "Vaccination"
                                 ' The test button is pressed twice in one dialog, first with an
                                 ' existing database and then with a missing one, so the two
                                 ' results land in order in d.Messages.
                                 Find(Of Button)(dlg, "cmdTest").PerformClick()
                                 Find(Of TextBox)(dlg, "txtDB").Text = "NoSuchDatabase"
                                 Find(Of Button)(dlg, "cmdTest").PerformClick()
                                 dlg.Close()
                             End Sub)
        f.mnuToolDB.PerformClick()
        d.Dispose()

        ' Message 0 is the success notice from the Vaccination test, and message 1 is the
        ' exception text from the NoSuchDatabase test.
        Assert.Equal("正常に接続できました。", d.Messages(0))
        Assert.StartsWith("System.Data.SqlClient.SqlException", d.Messages(1))
    End Sub

    ''' <summary>
    ''' Saves two doctors through the grid dialog and checks them after reopening, so the asserts
    ''' see what was stored rather than the grid's own rows.
    ''' </summary>
    <Fact>
    Public Sub TheDoctorDialogSavesToTheServer()
        UseSqlServer("Vaccination")
        Dim f = OpenMain()
        Dim d As New Dialogs(Sub(dlg)
                                 Dim grid = Find(Of DataGridView)(dlg, "dgvData")
                                 grid.Rows.Clear()
                                 grid.Rows.Add("佐藤一郎", "Ichiro Sato", "sato@example.jp")
                                 ' The second doctor has no English name or email; the assert on
                                 ' strDoctorName_English(2) expects these Nothing cells to come
                                 ' back as an empty string.
                                 grid.Rows.Add("高橋二郎", Nothing, Nothing)
                                 Find(Of Button)(dlg, "cmdSave").PerformClick()
                             End Sub)
        f.mnuToolDoctor.PerformClick()
        d.Dispose()

        f = Reopen()
        ' Each combo entry is a two-digit number in grid order followed by the name, and the
        ' doctor arrays are indexed from 1 in that same order.
        Assert.Equal({"01佐藤一郎", "02高橋二郎"}, f.cmbDoctor.Items.Cast(Of String))
        Assert.Equal("sato@example.jp", strDoctor_Email(1))
        Assert.Equal("", strDoctorName_English(2))
    End Sub

    <Fact>
    Public Sub PrintSavesOnTheServerAndTheSearchesFindTheRecord()
        UseSqlServer("Vaccination")
        Dim f = OpenMain()
        strSaveForderName = ""
        strDoctorName(1) = "佐藤一郎" : strDoctorName_English(1) = "Ichiro Sato"
        ' Prints patient 2001, filling the Hib 1 and HPV 1 fields, so that both searches below
        ' have a record to find.
        PrintPatient(f, "2001", "山田 太郎", "ﾔﾏﾀﾞ ﾀﾛｳ", f.txtHib1, f.txtHPV1)

        f = Reopen()
        Dim d As New Dialogs()
        f.txtSCode.Text = "2001"
        f.cmdSearch.PerformClick()
        d.Dispose()
        ' No dialog captions means the code search raised no message box.
        Assert.Empty(d.Captions)
        Assert.Equal({"山田 太郎", "H14.12.27", "March 1, 2003  &&  2003/03/01", "March 1, 2003  &&  2003/03/01"}, {f.txtName.Text, f.txtBirthday.Text, f.txtHib1.Text, f.txtHPV1.Text})

        Dim found = ""
        d = New Dialogs(Sub(dlg)
                            Find(Of TextBox)(dlg, "txtSCode").Text = "2001"
                            Find(Of Button)(dlg, "cmdSearch").PerformClick()
                            Dim row = Find(Of DataGridView)(dlg, "dgvData").Rows(0)
                            ' Columns 0, 1, 3, 5 and 27 are the code, name, birthday, print day
                            ' and Hib 1 date, matching the order of the expected string.
                            found = String.Join(",", {0, 1, 3, 5, 27}.Select(Function(i) CStr(row.Cells(i).Value)))
                            dlg.Close()
                        End Sub)
        f.mnuHistorySearch.PerformClick()
        d.Dispose()
        ' Column 5 holds today's date because the record was printed earlier in this test.
        Assert.Equal("2001,山田 太郎,H14.12.27," & Date.Today.ToString("yyyy/MM/dd") & ",March 1, 2003  &&  2003/03/01", found)
    End Sub

End Class
