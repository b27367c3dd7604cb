Imports BeltaDor

' The host patient register through the OleDb stand-in, and its settings dialog.
Public Class HostTests
    Inherits BaseTest

    Private Function OpenWithHostPatient() As frmMain
        ' Each row gives the code, the name, a full-width katakana reading, the sex code, the era
        ' name, and the era year, month and day.
        Return OpenMain(NewHostDb("1001, '山田 太郎', 'ヤマダ　タロウ', '1', '昭和', 55, 1, 2",
                                  "1002, '鈴木 花子', 'スズキ　ハナコ', '2', '平成', 3, 8, 5"))
    End Function

    Private Function SearchHost(f As frmMain, code As String, name As String) As Dialogs
        Dim d As New Dialogs()
        f.txtSCode.Text = code
        f.txtSName.Text = name
        f.cmdSearch_HOST.PerformClick()
        d.Dispose()
        Return d
    End Function

    <Fact>
    Public Sub TheHostSearchByNumberFillsThePatient()
        Dim f = OpenWithHostPatient()
        Assert.Empty(SearchHost(f, "1001", "").Captions)
        ' The search converts the stored record: the reading becomes half-width with an ASCII
        ' space, sex code 1 reads 男, and the era birth date becomes S55/1/2 without padding.
        Assert.Equal({"1001", "山田 太郎", "ﾔﾏﾀﾞ ﾀﾛｳ", "男", "S55/1/2"},
                     {f.txtCode.Text, f.txtName.Text, f.txtFurigana.Text, f.cmbSex.Text, f.txtBirthday.Text})
    End Sub

    <Fact>
    Public Sub TheHostSearchByAHiraganaNameMatchesTheReading()
        Dim f = OpenWithHostPatient()
        ' Hiragana with a full-width space still matches the katakana reading.
        SearchHost(f, "", "すずき　はなこ")
        Assert.Equal({"1002", "鈴木 花子", "ｽｽﾞｷ ﾊﾅｺ", "女", "H3/8/5"},
                     {f.txtCode.Text, f.txtName.Text, f.txtFurigana.Text, f.cmbSex.Text, f.txtBirthday.Text})
    End Sub

    <Fact>
    Public Sub ANumberWithLettersFindsNothing()
        Dim f = OpenWithHostPatient()
        ' A code that is not all digits matches no patient and leaves the boxes empty.
        Assert.Equal({"患者未登録"}, SearchHost(f, "1001 OR 1=1", "").Captions)
        Assert.Equal("", f.txtName.Text)
    End Sub

    <Fact>
    Public Sub ALostHostConnectionIsReported()
        Dim f = OpenWithHostPatient()
        SearchHost(f, "1001", "")
        ' Closing the shared host connection after a successful search makes the next search show
        ' the cannot-connect message and makes Get_ZenkaiSyohoDay return an empty string.
        SolmelioConn.Close()
        Assert.Equal({"Dynamicsに接続できません。"}, SearchHost(f, "1002", "").Messages)
        Assert.Equal("", Get_ZenkaiSyohoDay("1001", "20261216"))
    End Sub

    <Fact>
    Public Sub TheSettingsDialogSavesTheDataFile()
        Dim f = OpenMain()
        Dim d As New Dialogs(Sub(dlg)
                                 Find(Of TextBox)(dlg, "txtDataFile").Text = "/srv/host/patients.mdb"
                                 Find(Of Button)(dlg, "cmdSave").PerformClick()
                             End Sub)
        f.mnuToolHost.PerformClick()
        d.Dispose()

        ' Blanking the global first means the value has to come back from the settings file.
        strSolmelioDBName = ""
        Get_Sys_Solmelio()
        Assert.Equal("/srv/host/patients.mdb", strSolmelioDBName)
    End Sub

End Class
