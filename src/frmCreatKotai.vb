Public Class frmCreatKotai
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim k As Integer
        Dim p As String = ""
        Dim p1 As String = ""
        Dim p2 As String = ""

        k = 0

        ' Free text replaces the built line only when the English box has text. Japanese text on
        ' its own is ignored.
        If txtEnglish.Text.Length > 0 Then
            p = txtEnglish.Text & "  &&  " & txtJapan.Text
        Else
            ' An empty test date is allowed. p1 then stays empty and the line ends in " , ".
            If txtDay.Text.Length > 0 Then
                If IsDate(txtDay.Text) Then
                    p1 = Convert_Date2English_string(txtDay.Text, 0)
                Else
                    MessageBox.Show("入力した日付が誤りです。日付形式を確認して下さい。", "日付エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            p2 = ""
            If txtTuikaDay.Text.Length > 0 Then
                If IsDate(txtTuikaDay.Text) Then
                    p2 = Convert_Date2English_string(txtTuikaDay.Text, 0)
                Else
                    MessageBox.Show("入力した日付が誤りです。日付形式を確認して下さい。", "日付エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            ' Grid rows start at 0 and the comment arrays start at 1. With no current cell, Y is
            ' -1, so k becomes 0.
            k = dgvData.CurrentCellAddress.Y + 1
            p = strCommentOther_English(k)

            ' With the ratio box checked, a titre of 64 is written as "1:64".
            If chkBairitu.Checked = False Then
                p = p & "  " & txtKoutai.Text
            Else
                p = p & "  1:" & txtKoutai.Text
            End If

            ' A booster date is added only for a negative result, and IMMUNIZED only for a
            ' positive one. With neither option chosen, no result is written.
            If optHantei1.Checked Then
                p = p & " ( Negative 陰性)"
                If p2.Length > 0 Then
                    p = p & " ( Additional Vaccination on " & p2 & " 追加接種済み)"
                End If
            ElseIf optHantei2.Checked Then
                p = p & " ( Positive 陽性)"
                If chkIMMUNIZED.Checked Then
                    p = p & " ( IMMUNIZED 免疫あり)"
                End If
            End If

            p = p & " , " & p1
        End If

        objText.Text = p

        Close()
    End Sub

    Private Sub frmCreatKotai_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbName.Text = CStr(objText.Tag)
        Dim objRet As Integer = Set_Data()
    End Sub

    Private Function Set_Data() As Integer
        Dim p1 As Integer
        Dim p2 As Integer = -1      'データグリッド位置
        Dim i As Integer = -1       'データグリッド位置
        Dim j As Integer = 0        'チェック件数カウント

        Try

            With Me.dgvData
                .Visible = False    'データグリッドビューを非表示にする()

                ' Empty comments get no row. Each row starts with its two-digit index, for example
                ' "03-".
                For p1 = 1 To intCommentOtherCount
                    If strCommentOther(p1).Length > 0 Then
                        i = i + 1
                        .Rows.Add()
                        .Rows(i).Cells(0).Value = p1.ToString("00") & "-" & strCommentOther(p1)
                    End If
                    j = j + 1
                    Application.DoEvents()
                Next

                .Visible = True     'データグリッドビューを表示する
            End With
        Catch ex As System.Exception

        End Try
    End Function

End Class
