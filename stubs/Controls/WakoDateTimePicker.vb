' Stand-in for the third-party date picker WakoDateTimePicker.WakoDateTimePicker (issue day,
' search period): a DateTimePicker whose Value also takes Nothing, meaning "no date". While no
' date is set it shows blank, Value reads back Nothing (Date.MinValue) and Text reads "".
' Setting a date, or the user opening the calendar to pick one, shows the date again in the
' designer's Format, so a pick of the date already underneath (today) shows too.
Imports System.Windows.Forms

Namespace WakoDateTimePicker

    Public Class WakoDateTimePicker
        Inherits DateTimePicker

        Private blank As Boolean
        Private dateFormat As DateTimePickerFormat = DateTimePickerFormat.Long

        ' The format to show a date in; kept aside while the box is blank.
        Public Shadows Property Format As DateTimePickerFormat
            Get
                Return dateFormat
            End Get
            Set(value As DateTimePickerFormat)
                dateFormat = value
                If Not blank Then MyBase.Format = value
            End Set
        End Property

        Public Shadows Property Value As Date
            Get
                If blank Then Return Nothing
                Return MyBase.Value
            End Get
            Set(value As Date)
                If value = Nothing Then
                    blank = True
                    MyBase.CustomFormat = " "
                    MyBase.Format = DateTimePickerFormat.Custom
                Else
                    ShowDate()
                    MyBase.Value = value
                End If
            End Set
        End Property

        ' "" while blank, else the date as shown (Short: the culture's short date).
        ' Setting "" clears; other text is parsed as a date in the current culture.
        Public Overrides Property Text As String
            Get
                If blank Then Return ""
                Return MyBase.Text
            End Get
            Set(value As String)
                If String.IsNullOrEmpty(value) Then
                    Me.Value = Nothing
                Else
                    Me.Value = Date.Parse(value)
                End If
            End Set
        End Property

        ' Mono raises DropDown without calling OnDropDown, and never raises CloseUp.
        Private Sub ShowDate() Handles Me.DropDown
            If blank Then
                blank = False
                MyBase.Format = dateFormat
            End If
        End Sub

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            ShowDate()
            MyBase.OnValueChanged(e)
        End Sub

    End Class

End Namespace
