Imports System.IO
Imports BeltaDor

' The start and the licence and trial dialog.
Public Class StartTests
    Inherits BaseTest

    <Fact>
    Public Sub FirstStartRecordsTheDayAndRunsAsATrial()
        ' Main is closed and shown again so its start-up runs with the handler in place, which
        ' presses cmdContinue on the registration dialog.
        CloseMain()
        Dim d As New Dialogs(Dialogs.Click("cmdContinue"))
        Main.Show()
        d.Dispose()

        Assert.Equal("製品登録", d.Captions(0))
        Assert.Equal(0, intUserComplet)
        Assert.Equal("英文予防接種証明書発行業務  Dynamics - 試用中", Main.Text)
        ' InvariantCulture keeps the slashes in yyyy/MM/dd, which the current culture could
        ' otherwise replace with its own date separator.
        Assert.Contains("StartDay=" & Date.Today.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture), File.ReadAllText(Get_SysFileName()))
    End Sub

    <Fact>
    Public Sub ThirtyOneDaysAfterTheFirstStartTheTrialIsOver()
        ' With the start day 31 days back and intFreeDay set to 30, the day count is past the
        ' allowed 30 days.
        WriteIni("Pass", "StartDay", Date.Today.AddDays(-31).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture))
        intFreeDay = 30
        Dim d As New Dialogs(Dialogs.Click("cmdContinue"))
        Using frmPass As New frmKaniPass
            frmPass.ShowDialog()
        End Using
        d.Dispose()

        Assert.Equal(-1, intUserComplet)
        Assert.Equal({"製品登録", "製品登録"}, d.Captions)
        Assert.Equal("試用期間が終了しました。", d.Messages(0))
    End Sub

    <Fact>
    Public Sub ARegistrationCodeIsRefused()
        intFreeDay = 30
        ' Starting at 99 shows whether the handler ran; the value is read right after the refused
        ' click and again after the dialog closes.
        Dim afterRegister As Integer = 99
        Dim d As New Dialogs(Sub(f)
                                 Find(Of TextBox)(f, "txtPass").Text = "1234-5678-9012"
                                 Find(Of Button)(f, "cmdRegist").PerformClick()
                                 afterRegister = intUserComplet
                                 f.Close()
                             End Sub)
        Using frmPass As New frmKaniPass
            frmPass.ShowDialog()
        End Using
        d.Dispose()

        Assert.Equal("登録コードが正しくありません。", d.Messages(0))
        Assert.Equal(-1, afterRegister)
        Assert.Equal(-1, intUserComplet)
    End Sub

End Class
