' Stand-in for the Windows Runtime: the app's launch and suspension.
Namespace Windows.ApplicationModel

    Public Class SuspendingEventArgs
        Public ReadOnly Property SuspendingOperation As New SuspendingOperation()
    End Class

    Public Class SuspendingOperation
        Public Function GetDeferral() As SuspendingDeferral
            Return New SuspendingDeferral()
        End Function
    End Class

    Public Class SuspendingDeferral
        ''' <summary>
        ''' Prints "Suspended" to the console, which the real deferral's Complete does not do.
        ''' </summary>
        Public Sub Complete()
            Console.WriteLine("Suspended")
        End Sub
    End Class

End Namespace

Namespace Windows.ApplicationModel.Activation

    Public Class LaunchActivatedEventArgs
        Public ReadOnly Property Arguments As String = String.Empty
        Public ReadOnly Property PreviousExecutionState As ApplicationExecutionState = ApplicationExecutionState.NotRunning
    End Class

    Public Enum ApplicationExecutionState
        NotRunning
        Terminated
    End Enum

End Namespace
