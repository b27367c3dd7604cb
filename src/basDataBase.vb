Option Strict Off
Option Explicit On
Imports System.Text
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

''' <summary>
''' Holds the settings and one shared connection, command and reader for each of two database back
''' ends, used by every caller. The Get_ and Put_ pairs load and save these settings in the INI file
''' beside the executable. The caller passes the Create_Connection result into strConnectionString
''' or strConnectionStringCE, then calls DB_Open_, any number of Execute_Query calls, and finally
''' DB_Close_.
''' </summary>
Module basDataBase

    ' --- DBタイプ (1:SQL Server 2:Compact 0:未設定) ---
    Public intDBType As Integer = 0

    ' --- SQL Server Compact ---
    Public strDefaultFileName As String = ""
    ''' <summary>
    ''' Filled by Get_Sys_Compact and used by Create_Connection_Compact; a missing INI key leaves
    ''' the value empty.
    ''' </summary>
    Public strDBFileNameCE As String = ""
    Public strSQLCEPassword As String = ""
    ''' <summary>
    ''' DB_Open_Compact opens with this field, not with Create_Connection_Compact directly, so the
    ''' caller must assign the built string here first.
    ''' </summary>
    Public strConnectionStringCE As String = ""
    ''' <summary>
    ''' Shared by every Compact query. Execute_Query_Compact closes the previous result set before
    ''' it runs a new command, so only one result set is open at a time.
    ''' </summary>
    Public SqlCeConn As SqlCeConnection         'DB接続子
    Public SqlCeCmd As SqlCeCommand             'SQLコマンド
    Public SqlCeResultSet As SqlCeResultSet     'データ読込用

    ' --- SQL Server ---
    Public strSQLName As String = ""
    Public strSQLID As String = ""
    Public strSQLPassword As String = ""
    Public strDBFilename As String = ""
    ''' <summary>
    ''' DB_Open_SQL reads this field, so the Create_Connection result must be stored here before
    ''' opening.
    ''' </summary>
    Public strConnectionString As String = ""
    Public intADOSettingSaveFlag As Integer = 0
    Public sqlConn As SqlConnection             'DB接続子
    Public sqlCmd As SqlCommand                 'SQLコマンド
    Public sqlDataRdr As SqlDataReader          'データ読込用

    ' --- 設定ファイル名 (実行ファイル名.ini) ---
    Public Function Get_SysFileName() As String
        ' For an executable named X.exe, this gives X.ini in the same folder as the program.
        Get_SysFileName = Get_AppPath() & "\" & Get_AppExeName() & ".ini"
    End Function

    ' --- 設定値の取得 ---
    Private Function Get_SysValue(ByVal strSection As String, ByVal strKey As String) As String
        Dim sb As New StringBuilder
        ' With a capacity of 256, GetPrivateProfileString keeps at most 255 characters and cuts
        ' off longer values.
        sb.Capacity = 256
        GetPrivateProfileString(strSection, strKey, "", sb, sb.Capacity, Get_SysFileName())
        Get_SysValue = sb.ToString
    End Function

    Public Function Get_Sys_DBType() As Integer
        ' Val turns empty or non-numeric text into 0, so a missing key leaves intDBType at 0 (not
        ' set). The setting is returned through the field; the function result is always 0.
        intDBType = CInt(Val(Get_SysValue("DataBase", "DBType")))
        Get_Sys_DBType = 0
    End Function

    Public Function Put_Sys_DBType() As Integer
        ' Writes the current field value, so set intDBType before calling.
        WritePrivateProfileString("DataBase", "DBType", intDBType.ToString, Get_SysFileName())
        Put_Sys_DBType = 0
    End Function

    Public Function Get_Sys_Compact() As Integer
        strDBFileNameCE = Get_SysValue("Compact", "DataFile")
        strSQLCEPassword = Get_SysValue("Compact", "Password")
        Get_Sys_Compact = 0
    End Function

    Public Function Put_Sys_Compact() As Integer
        WritePrivateProfileString("Compact", "DataFile", strDBFileNameCE, Get_SysFileName())
        WritePrivateProfileString("Compact", "Password", strSQLCEPassword, Get_SysFileName())
        Put_Sys_Compact = 0
    End Function

    Public Function Get_SysADO() As Integer
        ' Each missing key gives an empty string. An empty User later selects Windows
        ' authentication in Create_Connection.
        strSQLName = Get_SysValue("SQLServer", "Server")
        strSQLID = Get_SysValue("SQLServer", "User")
        strSQLPassword = Get_SysValue("SQLServer", "Password")
        strDBFilename = Get_SysValue("SQLServer", "DataBase")
        Get_SysADO = 0
    End Function

    Public Function Put_SysADO() As Integer
        ' Each WritePrivateProfileString call reads and rewrites the whole INI file, so these four
        ' lines rewrite it four times.
        WritePrivateProfileString("SQLServer", "Server", strSQLName, Get_SysFileName())
        WritePrivateProfileString("SQLServer", "User", strSQLID, Get_SysFileName())
        WritePrivateProfileString("SQLServer", "Password", strSQLPassword, Get_SysFileName())
        WritePrivateProfileString("SQLServer", "DataBase", strDBFilename, Get_SysFileName())
        Put_SysADO = 0
    End Function

    ' --- SQL Server の設定を実行ファイルの .config に保存 ---
    Public Function Put_SysADO_Config() As Integer
        ' Stays -1 unless Save completes; any exception from opening or saving the configuration
        ' leaves -1.
        Put_SysADO_Config = -1
        Try
            Dim config As System.Configuration.Configuration = _
                System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None)
            With config.AppSettings.Settings
                ' Each key is removed before it is added, so it ends up holding only the new
                ' value.
                .Remove("SQLServer") : .Add("SQLServer", strSQLName)
                .Remove("SQLUser") : .Add("SQLUser", strSQLID)
                .Remove("SQLPassword") : .Add("SQLPassword", strSQLPassword)
                .Remove("SQLDataBase") : .Add("SQLDataBase", strDBFilename)
            End With
            ' Modified mode writes only the settings that changed to the executable's .config
            ' file.
            config.Save(System.Configuration.ConfigurationSaveMode.Modified)
            Put_SysADO_Config = 0
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    ' --- 接続文字列の作成 (Compact) ---
    Public Function Create_Connection_Compact() As String
        ' Values are inserted as they are; an empty password produces "Password =;".
        Create_Connection_Compact = " Data Source = " & strDBFileNameCE & "; Password =" & strSQLCEPassword & ";"
    End Function

    ' --- 接続文字列の作成 (SQL Server) ---
    Public Function Create_Connection() As String
        ' ユーザー名なしは Windows 認証、パスワードなしは Password を付けない
        If strSQLID.Length = 0 Then
            ' Example: with User empty, Windows authentication is used and any stored password is
            ' left out.
            Create_Connection = "Data Source=" & strSQLName & ";Integrated Security=SSPI;Initial Catalog=" & strDBFilename & ";"
        Else
            Create_Connection = "Data Source=" & strSQLName & ";Integrated Security=false;Initial Catalog=" & strDBFilename & ";User ID=" & strSQLID & ";"
            ' When the password is empty, the Password key is left out completely.
            If strSQLPassword.Length > 0 Then
                Create_Connection = Create_Connection & "Password=" & strSQLPassword & ";"
            End If
        End If
    End Function

    Public Function DB_Open_Compact() As Integer
        DB_Open_Compact = -1
        Try
            ' SqlCeCmd is created only after Open succeeds. Execute_Query_Compact needs it to be
            ' set.
            SqlCeConn = New SqlCeConnection(strConnectionStringCE)
            SqlCeConn.Open()
            SqlCeCmd = New SqlCeCommand
            DB_Open_Compact = 0
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    Public Function DB_Close_Compact() As Integer
        ' The Nothing and state checks let this run before any open or a second time, returning 0.
        ' Only an exception from Close returns -1.
        DB_Close_Compact = 0
        Try
            ' The result set is closed before its connection.
            If SqlCeResultSet IsNot Nothing AndAlso Not SqlCeResultSet.IsClosed Then SqlCeResultSet.Close()
            If SqlCeConn IsNot Nothing AndAlso SqlCeConn.State <> ConnectionState.Closed Then SqlCeConn.Close()
        Catch ex As Exception
            DB_Close_Compact = -1
        End Try
    End Function

    ''' <summary>
    ''' Returns 0 on success and -1 on any error. With flag 1 the rows are left in SqlCeResultSet for
    ''' the caller to read and close.
    ''' </summary>
    Public Function Execute_Query_Compact(ByVal strwSQL As String, ByVal intRetFlag As Integer) As Integer
        Execute_Query_Compact = -1
        Try
            ' A caller still reading rows from an earlier flag-1 call loses them here. Finish
            ' reading before running the next query.
            If SqlCeResultSet IsNot Nothing AndAlso Not SqlCeResultSet.IsClosed Then SqlCeResultSet.Close()
            SqlCeResultSet = Nothing

            With SqlCeCmd
                .CommandType = CommandType.Text
                .CommandText = strwSQL
                ' The connection is assigned on every call, so the reused command follows a
                ' reconnected SqlCeConn.
                .Connection = SqlCeConn
            End With

            ' Any flag other than 0 returns rows. Scrollable lets the caller move backward as well
            ' as forward through SqlCeResultSet.
            If intRetFlag = 0 Then
                SqlCeCmd.ExecuteNonQuery()
            Else
                SqlCeResultSet = SqlCeCmd.ExecuteResultSet(ResultSetOptions.Scrollable)
            End If
            Execute_Query_Compact = 0
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    Public Function DB_Open_SQL() As Integer
        DB_Open_SQL = -1
        Try
            sqlConn = New SqlConnection(strConnectionString)
            sqlConn.Open()
            ' sqlCmd exists only after a successful Open. Execute_Query depends on it.
            sqlCmd = New SqlCommand
            DB_Open_SQL = 0
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    Public Function DB_Close_SQL() As Integer
        ' Safe to call twice or before opening, because the Nothing and state checks skip closed
        ' or missing objects. -1 comes only from an exception.
        DB_Close_SQL = 0
        Try
            If sqlDataRdr IsNot Nothing AndAlso Not sqlDataRdr.IsClosed Then sqlDataRdr.Close()
            If sqlConn IsNot Nothing AndAlso sqlConn.State <> ConnectionState.Closed Then sqlConn.Close()
        Catch ex As Exception
            DB_Close_SQL = -1
        End Try
    End Function

    ''' <summary>
    ''' Returns 0 on success and -1 on any error. With flag 1 the rows are left in sqlDataRdr for the
    ''' caller to read and close.
    ''' </summary>
    Public Function Execute_Query(ByVal strwSQL As String, ByVal intRetFlag As Integer) As Integer
        Execute_Query = -1
        Try
            ' A SqlConnection normally allows only one open reader at a time, so the previous
            ' reader is closed before the command runs again.
            If sqlDataRdr IsNot Nothing AndAlso Not sqlDataRdr.IsClosed Then sqlDataRdr.Close()
            sqlDataRdr = Nothing

            With sqlCmd
                .CommandType = CommandType.Text
                .CommandText = strwSQL
                .Connection = sqlConn
            End With

            ' Any non-zero flag leaves a forward-only reader in sqlDataRdr, positioned before the
            ' first row.
            If intRetFlag = 0 Then
                sqlCmd.ExecuteNonQuery()
            Else
                sqlDataRdr = sqlCmd.ExecuteReader()
            End If
            Execute_Query = 0
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

End Module
