Option Strict Off
Option Explicit On

''' <summary>
''' Registration state shared with frmKaniPass. intUserComplet stays -1 until that dialog sets it,
''' and the caller reads it afterwards.
''' </summary>
Module basKaniPass

    ' --- 製品登録情報 ---
    Public intFreeDay As Integer            '仮登録のフリー日数
    Public strProductID1 As String = ""
    Public strProductID2 As String = ""
    Public intPassHoushiki As Integer
    Public strMemberHP As String = ""
    ' -1:終了 0:試用中 1:登録済み
    Public intUserComplet As Integer = -1

End Module
