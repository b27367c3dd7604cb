' A dialog that produces one text of the form "English  &&  Japanese" and writes it into
' basVaccination.objText, whose Tag supplies the dialog's title. On load, the grid lists each
' non-empty basVaccination.strCommentTime entry. On OK the text comes from the first available
' source: a typed date in txtDay, then the free text in txtEnglish and txtJapan, then the selected
' grid row.
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

Public Class frmCreatDate

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim strData As String = ""
        Dim strDay As String = ""
        Dim intIndex As Integer = 0
        Dim intCheckFlag As Integer = 0

        If (Me.txtDay.Text.Length > 0) Then
            If (IsDate(Me.txtDay.Text)) Then
                If (Me.chkDay.Checked) Then
                    ' The flag is passed on to the English conversion, so that text also depends
                    ' on the checkbox.
                    intCheckFlag = 1
                    ' Keeps the first six characters of the mode-3 Wareki conversion of the parsed
                    ' date.
                    strDay = Convert_Date_Wareki(Date.Parse(Me.txtDay.Text), 3).Substring(0, 6)
                Else
                    strDay = Me.txtDay.Text
                End If
                strData = Convert_Date2English_string(Me.txtDay.Text, intCheckFlag) & "  &&  " & strDay
            Else
                MessageBox.Show("入力した日付が誤りです。日付形式を確認して下さい。", "日付エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Leaves without touching objText, so the dialog stays open for correction.
                Exit Sub
            End If
        Else
            If (Me.txtEnglish.Text.Length > 0) Then
                strData = Me.txtEnglish.Text & "  &&  " & Me.txtJapan.Text
            Else
                ' Grid rows are zero-based while the comment arrays start at 1, so row 0 reads
                ' index 1.
                intIndex = Me.dgvData.CurrentCellAddress.Y + 1 '１ベースへの変換
                strData = basVaccination.strCommentTime_English(intIndex) _
                            & "  &&  " & basVaccination.strCommentTime(intIndex)
            End If
        End If

        basVaccination.objText.Text = strData
        Me.Close()

    End Sub

    Private Sub frmCreatDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'タイトル設定
        Me.lbName.Text = CType(basVaccination.objText.Tag, String)

        'データの展開
        Dim intDataCount As Integer = Set_Data()

    End Sub

    '*************************************************
    '*　[機能]
    '*      データの展開
    '*　[引数]
    '*      None
    '*************************************************
    Private Function Set_Data() As Integer

        Dim intCount As Integer
        ' Starts at -1 so the first added row is addressed as row 0.
        Dim intDataCount As Integer = -1

        Try

            With Me.dgvData
                '描画抑止
                .Visible = False

                For intCount = 1 To basVaccination.intCommentTimeCount

                    'データが有るか?
                    If (basVaccination.strCommentTime(intCount).Length > 0) Then
                        intDataCount = intDataCount + 1
                        .Rows.Add()
                        ' For example, entry 3 holding "ABC" is shown as "03-ABC".
                        .Rows(intDataCount).Cells(0).Value = intCount.ToString("00") & "-" & basVaccination.strCommentTime(intCount)
                    End If

                    Application.DoEvents()

                Next intCount

                '描画開始
                .Visible = True

            End With

        Catch ex As Exception

        End Try

    End Function

End Class
