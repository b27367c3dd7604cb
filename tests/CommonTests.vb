Imports System.IO
Imports System.Text
Imports BeltaDor

' The jobs that rest on basNetKyoutuu: the Options dialog, the romaji box, the five
' entry dialogs, and the date, romaji and profile rules beneath them.
Public Class CommonTests
    Inherits BaseTest

    <Fact>
    Public Sub TheOptionsDialogSavesTheClinicForTheNextStart()
        Dim f = OpenMain()
        Dim d As New Dialogs(Sub(dlg)
                                 Find(Of TextBox)(dlg, "txtName").Text = "Sakura Clinic"
                                 Find(Of TextBox)(dlg, "txtName2").Text = "さくらクリニック"
                                 Find(Of TextBox)(dlg, "txtAddress").Text = "1-2-3 Chuo, Tokyo"
                                 Find(Of TextBox)(dlg, "txtTel").Text = "03-1234-5678"
                                 Find(Of TextBox)(dlg, "txtFax").Text = "03-1234-5679"
                                 Find(Of ComboBox)(dlg, "cmbPrinter").Text = "Office Printer"
                                 Find(Of TextBox)(dlg, "txtForderName").Text = "/tmp/certificates"
                                 Find(Of Button)(dlg, "cmdSave").PerformClick()
                             End Sub)
        ' The click blocks in the dialog's modal loop, and the Dialogs timer fills the boxes and
        ' presses Save from inside that loop.
        f.mnuToolOption.PerformClick()
        d.Dispose()

        ' The globals are blanked before Get_Sys, so the assertion passes only if the dialog wrote
        ' every value to the settings file and not just into memory.
        strUserName = "" : strUserName2 = "" : strUserAddress = "" : strUserTel = "" : strUserFAX = "" : strPrinterName = "" : strSaveForderName = ""
        Get_Sys()
        Assert.Equal({"Sakura Clinic", "さくらクリニック", "1-2-3 Chuo, Tokyo", "03-1234-5678", "03-1234-5679", "Office Printer", "/tmp/certificates"},
                     {strUserName, strUserName2, strUserAddress, strUserTel, strUserFAX, strPrinterName, strSaveForderName})
    End Sub

    <Fact>
    Public Sub EnteringTheRomajiBoxFillsItFromTheReading()
        Dim f = OpenMain()
        f.txtFurigana.Text = "ｷｯｶﾜ ｼﾞｭﾝｲﾁ"
        ' Entering the box is raised directly because the form never takes focus; the small ｯ
        ' before ｶ doubles the consonant to KK, and the space between the two words is kept.
        Raise(f.txtRomaji, "OnEnter")
        Assert.Equal("KIKKAWA JUNICHI", f.txtRomaji.Text)
    End Sub

    ' Sets a dialog's boxes by name (a Boolean checks a box or option), then presses OK.
    Private Shared Function Fill(ParamArray values() As Object) As Action(Of Form)
        ' Arguments alternate control name and value, so an odd count fails at values(i + 1) and a
        ' name no control carries fails at the (0) index; a Boolean goes to Checked, which serves
        ' check boxes and option buttons alike.
        Return Sub(dlg)
                   For i = 0 To values.Length - 1 Step 2
                       Dim c = dlg.Controls.Find(CStr(values(i)), True)(0)
                       If TypeOf values(i + 1) Is Boolean Then
                           CallByName(c, "Checked", CallType.Let, values(i + 1))
                       Else
                           c.Text = CStr(values(i + 1))
                       End If
                   Next
                   Find(Of Button)(dlg, "cmdOK").PerformClick()
                   ' When OK is refused, the dialog stays open after its message box has been
                   ' closed by the empty answer queue; closing it here ends the modal loop so Edit
                   ' can return.
                   If dlg.Visible Then dlg.Close()
               End Sub
    End Function

    <Fact>
    Public Sub TheEntryDialogsWriteTheirTextBackIntoTheBox()
        Dim f = OpenMain()
        Edit(f.txtDPT1, Fill("txtDay", "2002/12/27"))
        ' With chkDay set, only month and year are written, and the Japanese half switches to the
        ' era form, giving December 2002 and H14.12.
        Edit(f.txtDPT2, Fill("txtDay", "2002/12/27", "chkDay", True))
        Edit(f.txtHib1, Fill("txtDay", "2003/01/10"))
        Edit(f.txtBCGComment, Fill("txtDay", "2003/04/01"))
        Edit(f.txtMeasles_Comment, Fill("txtKoutai", "12.0", "optHantei2", True, "txtDay", "2010/05/01"))
        ' Ticking the first phrase row adds that phrase with %日付% replaced by the X-ray day, as
        ' the expected text below shows.
        Edit(f.txtTuhan2, Sub(dlg)
                              Find(Of DataGridView)(dlg, "dgvData").Rows(0).Cells(0).Value = True
                              Fill("txtDay", "2010/05/01", "txtInduration", "12", "optHantei1", True, "txtXrayDay", "2010/05/08")(dlg)
                          End Sub)

        ' Each box holds its English and Japanese texts joined by two spaces, &&, two spaces; the
        ' tuberculin box uses single spaces instead.
        Assert.Equal("December 27, 2002  &&  2002/12/27", f.txtDPT1.Text)
        Assert.Equal("December 2002  &&  H14.12", f.txtDPT2.Text)
        Assert.Equal("January 10, 2003  &&  2003/01/10", f.txtHib1.Text)
        ' No phrase row was picked here, yet the text carries the first master phrase, with %日付%
        ' filled from the day.
        Assert.Equal("Vaccinated on April 1, 2003 (scar present)  &&  2003/04/01 接種済み（瘢痕あり）", f.txtBCGComment.Text)
        Assert.Equal("EIA IgG  12.0 ( Positive 陽性) , May 1, 2010", f.txtMeasles_Comment.Text)
        Assert.Equal("Tested negative in the tuberculin test (induration:major axis of 12 mm) on May 1, 2010.Chest X-ray on May 8, 2010: normal. && ツベリクリン反応は、陰性でした。胸部X線検査（2010/05/08）異常なし。", f.txtTuhan2.Text)
    End Sub

    <Fact>
    Public Sub TheEntryDialogsRefuseADateThatIsNoDate()
        Dim f = OpenMain()
        ' Month 13 day 45 and an empty day are both refused; each dialog shows exactly one error
        ' message and is then closed by Fill.
        For Each edited In {Edit(f.txtDPT1, Fill("txtDay", "2002/13/45")),
                            Edit(f.txtHib1, Fill("txtDay", "")),
                            Edit(f.txtBCGComment, Fill("txtDay", "2002/13/45")),
                            Edit(f.txtMeasles_Comment, Fill("txtDay", "2002/13/45")),
                            Edit(f.txtTuhan2, Fill("txtDay", "2002/13/45", "txtInduration", "12"))}
            Assert.Equal({"入力した日付が誤りです。日付形式を確認して下さい。"}, edited.Messages)
        Next
        Assert.Equal("", f.txtDPT1.Text & f.txtHib1.Text & f.txtBCGComment.Text & f.txtMeasles_Comment.Text & f.txtTuhan2.Text)
    End Sub

    <Fact>
    Public Sub EraAndEnglishDateRules()
        ' Format 3 gives the era letter with a two-digit year, month and day; the pairs check the
        ' day before and the day of an era change, where the year restarts at 01.
        Assert.Equal("S64.01.07", Convert_Date_Wareki(#1989/01/07#, 3))
        Assert.Equal("H01.01.08", Convert_Date_Wareki(#1989/01/08#, 3))
        Assert.Equal("H31.04.30", Convert_Date_Wareki(#2019/04/30#, 3))
        Assert.Equal("R01.05.01", Convert_Date_Wareki(#2019/05/01#, 3))
        Assert.Equal("T01.07.30", Convert_Date_Wareki(#1912/07/30#, 3))
        Assert.Equal("平成14年12月27日", Convert_Date_Wareki(#2002/12/27#, 1))

        ' Western dates with slashes, dotted era dates and unpadded era dates with slashes all
        ' convert; mode 1 keeps only month and year, and an impossible month or text that is no
        ' date gives an empty string.
        Assert.Equal("December 27, 2002", Convert_Date2English_string("2002/12/27", 0))
        Assert.Equal("December 27, 2002", Convert_Date2English_string("H14.12.27", 0))
        Assert.Equal("January 2, 1980", Convert_Date2English_string("S55/1/2", 0))
        Assert.Equal("May 2019", Convert_Date2English_string("R01.05.01", 1))
        Assert.Equal("", Convert_Date2English_string("H14.13.27", 0))
        Assert.Equal("", Convert_Date2English_string("abc", 0))

        ' The second argument is the separator placed between year, month and day; the era year
        ' S55 becomes 1980, and empty input gives empty output.
        Assert.Equal("19800102", Convert_Date_YYYYMMDD("S55/1/2", ""))
        Assert.Equal("2002-12-27", Convert_Date_YYYYMMDD("2002/12/27", "-"))
        Assert.Equal("", Convert_Date_YYYYMMDD("", ""))
    End Sub

    <Fact>
    Public Sub TheHostTypeComesFromTheMarkerFile()
        ' With no marker file beside the program the type is 4; the Finally removes the file so
        ' that later tests, which run one at a time, see the default again.
        Assert.Equal(4, Get_Host_Type())
        File.WriteAllText(Get_AppPath() & "/medicom.dat", "")
        Try
            Assert.Equal(2, Get_Host_Type())
        Finally
            File.Delete(Get_AppPath() & "/medicom.dat")
        End Try
    End Sub

    <Fact>
    Public Sub RomajiRules()
        ' Each case checks one rule: a long vowel written with ｳ or a repeated ｵ is dropped (TARO,
        ' SATO, ONO), ﾝ before B or P becomes M, ｯ before ﾁ becomes T, and ﾝ before ﾔ stays N with
        ' no separator.
        Assert.Equal("YAMADA TARO", Convert_Romaji("ﾔﾏﾀﾞ ﾀﾛｳ"))
        Assert.Equal("SATO ONO", Convert_Romaji("ｻﾄｳ ｵｵﾉ"))
        Assert.Equal("NAMBA SHIMPEI", Convert_Romaji("ﾅﾝﾊﾞ ｼﾝﾍﾟｲ"))
        Assert.Equal("HATTORI MATCHA", Convert_Romaji("ﾊｯﾄﾘ ﾏｯﾁｬ"))
        Assert.Equal("KYOKO JUNYA", Convert_Romaji("ｷｮｳｺ ｼﾞｭﾝﾔ"))
    End Sub

    <Fact>
    Public Sub ProfileRules()
        ' The GUID name means the file does not exist yet, so the first read returns the default
        ' and its length, 3.
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".ini")
        Dim sb As New StringBuilder(256)
        Assert.Equal(3, GetPrivateProfileString("Option", "UserName", "def", sb, sb.Capacity, file))
        Assert.Equal("def", sb.ToString())

        WritePrivateProfileString("Option", "UserName", "First", file)
        WritePrivateProfileString("Other", "UserName", "Elsewhere", file)
        ' Section and key match without regard to case, so this write replaces First instead of
        ' adding a second entry.
        WritePrivateProfileString("option", "username", "Second", file)
        GetPrivateProfileString("Option", "UserName", "", sb, sb.Capacity, file)
        Assert.Equal("Second", sb.ToString())
        ' A buffer of 4 leaves room for the terminator, so three characters are copied and 3 is
        ' returned.
        Assert.Equal(3, GetPrivateProfileString("Option", "UserName", "", sb, 4, file))
        Assert.Equal("Sec", sb.ToString())
        GetPrivateProfileString("Option", "Missing", "none", sb, sb.Capacity, file)
        Assert.Equal("none", sb.ToString())
        GetPrivateProfileString("Other", "UserName", "", sb, sb.Capacity, file)
        Assert.Equal("Elsewhere", sb.ToString())
    End Sub

End Class
