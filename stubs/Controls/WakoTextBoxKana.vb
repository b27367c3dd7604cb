' Stand-in for the third-party name box wakoTextBoxKana.WakoTextBoxKana.WakoTextBoxKana: a
' WakoTextBoxEx that sends the reading of the name typed into FuriganaControl. The original
' takes the reading from the Japanese input method; there is none here, so when the name holds
' only kana (hiragana or katakana, spaces kept) it is copied as half-width katakana, the form the
' searches match. A name holding other characters (e.g. kanji) leaves FuriganaControl alone.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Namespace wakoTextBoxKana.WakoTextBoxKana

    Public Class WakoTextBoxKana
        Inherits Global.WakoTextBoxEx.WakoTextBoxEx

        Public Property FuriganaControl As Control

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If FuriganaControl IsNot Nothing AndAlso IsKana(Text) Then
                FuriganaControl.Text = StrConv(Text, VbStrConv.Katakana Or VbStrConv.Narrow)
            End If
            MyBase.OnTextChanged(e)
        End Sub

        ' True when s holds at least one kana and nothing but kana and spaces.
        Private Shared Function IsKana(s As String) As Boolean
            If s.Trim(" "c, "　"c).Length = 0 Then Return False
            For Each c As Char In s
                Select Case c
                    Case " "c, "　"c
                    Case ChrW(&H3041) To ChrW(&H309C)   ' hiragana, voiced sound marks
                    Case ChrW(&H30A1) To ChrW(&H30FC)   ' katakana, middle dot, long vowel mark
                    Case ChrW(&HFF66) To ChrW(&HFF9F)   ' half-width katakana
                    Case Else
                        Return False
                End Select
            Next
            Return True
        End Function

    End Class

End Namespace
