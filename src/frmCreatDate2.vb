Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic

Public Class frmCreatDate2

    ''' --------------------------------------------------------------------------------------------
    ''' <summary>
    '''     「キャンセル」ボタンを押した場合、ウィンドウを閉じます。 </summary>
    ''' 
    ''' --------------------------------------------------------------------------------------------
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        ' Closing without writing objText leaves the caller's field as it was.
        Me.Close()

    End Sub
    ''' --------------------------------------------------------------------------------------------
    ''' <summary>
    '''     「決定」ボタンを押した場合、入力された日付の英語表記 機能 を呼び出し、元のウィンドウに
    '''     表示したのち、ウィンドウを閉じます。 </summary>
    ''' 
    ''' --------------------------------------------------------------------------------------------
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim strWork As String, strDay As String
        Dim intAdChar As Integer

        strWork = ""
        strDay = ""
        intAdChar = 0

        ' --- チェックルーチン ( 日付 ) ----------------------------------------------------------------------------------------------------------------------------------------
        If Me.txtDay.Text.Length = 0 Then
            MessageBox.Show("入力した日付が誤りです。日付形式を確認して下さい。", "日付エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Leaving here keeps the dialog open and objText unchanged.
            Exit Sub
        Else
            ' Only text IsDate accepts is copied into the brackets.
            If (IsDate(Me.txtDay.Text)) Then
                strDay = Me.txtDay.Text
            End If

            ' strDay stays empty unless IsDate accepted the text, so unparsable input still goes
            ' to the conversion and ends with an empty Japanese half. The result is "English  &&
            ' Japanese", the form that Print_Sheet splits on '&'.
            strWork = Convert_Date2English_string(Me.txtDay.Text, intAdChar) & "  &&  " & strDay
        End If
        ' ------------------------------------------------------------------------------------------------------------------- チェックルーチン ( 日付 ) ---

        ' Formから CORE に返す ---------------------------------------------------------------------
        objText.Text = strWork
        ' ------------------------------------------------------------------------ Formから CORE に返す ---

        Me.Close()

    End Sub
    ''' --------------------------------------------------------------------------------------------
    ''' <summary>
    '''     ウィンドウがロードされる時、呼び出し元ウィンドウに設定されている情報を取得します。 </summary>
    ''' 
    ''' --------------------------------------------------------------------------------------------
    Private Sub frmCreatDate2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' objText must be set before this form loads, or this line throws; Option Strict Off lets
        ' the Object Tag go into Text.
        Me.lbName.Text = objText.Tag

    End Sub
End Class
