Imports System.Windows.Forms

' Answers the modal forms (dialogs and message boxes) that the program opens while a test runs:
' each new modal form is recorded by its caption, and handed to the next answer in the queue, or
' closed when the queue is empty.
Friend Class Dialogs
    Implements IDisposable

    Private ReadOnly timer As New Timer With {.Interval = 30}
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Public ReadOnly Captions As New List(Of String)
    ' Mono's Form notes whether its Shown event has been raised.
    Private Shared ReadOnly shownField As Reflection.FieldInfo = GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    ' The message of each message box (Mono's message box form keeps it in msgbox_text).
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(ParamArray answerList() As Action(Of Form))
        For Each answer In answerList
            answers.Enqueue(answer)
        Next
        AddHandler timer.Tick, AddressOf Tick
        timer.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            ' A form is answered once it is shown, so never while its Load handler pumps messages.
            If f.Modal AndAlso f.Visible AndAlso CBool(shownField.GetValue(f)) AndAlso seen.Add(f) Then
                Captions.Add(f.Text)
                Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                If field IsNot Nothing Then Messages.Add(CStr(field.GetValue(f)))
                Dim answer As Action(Of Form) = If(answers.Count > 0, answers.Dequeue(), Sub(x) x.Close())
                ' Answered after this tick returns, so an answer may open another modal form.
                f.BeginInvoke(Sub() answer(f))
            End If
        Next
    End Sub

    ' An answer that clicks the named button of the dialog.
    Public Shared Function Click(buttonName As String) As Action(Of Form)
        Return Sub(f) CType(f.Controls.Find(buttonName, True)(0), Button).PerformClick()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub

End Class
