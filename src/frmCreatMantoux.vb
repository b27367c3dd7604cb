''' <summary>
''' Collects a tuberculin (Mantoux) test result and writes it as an English and Japanese note into
''' the shared objText control, then closes. On load, Set_Data fills dgvData with the non-empty
''' presets from strMantoux, each labelled by its two-digit number. On OK, text typed in txtEnglish
''' is used as given. Otherwise the test date, induration and positive or negative choice become
''' result sentences, and the ticked grid rows add their preset sentences. Both paths write the same
''' field in objText.
''' </summary>
Public Class frmCreatMantoux

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim strTmp As String = ""
        Dim strKenDay As String = ""
        Dim strMantDay As String = ""
        Dim strMantJpn As String = ""
        Dim strMantEng As String = ""


        Dim intStart As Integer = 0
        Dim intEnd As Integer = 0

        ' When English text is present, the date, induration and result fields are ignored and
        ' none of the checks below run. The output is the English and Japanese text joined by
        ' "&&".
        If Me.txtEnglish.Text.Length > 0 Then
            '自由文入力か？
            strTmp = Me.txtEnglish.Text & "  &&  " & Me.txtJapan.Text
        Else
            '定型文か？

            'ツ反結果の入力確認
            If Me.txtDay.Text.Length = 0 Then
                MessageBox.Show("検査日を入力して下さい。", "日付未入力", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If Me.txtInduration.Text.Length = 0 Then
                MessageBox.Show("膨疹・硬結を入力して下さい。", "ツ反結果未入力", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            '英文を作成する
            If IsDate(Me.txtDay.Text) = True Then
                ' The second argument, 0, is passed to Convert_Date2English_string as given.
                strMantDay = Convert_Date2English_string(Me.txtDay.Text, 0)
            Else
                MessageBox.Show("入力した日付が誤りです。日付形式を確認して下さい。", "日付エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' If neither option is checked, strMantDay stays as the bare English date and no
            ' Japanese result sentence is added.
            If Me.optHantei2.Checked = True Then
                strMantDay = "Tested positive in the tuberculin test (induration:major axis of " & Me.txtInduration.Text & " mm) on " & strMantDay & "."
                strMantJpn = "ツベリクリン反応は、陽性でした。"
            ElseIf Me.optHantei1.Checked = True Then
                strMantDay = "Tested negative in the tuberculin test (induration:major axis of " & Me.txtInduration.Text & " mm) on " & strMantDay & "."
                strMantJpn = "ツベリクリン反応は、陰性でした。"
            End If

            ' The X-ray date is optional. If it is empty, strKenDay stays empty and %DATE% in the
            ' presets becomes nothing.
            If Me.txtXrayDay.Text.Length > 0 Then
                If IsDate(Me.txtXrayDay.Text) = True Then
                    strKenDay = Convert_Date2English_string(Me.txtXrayDay.Text, 0)
                Else
                    MessageBox.Show("入力した日付が誤りです。日付形式を確認して下さい。", "日付エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            intEnd = Me.dgvData.Rows.Count - 1
            '英文
            ' strMantJpn keeps the Japanese result sentence set above, and the presets follow it.
            strMantEng = ""
            With Me.dgvData
                For intStart = 0 To intEnd
                    ' Grid row i is paired with preset number i+1 in both strMantoux_English and
                    ' strMantoux.
                    If .Rows.Item(intStart).Cells(0).Value = True Then
                        strMantEng = strMantEng & strMantoux_English(intStart + 1)
                        strMantJpn = strMantJpn & strMantoux(intStart + 1)
                    End If
                Next
            End With

            ' %DATE% gets the English form of the X-ray date and %日付% gets the date exactly as
            ' typed. This gives English, then " && ", then Japanese.
            strMantEng = strMantEng.Replace("%DATE%", strKenDay) & " && " & strMantJpn.Replace("%日付%", Me.txtXrayDay.Text)

        End If


        ' strTmp is empty on the preset path and the other two are empty on the free-text path, so
        ' only one path's text reaches objText.
        objText.Text = strTmp & strMantDay & strMantEng




        Me.Close()
    End Sub

    Private Sub frmCreatMantoux_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lbName.Text = objText.Tag

        Dim intR As Integer = Set_Data()

    End Sub

    Private Function Set_Data() As Integer
        Dim intR As Integer = -1
        Dim intCnt As Integer

        Try
            With Me.dgvData
                .Visible = False
                For intCnt = 1 To intMantouxCount
                    If strMantoux(intCnt).Length > 0 Then
                        ' intR starts at -1, so each added row's index is one higher. For example,
                        ' if presets 1 and 3 are non-empty, rows 0 and 1 show "01-…" and "03-…".
                        intR = intR + 1
                        .Rows.Add()
                        .Rows(intR).Cells(1).Value = intCnt.ToString("00") & "-" & strMantoux(intCnt)
                    End If
                    Application.DoEvents()
                Next
                .Visible = True
            End With
        Catch ex As Exception

        End Try
    End Function

End Class
