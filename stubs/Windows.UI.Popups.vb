' Stand-in for the Windows Runtime: the message dialog writes its message instead of showing it.
Namespace Windows.UI.Popups

    Public Class MessageDialog
        Private ReadOnly message As String

        Public Sub New(content As String)
            message = content
        End Sub

        Public Function ShowAsync() As Task
            Console.WriteLine(message)
            Return Task.CompletedTask
        End Function
    End Class

End Namespace
