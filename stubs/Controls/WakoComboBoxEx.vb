' Stand-in for the third-party combo box WakoCombBoxEx.WakoComboBoxEx (sex and doctor lists):
' a ComboBox that takes OnBackColor while it has the focus and OutBackColor when it loses it.
Imports System.Drawing
Imports System.Windows.Forms

Namespace WakoCombBoxEx

    Public Class WakoComboBoxEx
        Inherits ComboBox

        Public Property OnBackColor As Color = SystemColors.Window
        Public Property OutBackColor As Color = SystemColors.Window

        Protected Overrides Sub OnEnter(e As EventArgs)
            BackColor = OnBackColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            BackColor = OutBackColor
            MyBase.OnLeave(e)
        End Sub

    End Class

End Namespace
