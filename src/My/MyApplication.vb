Namespace My

    ' 起動フォームの設定
    Partial Friend Class MyApplication

        ''' <summary>
        ''' Called by the application framework at startup; the default frmMain instance becomes the
        ''' main form.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BeltaDor.frmMain
        End Sub

    End Class

End Namespace
