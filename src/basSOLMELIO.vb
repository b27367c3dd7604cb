Option Strict Off
Option Explicit On
Imports System.Data
Imports System.Data.SqlServerCe
Imports System.Text
Imports System.Data.OleDb

Module basSOLMELIO

    ' Dynamics関連

    ' MDB
    Public strSolmelioDBName As String
    Public strSolmelioConnection As String
    Public SolmelioConn As OleDbConnection      'DB接続子
    Public SolmelioCmd As OleDbCommand          'SQLコマンド
    Public SolmelioDataRdr As OleDbDataReader   'データ読込用
    Public SolmelioConnOpen As Boolean

    Public Function Convert_SolmelioBirth(ByVal strwGengo As String, ByVal strWYear As String, ByVal strWMonth As String, ByVal strWDay As String) As String
        Convert_SolmelioBirth = ""

    End Function

    ''' <summary>
    ''' Blank input and "99999999" mean no date and give "". For example, "20021227" gives
    ''' "2002/12/27". Impossible dates such as "20021332" fail IsDate and also give "".
    ''' </summary>
    Public Function Convert_SolmelioDate(ByVal strwDay As String) As String
        '２００２年１２月２７日 の ”yyyymmdd" の文字列を“yyyy/mm/dd” で変換
        Convert_SolmelioDate = ""
        If strwDay.Trim.Length = 0 Then Exit Function
        If strwDay = "99999999" Then Exit Function
        Convert_SolmelioDate = strwDay.Substring(0, 4) & "/" + strwDay.Substring(4, 2) & "/" + strwDay.Substring(6, 2)
        If Not IsDate(Convert_SolmelioDate) Then
            Convert_SolmelioDate = ""
        End If
    End Function

    Public Function Convert_SolmelioDate_Wareki(ByVal strwDay As String) As String
        '２００２年１２月２７日 の ”yyyymmdd" の文字列を“平成14年12月27日” で変換
        Convert_SolmelioDate_Wareki = ""
        If strwDay.Trim.Length = 0 Then Exit Function
        If strwDay = "99999999" Then Exit Function
        Convert_SolmelioDate_Wareki = strwDay.Substring(0, 4) & "/" + strwDay.Substring(4, 2) & "/" + strwDay.Substring(6, 2)
        If Not IsDate(Convert_SolmelioDate_Wareki) Then
            Convert_SolmelioDate_Wareki = ""
        Else
            ' Format 1 gives the long era form shown above. Format 3 in the next function gives
            ' the short form.
            Convert_SolmelioDate_Wareki = basNetKyoutuu.Convert_Date_Wareki(Convert.ToDateTime(Convert_SolmelioDate_Wareki), 1)
        End If
    End Function
    Public Function Convert_SolmelioDate_Wareki2(ByVal strwDay As String) As String
        '２００２年１２月２７日 の ”yyyymmdd" の文字列を“H14.12.27” で変換
        Convert_SolmelioDate_Wareki2 = ""
        If strwDay.Trim.Length = 0 Then Exit Function
        If strwDay = "99999999" Then Exit Function
        Convert_SolmelioDate_Wareki2 = strwDay.Substring(0, 4) & "/" + strwDay.Substring(4, 2) & "/" + strwDay.Substring(6, 2)
        If Not IsDate(Convert_SolmelioDate_Wareki2) Then
            Convert_SolmelioDate_Wareki2 = ""
        Else
            Convert_SolmelioDate_Wareki2 = basNetKyoutuu.Convert_Date_Wareki(Convert.ToDateTime(Convert_SolmelioDate_Wareki2), 3)
        End If
    End Function

    Public Function Create_ConnectionStringSolmelio(ByVal strWDBPass As String) As String
        ' Wraps the path in double quotes so a path containing spaces stays one Data Source value.
        ' With an empty password, the Jet password key is left out entirely.
        If strWDBPass.Length = 0 Then
            Create_ConnectionStringSolmelio = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ControlChars.Quote & strSolmelioDBName & ControlChars.Quote
        Else
            Create_ConnectionStringSolmelio = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ControlChars.Quote & strSolmelioDBName & ControlChars.Quote & ";Jet OLEDB:Database Password=" & strWDBPass
        End If

    End Function

    ''' <summary>
    ''' Returns 0 on success and -1 on any error. With flag 1 the rows are left in SolmelioDataRdr for
    ''' the caller to read and close.
    ''' </summary>
    Public Function Execute_Query_Solmelio( _
  ByVal strwSQL As String, _
  ByVal intRetFlag As Integer) As Integer
        ' *** BaseDB Queryメソッド　実行
        ' ****** extRetFlag =0:Nonquery
        ' ****** extRetFlag =1:Queryメソッドを直接実行して結果のdataReaderを返す

        Execute_Query_Solmelio = -1
        Try
            '' データ・リーダーをクローズされていなければ閉じる
            If Not SolmelioDataRdr Is Nothing Then
                If Not SolmelioDataRdr.IsClosed Then
                    SolmelioDataRdr.Close()
                End If
            End If

            ' ***  OLEDBCmd の設定
            With SolmelioCmd
                .CommandType = CommandType.Text
                .CommandText = strwSQL
                .Connection = SolmelioConn
            End With

            ' *** NonQuery実行
            If intRetFlag = 0 Then
                Execute_Query_Solmelio = SolmelioCmd.ExecuteNonQuery
            Else
                ' *** Query実行
                SolmelioDataRdr = SolmelioCmd.ExecuteReader()
            End If

            SolmelioCmd.Dispose()
            Execute_Query_Solmelio = 0
        Catch ex As System.Exception
            '   ＳＱＬエラー
            Execute_Query_Solmelio = -1
            ' キャッチした例外をデバックウィンドウに表示
            Debug.Print(ex.Message)
        Finally

        End Try

    End Function

    Public Function Get_Sys_Solmelio() As Integer

        Dim API_Result As Integer
        Dim sb As New StringBuilder
        Dim strFilePath As String

        ' Capacity is passed as the buffer length, so the path read is limited to that size.
        sb.Capacity = 256

        ' The ini file sits beside the exe and is named after it. Put_Sys_Solmelio writes the same
        ' Dynamics/DataFile key, so both must build the path alike.
        strFilePath = System.Windows.Forms.Application.StartupPath()
        If Not strFilePath.EndsWith("\") Then strFilePath += "\"
        strFilePath += basNetKyoutuu.Get_AppExeName & ".ini"

        'クライアント情報取得
        API_Result = basNetKyoutuu.GetPrivateProfileString("Dynamics", "DataFile", "", sb, sb.Capacity, strFilePath)

        ' A missing key yields the "" default. The result is 0 either way.
        strSolmelioDBName = sb.ToString

        Get_Sys_Solmelio = 0

    End Function

    ''' <summary>
    ''' Returns the newest visit date before strWDay that has prescription rows, or "" if there is
    ''' none. The INNER JOIN keeps only visits with rows in 受診投薬. GROUP BY folds a visit with
    ''' several drugs into one date. DESC puts the newest first.
    ''' </summary>
    Public Function Get_ZenkaiSyohoDay(ByVal strWCode As String, ByVal strWDay As String) As String
        Dim intRtn As Integer
        Dim strWDayQ As String
        Dim strWSQL As String

        Get_ZenkaiSyohoDay = ""

        strWSQL = "SELECT 受診.受診日 FROM 受診 INNER JOIN 受診投薬 ON (受診.カルテ番号 = 受診投薬.カルテ番号) AND (受診.受診コード = 受診投薬.受診コード)"
        ' Val makes the chart number numeric, so non-numeric text becomes 0. Doubled quotes keep
        ' strWDay inside its literal. Dates compare as text, so strWDay needs the same fixed-width
        ' form as the stored dates for < to order correctly.
        strWDayQ = " WHERE 受診.カルテ番号=" & CStr(Val(strWCode)) & " AND 受診.受診日<'" & Replace(strWDay, "'", "''") & "'"

        intRtn = Execute_Query_Solmelio(strWSQL & strWDayQ & " group by 受診.受診日 ORDER BY 受診.受診日 DESC", 1)
        ' A failed query leaves the reader of an earlier query, already closed, so it is not read.
        If intRtn = 0 AndAlso SolmelioDataRdr IsNot Nothing AndAlso SolmelioDataRdr.HasRows Then
            ' Only the first row, the newest date, is read.
            Do While SolmelioDataRdr.Read
                Get_ZenkaiSyohoDay = SolmelioDataRdr("受診日").ToString
                '1行のみ
                Exit Do
            Loop
            ' Closed here only when rows exist. An empty reader stays open until the next
            ' Execute_Query_Solmelio closes it.
            SolmelioDataRdr.Close()
        End If

    End Function

    Public Function Put_Sys_Solmelio() As Integer

        Dim API_Result As Integer
        Dim strFilePath As String
        '　ファイルパスの格納フォルダ決定
        strFilePath = System.Windows.Forms.Application.StartupPath()
        If Not strFilePath.EndsWith("\") Then strFilePath += "\"
        strFilePath += basNetKyoutuu.Get_AppExeName & ".ini"

        API_Result = basNetKyoutuu.WritePrivateProfileString("Dynamics", "DataFile", strSolmelioDBName, strFilePath)

        Put_Sys_Solmelio = 0

    End Function

End Module
