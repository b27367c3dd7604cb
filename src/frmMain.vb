' Handles the buttons of a patient form: closing it, checking required entries before saving and
' printing, and two searches that fill the patient boxes. The local search builds a query on
' 予防接種データ and passes it to Show_Data_SQL or Show_Data_Compact, chosen by the shared intDBType. The
' host search queries 患者マスター through Execute_Query_Solmelio, then reads the shared SolmelioDataRdr
' to fill the boxes itself. Both searches call Clear_Fields before querying and blank the search
' boxes only after a patient is found.
Imports System
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '閉じるボタン処理
    Private Sub cmdEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEnd.Click

        Close()

    End Sub

    '印刷ボタン処理
    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        ' ret takes each call's result but is never tested, so Print_Sheet runs whatever Save_Data
        ' returns.
        Dim ret As Integer

        ' Only Length is tested, so a box holding just spaces passes the check.
        If txtCode.Text.Length = 0 OrElse _
            txtName.Text.Length = 0 OrElse _
            txtFurigana.Text.Length = 0 OrElse _
            cmbSex.Text.Length = 0 OrElse _
            txtBirthday.Text.Length = 0 OrElse _
            txtCreateDay.Text.Length = 0 OrElse _
            cmbDoctor.Text.Length = 0 OrElse _
            txtRomaji.Text.Length = 0 Then
            MessageBox.Show( _
                 "必須データが入力されていません。", "入力チェック", _
                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Leaving here means nothing is saved or printed while any of the eight boxes is
            ' empty.
            Exit Sub
        End If

        'データ確定
        ret = Save_Data()

        'レセプト印刷
        ret = Print_Sheet()

    End Sub

    '検索ボタン処理
    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSearch.Click

        Dim intFncRet As Integer
        ' strWhere starts empty, but the key check below ensures one of the branches always sets
        ' it.
        Dim strSQL As String, strWhere As String = ""

        '検索キーチェック
        If txtSCode.Text.Length = 0 AndAlso txtSName.Text.Length = 0 Then
            MessageBox.Show( _
                 "条件を指定して下さい。", "検索エラー", _
                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The previous patient's boxes are blanked before the record is loaded.
        Clear_Fields()

        strSQL = "SELECT * FROM 予防接種データ"
        If txtSCode.Text.Length > 0 Then        '患者番号
            ' The code box wins when both boxes are filled. Quotes are doubled, so O'K becomes
            ' 'O''K' inside the literal.
            strWhere = " WHERE 患者番号='" & txtSCode.Text.Replace("'", "''") & "'"
        ElseIf txtSName.Text.Length > 0 Then
            ' CChar keeps only the first character, so that one character decides between a
            ' furigana search and a name search.
            If Is_Katakana1(CChar(txtSName.Text)) OrElse Is_Hiragana1(CChar(txtSName.Text)) Then      'フリガナ
                ' StrConv turns hiragana into katakana and narrows it, so やまだ becomes ﾔﾏﾀﾞ before
                ' the comparison.
                strWhere = " WHERE フリガナ='" & StrConv(txtSName.Text, VbStrConv.Narrow Or VbStrConv.Katakana).Replace("'", "''") & "'"
            Else
                strWhere = " WHERE 氏名='" & txtSName.Text.Replace("'", "''") & "'"    '氏名
            End If
        End If

        ' A value of 1 selects Show_Data_SQL, and any other value selects Show_Data_Compact.
        If intDBType = 1 Then
            intFncRet = Show_Data_SQL(strSQL & strWhere)
        Else
            intFncRet = Show_Data_Compact(strSQL & strWhere)
        End If
        ' Only -1 counts as not found. Any other result keeps the loaded record and clears the
        ' search boxes.
        If intFncRet = -1 Then
            MessageBox.Show( _
                 "患者がデータが未登録です。", "患者未登録", _
                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        txtSCode.Text = "" : txtSName.Text = ""

    End Sub

    '検索ボタン処理
    Private Sub cmdSearch_HOST_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSearch_HOST.Click

        Dim intFncRet As Integer
        Dim strSQL As String, strWhere As String = ""
        Dim strGengou As String = ""

        Try

            '検索キーチェック
            If txtSCode.Text.Length = 0 AndAlso txtSName.Text.Length = 0 Then
                MessageBox.Show( _
                     "条件を指定して下さい。", "検索エラー", _
                     MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Clear_Fields()

            strSQL = "SELECT 患者マスター.* FROM 患者マスター"
            If txtSCode.Text.Length > 0 Then        '患者番号
                ' A code made only of digits is placed in the SQL unquoted. Any other character
                ' gives WHERE 1=0, which matches no row and leads to the not-registered message.
                If txtSCode.Text.All(Function(ch) ch >= "0"c AndAlso ch <= "9"c) Then
                    strWhere = " WHERE カルテ番号=" & txtSCode.Text
                Else
                    strWhere = " WHERE 1=0"
                End If
            ElseIf txtSName.Text.Length > 0 Then
                ' Unlike the local search, the whole text is tested and widened, so ﾔﾏﾀﾞ becomes
                ' full-width ヤマダ.
                If Is_KatakanaAll(txtSName.Text) OrElse Is_Hiragana(txtSName.Text) Then      'フリガナ
                    strWhere = " WHERE フリガナ='" & StrConv(txtSName.Text, VbStrConv.Wide Or VbStrConv.Katakana).Replace("'", "''") & "'"
                Else
                    strWhere = " WHERE 氏名='" & txtSName.Text.Replace("'", "''") & "'"    '氏名
                End If
            End If


            intFncRet = Execute_Query_Solmelio(strSQL & strWhere, 1)
            ' A nonzero return is reported as a connection failure, and the reader is then left
            ' untouched.
            If intFncRet <> 0 Then
                MessageBox.Show("Dynamicsに接続できません。", "ORCA接続エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Not SolmelioDataRdr Is Nothing AndAlso SolmelioDataRdr.HasRows Then
                ' Each row overwrites the boxes, so when several patients match, the last row read
                ' is the one shown.
                Do Until Not SolmelioDataRdr.Read
                    txtCode.Text = SolmelioDataRdr("カルテ番号").ToString                 'カルテ番号
                    If Not IsDBNull(SolmelioDataRdr("氏名")) Then txtName.Text = SolmelioDataRdr("氏名").ToString.Trim '氏名
                    If Not IsDBNull(SolmelioDataRdr("フリガナ")) Then txtFurigana.Text = StrConv(SolmelioDataRdr("フリガナ").ToString.Trim, VbStrConv.Narrow Or VbStrConv.Katakana) 'フリガナ
                    ' Any code other than "1", including a null, shows 女.
                    If SolmelioDataRdr("性別コード").ToString = "1" Then cmbSex.Text = "男" Else cmbSex.Text = "女" '性別
                    '年号
                    strGengou = ""
                    ' An era outside these four leaves no letter. For example, 昭和 with 生年 45, 月 3
                    ' and 日 9 gives S45/3/9.
                    If SolmelioDataRdr("年号").ToString = "明治" Then
                        strGengou = "M"
                    ElseIf SolmelioDataRdr("年号").ToString = "大正" Then
                        strGengou = "T"
                    ElseIf SolmelioDataRdr("年号").ToString = "昭和" Then
                        strGengou = "S"
                    ElseIf SolmelioDataRdr("年号").ToString = "平成" Then
                        strGengou = "H"
                    End If
                    '生年月日
                    txtBirthday.Text = strGengou & SolmelioDataRdr("生年").ToString & "/" & SolmelioDataRdr("月").ToString & "/" & SolmelioDataRdr("日").ToString
                Loop
                SolmelioDataRdr.Close()

                txtSCode.Text = "" : txtSName.Text = ""
            Else
                MessageBox.Show( _
                     "患者がデータが未登録です。", "患者未登録", _
                     MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            ' A column that can't be read leaves no half-filled patient behind.
            Clear_Fields()
            ' The exception's own message is shown unchanged.
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

End Class
