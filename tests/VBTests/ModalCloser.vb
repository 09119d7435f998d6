' Test helper: while a modal window of the program is open, a timer answers it. Each tick first
' calls the check, then answers every open form except the one the test keeps, with its accept
' button (OK) where it has one and accept is set, else by closing it, and records the type names
' of the forms it answered (message boxes and dialogs). An open-file dialog is given FileName.
Friend Class ModalCloser
    Implements IDisposable

    Private ReadOnly timer As New Timer With {.Interval = 300}
    Public ReadOnly Closed As New List(Of String)
    Public FileName As String

    Public Sub New(ByVal onTick As Action, Optional ByVal keep As Form = Nothing, Optional ByVal accept As Boolean = False)
        AddHandler timer.Tick,
            Sub()
                If onTick IsNot Nothing Then onTick()
                For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                    If f IsNot keep Then
                        Closed.Add(f.GetType().Name)
                        If FileName IsNot Nothing AndAlso f.GetType().Name = "DialogForm" Then
                            f.Controls.OfType(Of ComboBox)().Where(Function(c) c.GetType() Is GetType(ComboBox)).OrderBy(Function(c) c.Top).First().Text = FileName
                            f.AcceptButton.PerformClick()
                        ElseIf accept AndAlso f.AcceptButton IsNot Nothing Then
                            f.AcceptButton.PerformClick()
                        Else
                            f.Close()
                        End If
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
