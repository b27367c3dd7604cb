Imports System.IO
Imports BeltaDor

' Print_Sheet through the main window's Print button, with the report control's stand-in.
Public Class PrintTests
    Inherits BaseTest

    <Fact>
    Public Sub PrintWritesTheCertificateCellsIntoTheSaveFolder()
        Dim f = OpenMain()
        strSaveForderName = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        f.txtDPTIPV1.Text = "March 1, 2003  &&  2003/03/01"
        f.txtHib1.Text = "April 1, 2003  &&  2003/04/01"
        f.txtHib2.Text = "May 1, 2003  &&  2003/05/01"
        PrintPatient(f, "1001", "山田 太郎", "ﾔﾏﾀﾞ ﾀﾛｳ", f.txtDPT2)

        Dim pdf = strSaveForderName & "/000001000/000001000/000001001/予防接種証明書-" & f.txtCreateDay.Text.Replace("/", "") & ".pdf"
        Dim saved = File.ReadAllText(pdf)
        Assert.Contains("D6: YAMADA TARO   山田 太郎" & vbCrLf, saved)
        Assert.Contains("X6: December 27, 2002" & vbCrLf, saved)
        Assert.Contains("AI6: Male" & vbCrLf, saved)
        ' The DPT2 dose puts its mark at C11 and its date at R10, with the English and the
        ' Japanese date on separate lines, while C10 stays unwritten.
        Assert.Contains("C11: ○" & vbCrLf & "R10: March 1, 2003" & vbCrLf & "2003/03/01" & vbCrLf, saved)
        Assert.DoesNotContain("C10:", saved)
        Assert.Contains("C12: ○" & vbCrLf & "R12: March 1, 2003" & vbCrLf & "2003/03/01" & vbCrLf, saved)
        Assert.Contains("Q32: April 1, 2003  (2003/04/01)" & vbCrLf & "AC32: May 1, 2003  (2003/05/01)" & vbCrLf, saved)
        Assert.Contains("AA62: Ichiro Sato 佐藤一郎" & vbCrLf, saved)
        Assert.Contains("AA64: sato@example.jp" & vbCrLf, saved)

        ' The same day again with fewer doses: the copy holds this printout alone.
        f.txtHib1.Text = "" : f.txtHib2.Text = ""
        ' The text read before the delete has to equal a print made into no existing file, which
        ' fails if the earlier Hib lines were kept.
        f.cmdPrint.PerformClick()
        Dim again = File.ReadAllText(pdf)
        File.Delete(pdf)
        f.cmdPrint.PerformClick()
        Assert.Equal(File.ReadAllText(pdf), again)
    End Sub

End Class
