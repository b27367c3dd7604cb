''' <summary>
''' Builds a bilingual antibody-test comment from the form's inputs, writes it to objText's Text and
''' closes the form. On load, the label shows objText's Tag and the grid lists each non-empty
''' strCommentOther entry with its two-digit index. On OK, text in txtEnglish is joined to txtJapan
''' with "  &amp;&amp;  "; otherwise the selected grid row picks an strCommentOther_English entry,
''' followed by the titre, the result wording and the test date. Cancel closes without changing
''' objText.
''' </summary>
Public Class frmCreatKotai
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim intCount As Integer
        Dim strValue As String = ""
        Dim strDay As String = ""
        Dim strTuikaDay As String = ""

        intCount = 0

        ' Any text in txtEnglish takes priority, and the grid, dates and options are then ignored.
        If txtEnglish.Text.Length > 0 Then
            strValue = txtEnglish.Text & "  &&  " & txtJapan.Text
        Else
            ' An empty test date is allowed. strDay then stays empty and the line ends in " , ".
            If txtDay.Text.Length > 0 Then
                ' An invalid date shows a message and exits before objText is changed, so the form
                ' stays open for correction.
                If IsDate(txtDay.Text) Then
                    strDay = Convert_Date2English_string(txtDay.Text, 0)
                Else
                    MessageBox.Show("入力した日付が誤りです。日付形式を確認して下さい。", "日付エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            strTuikaDay = ""
            If txtTuikaDay.Text.Length > 0 Then
                If IsDate(txtTuikaDay.Text) Then
                    strTuikaDay = Convert_Date2English_string(txtTuikaDay.Text, 0)
                Else
                    MessageBox.Show("入力した日付が誤りです。日付形式を確認して下さい。", "日付エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            ' Grid rows start at 0 and the comment arrays start at 1. With no current cell, Y is
            ' -1, so intCount becomes 0.
            intCount = dgvData.CurrentCellAddress.Y + 1
            ' For example, a current cell in grid row 2 gives intCount 3, so
            ' strCommentOther_English(3) starts the line.
            strValue = strCommentOther_English(intCount)

            ' With chkBairitu checked, a txtKoutai of "16" is written as "  1:16"; otherwise it is
            ' written as "  16".
            If chkBairitu.Checked = False Then
                strValue = strValue & "  " & txtKoutai.Text
            Else
                strValue = strValue & "  1:" & txtKoutai.Text
            End If

            If optHantei1.Checked Then
                strValue = strValue & " ( Negative 陰性)"
                ' The additional vaccination date is added only for a negative result. If neither
                ' option is checked, no result text is added.
                If strTuikaDay.Length > 0 Then
                    strValue = strValue & " ( Additional Vaccination on " & strTuikaDay & " 追加接種済み)"
                End If
            ElseIf optHantei2.Checked Then
                strValue = strValue & " ( Positive 陽性)"
                If chkIMMUNIZED.Checked Then
                    strValue = strValue & " ( IMMUNIZED 免疫あり)"
                End If
            End If

            strValue = strValue & " , " & strDay
        End If

        objText.Text = strValue

        Close()
    End Sub

    Private Sub frmCreatKotai_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbName.Text = CStr(objText.Tag)
        Dim intRet As Integer = Set_Data()
    End Sub

    Private Function Set_Data() As Integer
        Dim intCount As Integer
        Dim intAdd As Integer = -1      'データグリッド位置

        Try

            With Me.dgvData
                .Visible = False    'データグリッドビューを非表示にする()

                ' intAdd starts at -1, so the first added row is index 0, and its cell reads like
                ' "03-" followed by the entry text.
                For intCount = 1 To intCommentOtherCount
                    If strCommentOther(intCount).Length > 0 Then
                        intAdd = intAdd + 1
                        .Rows.Add()
                        .Rows(intAdd).Cells(0).Value = intCount.ToString("00") & "-" & strCommentOther(intCount)
                    End If
                    Application.DoEvents()
                Next

                .Visible = True     'データグリッドビューを表示する
            End With
        Catch ex As System.Exception

        End Try
    End Function

End Class
