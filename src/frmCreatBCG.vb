''' <summary>
''' Lets the user build a BCG comment as English and Japanese text joined by "  &amp;&amp;  " and
''' write it into the shared objText. Loading labels the form from objText.Tag and fills the grid
''' from the strCommentBCG templates. OK takes the typed English text if any; otherwise it uses the
''' selected template with its date placeholders filled in.
''' </summary>
Public Class frmCreatBCG

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim strValue As String = ""
        Dim strDay As String = ""
        Dim intCount As Integer = 0

        If txtEnglish.Text.Length > 0 Then
            '　直接入力優先
            strValue = txtEnglish.Text & "  &&  " & txtJapan.Text

        Else

            ' With no date typed, strDay stays empty, so both placeholders are replaced with empty
            ' text.
            If txtDay.Text.Length > 0 Then
                '　日付書き換え処理
                If IsDate(txtDay.Text) = True Then
                    strDay = Convert_Date2English_string(txtDay.Text, 0)
                Else
                    MessageBox.Show("入力した日付が誤りです。日付形式を確認して下さい。", "日付エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            ' The zero-based row number plus one gives the one-based template index that Set_Data
            ' loops over.
            intCount = Me.dgvData.CurrentCellAddress.Y + 1
            strValue = strCommentBCG_English(intCount).Replace("%DATE%", strDay) & "  &&  " & strCommentBCG(intCount).Replace("%日付%", txtDay.Text) '戻り値
        End If

        objText.Text = strValue
        Me.Close()
    End Sub

    Private Sub frmCreatBCG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lbName.Text = CStr(objText.Tag)
        Dim nResult As Integer = Set_Data()
    End Sub
    '
    ' Function Name : Set_Data
    ' Parameter     : なし
    ' Return        : Integer
    ' Comment       : BCG時薬剤選択テンプレート呼び出し
    '
    Private Function Set_Data() As Integer
        Dim intCount As Integer
        Dim intAdd As Integer = -1

        Try
            With dgvData
                ' The grid stays hidden while rows are added and is shown again only after the
                ' loop.
                .Visible = False
                For intCount = 1 To intCommentBCGCount
                    If strCommentBCG(intCount).Length > 0 Then

                        ' Blank templates get no row, so intAdd counts only the rows actually
                        ' added.
                        intAdd = intAdd + 1 '追加行
                        .Rows.Add()
                        .Rows(intAdd).Cells(0).Value = intCount.ToString("00") & "-" & strCommentBCG(intCount)

                    End If

                    System.Windows.Forms.Application.DoEvents()

                Next


                .Visible = True
            End With

        Catch ex As Exception

        End Try


    End Function

End Class
