' Test helper: while a modal window of the program is open, a timer answers it. Each tick first
' calls the check, then answers once every open form except the one the test keeps: an open-file
' dialog with FileName, else with its accept button (OK, Yes) where it has one and accept is set,
' else by closing it. The answer runs after the tick, so that a question it raises is answered
' too (a form put in Answered is left open). The type names of the answered forms are kept.
Friend Class ModalCloser
    Implements IDisposable

    Private ReadOnly timer As New Timer With {.Interval = 300}
    Public ReadOnly Answered As New HashSet(Of Form)
    Public ReadOnly Closed As New List(Of String)
    Public FileName As String

    Public Sub New(ByVal onTick As Action, Optional ByVal keep As Form = Nothing, Optional ByVal accept As Boolean = False)
        AddHandler timer.Tick,
            Sub()
                If onTick IsNot Nothing Then onTick()
                For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                    If f IsNot keep AndAlso Answered.Add(f) Then
                        Closed.Add(f.GetType().Name)
                        Dim answer As Action = AddressOf f.Close
                        If FileName IsNot Nothing AndAlso f.GetType().Name = "DialogForm" Then
                            f.Controls.OfType(Of ComboBox)().Where(Function(c) c.GetType() Is GetType(ComboBox)).OrderBy(Function(c) c.Top).First().Text = FileName
                            answer = AddressOf f.AcceptButton.PerformClick
                        ElseIf accept AndAlso f.AcceptButton IsNot Nothing Then
                            answer = AddressOf f.AcceptButton.PerformClick
                        End If
                        f.BeginInvoke(answer)
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    ' Presses the button while a closer keeps its form and answers what the press raises; the
    ' type names of the answered forms.
    Public Shared Function Press(ByVal button As Button, ByVal keep As Form, Optional ByVal accept As Boolean = False) As List(Of String)
        Using closer As New ModalCloser(Nothing, keep, accept)
            button.PerformClick()
            Return closer.Closed
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
