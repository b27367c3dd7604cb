' Groups fixed field lengths as public integer constants on myBaseConst, and the enum region
' declares nothing.
Namespace [myClass]

    ''' <summary>
    ''' Const定数宣言、Enum定数宣言 Class
    ''' </summary>
    Public Class myBaseConst
#Region "Const定数宣言"

        ''' <summary>項目の固定長を表すConst</summary>
        Public Const FIXED_LENGTH_LOT_NO As Integer = 14
        Public Const FIXED_LENGTH_5 As Integer = 5
        Public Const FIXED_LENGTH_4 As Integer = 4

#End Region

#Region "Enum定数宣言"
#End Region

    End Class

End Namespace
