''' <summary>
''' Answers the modal dialogs that open while it is alive, one answer each, in order: a Windows
''' Forms timer ticks inside the modal loop, finds the open modal form and closes it with the next
''' result (or hands it to the next action, which fills and closes it).
''' </summary>
Public NotInheritable Class Dialogs
    Implements IDisposable

    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private WithEvents ticker As New Timer With {.Interval = 150}
    Public ReadOnly Seen As New List(Of Form)
    Private ReadOnly showing As New HashSet(Of Form)

    Public Sub New(ParamArray results() As DialogResult)
        For Each result In results
            Dim r = result
            answers.Enqueue(Sub(f) f.DialogResult = r)
        Next
        ticker.Start()
    End Sub

    Public Sub New(ParamArray actions() As Action(Of Form))
        For Each act In actions
            answers.Enqueue(act)
        Next
        ticker.Start()
    End Sub

    ''' <summary>Accepts a file dialog with the file name it was given, through its Open button: Mono's file dialog returns its own result, not the form's.</summary>
    Public Shared ReadOnly Open As Action(Of Form) = Sub(f) Buttons(f).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()

    Private Shared Function Buttons(parent As Control) As IEnumerable(Of Button)
        Return parent.Controls.OfType(Of Button).Concat(parent.Controls.Cast(Of Control).SelectMany(Function(c) Buttons(c)))
    End Function

    Private Sub Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        Dim open = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not showing.Contains(f))
        If open Is Nothing Then Return
        ' A default instance that is shown again is a new dialog to answer.
        showing.Add(open)
        AddHandler open.FormClosed, Sub() showing.Remove(open)
        Seen.Add(open)
        Dim answer As Action(Of Form) = If(answers.Count = 0, Sub(f) f.DialogResult = DialogResult.Cancel, answers.Dequeue())
        ' Posted, not called: an answer that opens another dialog must leave this tick first, since
        ' a timer does not tick again inside its own handler.
        open.BeginInvoke(answer, open)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class
