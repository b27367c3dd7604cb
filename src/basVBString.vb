''' <summary>
''' Emulates byte-based string functions by measuring and slicing text as Shift_JIS bytes instead of
''' characters. Each function encodes the whole input to a Shift_JIS byte array. It then either
''' returns the array's length or decodes a byte range back to a string. No state is shared, since
''' each call gets the encoding itself, so the functions can be called in any order.
''' </summary>
Module basVBString
#Region " GARROLIO_LeftB "
    '--------------------------------------------------------------------
    ' Title : GARROLIO_LeftB
    '--------------------------------------------------------------------
    Public Function GARROLIO_LeftB(ByVal stTarget As String, ByVal iByteSize As Integer) As String

        Dim by_Array As Byte() '文字列バイト情報を受ける

        Dim enc As System.Text.Encoding =
            System.Text.Encoding.GetEncoding("Shift_JIS") '文字列をバイト変換するための規則

        by_Array = enc.GetBytes(stTarget) '指定したencにて文字列バイト配列化

        ' This throws if iByteSize is larger than the byte count. A cut through a double-byte
        ' character leaves a lone lead byte, which the encoding decodes through its fallback
        ' rather than dropping.
        Return enc.GetString(by_Array, 0, iByteSize) '指定バイト数分文字列を返す

    End Function
#End Region
#Region " GARROLIO_LenB "
    '--------------------------------------------------------------------
    ' Title : GARROLIO_LenB
    '--------------------------------------------------------------------
    ' Function : 文字列のバイト数を返す。
    ' Argument : 
    '
    ' Return   : 文字列のバイト数
    '
    ' Sample   : GARROLIO_LenB("１Ｂ")
    '            HIT:4
    ' 
    ' Caution  : VB標準関数「LENB」と同じだが
    '            VB.NET用に移植した。
    '--------------------------------------------------------------------
    Public Function GARROLIO_LenB(ByVal stTarget As String) As Integer

        Dim by_Array As Byte() '文字列バイト情報を受ける

        Dim enc As System.Text.Encoding =
            System.Text.Encoding.GetEncoding("Shift_JIS") '文字列をバイト変換するための規則

        by_Array = enc.GetBytes(stTarget) '指定したencにて文字列バイト配列化

        ' Full-width characters count as two bytes and half-width ones as one; an empty string
        ' gives 0.
        Return by_Array.Length '配列数（要素数）を返す

    End Function
#End Region

#Region " GARROLIO_MidB "
    '--------------------------------------------------------------------
    ' Title : GARROLIO_MidB
    '--------------------------------------------------------------------
    Public Function GARROLIO_MidB(ByVal stTarget As String, ByVal iStart As Integer, ByVal iByteSize As Integer) As String

        Dim by_Array As Byte() '文字列バイト情報を受ける

        Dim enc As System.Text.Encoding =
            System.Text.Encoding.GetEncoding("Shift_JIS") '文字列をバイト変換するための規則

        by_Array = enc.GetBytes(stTarget) '指定したencにて文字列バイト配列化

        ' iStart is 1-based, so it is shifted to a 0-based index: for "AB１C" with iStart 3 and
        ' iByteSize 2, the index is 2 and the result is "１".
        Return enc.GetString(by_Array, iStart - 1, iByteSize) '指定バイト数分文字列を返す

    End Function
#End Region

#Region " GARROLIO_RightB "
    '--------------------------------------------------------------------
    ' Title : GARROLIO_RightB
    '--------------------------------------------------------------------
    Public Function GARROLIO_RightB(ByVal stTarget As String, ByVal iByteSize As Integer) As String

        Dim by_Array As Byte() '文字列バイト情報を受ける

        Dim enc As System.Text.Encoding =
            System.Text.Encoding.GetEncoding("Shift_JIS") '文字列をバイト変換するための規則

        by_Array = enc.GetBytes(stTarget) '指定したencにて文字列バイト配列化

        ' The start counts back from the end: for "AB１" (4 bytes) with iByteSize 2, the range
        ' starts at 2 and returns "１". A size larger than the byte count gives a negative index
        ' and throws.
        Return enc.GetString(by_Array, by_Array.Length - iByteSize, iByteSize) '指定バイト数分文字列を返す

    End Function
#End Region
End Module
