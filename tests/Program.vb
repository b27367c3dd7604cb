Imports System.IO
Imports Mono.Data.Sqlite
Imports BeltaDor

' Starts and drives the program the way a user does: its settings in the program's ini file, its
' main window (the default instance that the modules read) opened through the licence dialog.
Friend Module Program

    Public ReadOnly Property Main As frmMain
        Get
            Return BeltaDor.My.MyProject.Forms.frmMain
        End Get
    End Property

    Public Sub WriteIni(section As String, key As String, value As String)
        WritePrivateProfileString(section, key, value, Get_SysFileName())
    End Sub

    ' A fresh copy of the Vaccination.sdf that the build puts beside the program, with one doctor.
    Public Function NewCompactDb() As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".sdf")
        File.Copy(Get_AppPath() & "/Vaccination.sdf", path)
        Using cn As New SqliteConnection("Data Source=" & path), cmd = cn.CreateCommand()
            cn.Open()
            cmd.CommandText = "INSERT INTO 医師 VALUES ('佐藤一郎', 'Ichiro Sato', 'sato@example.jp')"
            cmd.ExecuteNonQuery()
        End Using
        Return path
    End Function

    ' A stand-in host data file made from stubs/Host/host.sql, with the given patients.
    Public Function NewHostDb(ParamArray patientValues() As String) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".mdb")
        Using cn As New SqliteConnection("Data Source=" & path)
            cn.Open()
            Using cmd = cn.CreateCommand()
                cmd.CommandText = File.ReadAllText(Get_AppPath() & "/host.sql")
                For Each values In patientValues
                    cmd.CommandText &= ";INSERT INTO 患者マスター VALUES (" & values & ")"
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Return path
    End Function

    ' The stand-in SQL Server that .ci/run starts (see the README).
    Public Sub UseSqlServer(database As String)
        Dim server = Environment.GetEnvironmentVariable("BELTADOR_SQLSERVER")
        Assert.False(String.IsNullOrEmpty(server), "BELTADOR_SQLSERVER is not set: start the SQL Server stand-in as the README says")
        WriteIni("DataBase", "DBType", "1")
        WriteIni("SQLServer", "Server", server)
        WriteIni("SQLServer", "User", Environment.GetEnvironmentVariable("BELTADOR_SQLUSER"))
        WriteIni("SQLServer", "Password", Environment.GetEnvironmentVariable("BELTADOR_SQLPASSWORD"))
        WriteIni("SQLServer", "DataBase", database)
    End Sub

    ' Starts the program on a fresh local database (unless the test chose SQL Server), answering the
    ' licence dialog with Continue, and returns its main window.
    Public Function OpenMain(Optional hostDb As String = Nothing) As frmMain
        WriteIni("Pass", "StartDay", Date.Today.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture))
        If Get_SysValue("DataBase", "DBType") <> "1" Then
            WriteIni("DataBase", "DBType", "2")
            WriteIni("Compact", "DataFile", NewCompactDb())
        End If
        ' The host setting lives in the ini beside the starting exe (the test host's, here).
        strSolmelioDBName = If(hostDb, NewHostDb())
        Put_Sys_Solmelio()
        Return Reopen()
    End Function

    ' Closes the main window and starts the program again with the same settings.
    Public Function Reopen() As frmMain
        BeltaDor.My.MyProject.Forms.frmMain = Nothing
        Using New Dialogs(Dialogs.Click("cmdContinue"))
            Main.Show()
        End Using
        Return Main
    End Function

    ' Closes the main window and forgets the settings, as a new start would.
    Public Sub CloseMain()
        BeltaDor.My.MyProject.Forms.frmMain = Nothing
        File.Delete(Get_SysFileName())
        File.Delete(Application.StartupPath & "/" & Get_AppExeName() & ".ini")
        File.Delete(Get_AppPath() & "/Vaccination.ini")
        SolmelioConn?.Close()
    End Sub

    Private Function Get_SysValue(section As String, key As String) As String
        Dim sb As New Text.StringBuilder(256)
        GetPrivateProfileString(section, key, "", sb, sb.Capacity, Get_SysFileName())
        Return sb.ToString()
    End Function

    ' Raises a control's protected event method, as Windows Forms does for a user's action.
    Public Sub Raise(target As Control, eventMethod As String)
        GetType(Control).GetMethod(eventMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ' Double-clicks a vaccine box of the main window and answers the entry dialog it opens.
    Public Function Edit(box As TextBox, ParamArray answers() As Action(Of Form)) As Dialogs
        Dim d As New Dialogs(answers)
        Raise(box, "OnDoubleClick")
        d.Dispose()
        Return d
    End Function

    ' Fills the patient boxes and prints (preview off) as a user does, with the first doctor listed.
    Public Sub PrintPatient(f As frmMain, code As String, name As String, furigana As String, ParamArray doses() As TextBox)
        f.txtCode.Text = code
        f.txtName.Text = name
        f.txtFurigana.Text = furigana
        f.cmbSex.Text = "男"
        f.txtBirthday.Text = "H14.12.27"
        f.txtRomaji.Text = Convert_Romaji(furigana)
        f.cmbDoctor.Text = "01佐藤一郎"
        For Each box In doses
            box.Text = "March 1, 2003  &&  2003/03/01"
        Next
        f.chkPreview.Checked = False
        f.cmdPrint.PerformClick()
    End Sub

    ' Answers the program's file dialog (Get_FileName) with a path, as a user types it and presses Open.
    Public Sub ChooseFile(dlg As Form, path As String)
        Dim all = Descendants(dlg).ToList()
        all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
        all.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
    End Sub

    Private Iterator Function Descendants(parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each d In Descendants(c)
                Yield d
            Next
        Next
    End Function

    Public Function Find(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

End Module
