Imports BeltaDor

' The Help menu's About box.
Public Class AboutTests
    Inherits BaseTest

    <Fact>
    Public Sub TheAboutBoxShowsTheVersion()
        Dim f = OpenMain()
        Dim version = ""
        ' The label is read inside the answer because the About box is already closed once
        ' PerformClick returns; a single caption shows that no other modal form, such as an error
        ' box, appeared.
        Dim d As New Dialogs(Sub(dlg)
                                 version = Find(Of Label)(dlg, "lblVersion").Text
                                 Find(Of Button)(dlg, "cmdOK").PerformClick()
                             End Sub)
        f.mnuHelpAbout.PerformClick()
        d.Dispose()

        Assert.Equal({"バージョン情報"}, d.Captions)
        Assert.StartsWith("Version ", version)
    End Sub

End Class
