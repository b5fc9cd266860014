''' <summary>
''' Answers the dialogs that the code under test opens itself, in the order they open. A timer,
''' which ticks inside their modal loops, hands each new form to the next answer and notes its
''' caption; a dialog with no answer left is closed.
''' </summary>
Friend NotInheritable Class DialogAnswerer
    Implements IDisposable

    Public ReadOnly Captions As New List(Of String)
    Private ReadOnly Answers As Queue(Of Action(Of Form))
    Private ReadOnly Known As List(Of Form)
    Private WithEvents Ticker As New Timer With {.Interval = 50}

    Public Sub New(ParamArray answers() As Action(Of Form))
        Me.Answers = New Queue(Of Action(Of Form))(answers)
        Known = Application.OpenForms.Cast(Of Form).ToList()
        Ticker.Start()
    End Sub

    Public Shared Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(dialog) dialog.DialogResult = result
    End Function

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not Known.Contains(dialog) AndAlso dialog.Visible Then
                Known.Add(dialog)
                Captions.Add(dialog.Text)
                If Answers.Count > 0 Then
                    Answers.Dequeue()(dialog)
                Else
                    dialog.Close()
                End If
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class
