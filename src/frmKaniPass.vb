Imports System.Text

''' <summary>
''' Trial and registration dialog. Load reads or records the trial start day in the INI file and
''' shows how many days remain. Each button sets intUserComplet (-1, 0 or 1) and closes the dialog,
''' and the caller reads that value afterwards.
''' </summary>
Public Class frmKaniPass

    ''' <summary>
    ''' Set in Load and checked again by Continue, so both use the same count.
    ''' </summary>
    Private intUsedDay As Integer

    Private Sub frmKaniPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sb As New StringBuilder
        Dim dtStart As Date

        ' Closing the dialog without a button ends the program.
        intUserComplet = -1

        ' 試用開始日は実行ファイル名.ini に保存する
        sb.Capacity = 256
        GetPrivateProfileString("Pass", "StartDay", "", sb, sb.Capacity, Get_SysFileName())
        ' If StartDay is missing or not in yyyy/MM/dd form, today is written to the file and used
        ' as the start.
        If Not Date.TryParseExact(sb.ToString, "yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dtStart) Then
            '初回起動日の記録
            dtStart = Date.Today
            WritePrivateProfileString("Pass", "StartDay", dtStart.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture), Get_SysFileName())
        End If
        ' Both dates fall at midnight, so this is whole days. Example: with intFreeDay 30 and 10
        ' days used, 20 days remain; on day 30, 0 remain and the trial still counts as open.
        intUsedDay = CInt((Date.Today - dtStart).TotalDays)

        lblProductID.Text = strProductID1 & "-" & strProductID2
        If intUsedDay <= intFreeDay Then
            lblDays.Text = "試用期間の残り日数: " & (intFreeDay - intUsedDay).ToString & "日"
        Else
            lblDays.Text = "試用期間は終了しました。"
        End If
        lnkMember.Text = strMemberHP
    End Sub

    Private Sub cmdRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegist.Click
        ' Registration succeeds only when PassService.Check_Pass accepts the shown product ID and
        ' the entered code. Otherwise the dialog stays open.
        If PassService.Check_Pass(lblProductID.Text, txtPass.Text) Then
            intUserComplet = 1
            Me.Close()
        Else
            MessageBox.Show("登録コードが正しくありません。", "製品登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click
        ' Uses the same limit as Load, so after the trial Continue sets -1, which ends the
        ' program.
        If intUsedDay <= intFreeDay Then
            intUserComplet = 0
        Else
            MessageBox.Show("試用期間が終了しました。", "製品登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            intUserComplet = -1
        End If
        Me.Close()
    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        intUserComplet = -1
        Me.Close()
    End Sub

    Private Sub lnkMember_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMember.LinkClicked
        Try
            ' The member page string is handed to the shell. Any failure is shown to the user
            ' instead of being thrown.
            System.Diagnostics.Process.Start(strMemberHP)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
