' Stand-in for the Windows Runtime: the controls that the app's page names, with no drawing.
Imports Windows.UI.Xaml
Imports Windows.UI.Xaml.Navigation

Namespace Windows.UI.Xaml.Controls

    Public Class Frame
        Public Property Language As String
        Public Property Content As Object
        Public Event NavigationFailed(sender As Object, e As NavigationFailedEventArgs)

        Public Function Navigate(sourcePageType As Type, parameter As Object) As Boolean
            Try
                ' Ignores the parameter, which the real Frame passes on to the page it shows.
                Content = Activator.CreateInstance(sourcePageType)
                Return True
            Catch
                RaiseEvent NavigationFailed(Me, New NavigationFailedEventArgs() With {.SourcePageType = sourcePageType})
                Return False
            End Try
        End Function
    End Class

    Public Class Page
        Inherits FrameworkElement
    End Class

    Public Class StackPanel
    End Class

    Public Class TextBox
        Public Property Text As String = String.Empty
    End Class

    Public Class AppBarButton
        Public Event Click(sender As Object, e As RoutedEventArgs)

        Friend Sub OnClick()
            RaiseEvent Click(Me, New RoutedEventArgs())
        End Sub
    End Class

    ''' <summary>Writes each address that it shows on a line of its own.</summary>
    Public Class WebView
        Private ReadOnly backStack As New Stack(Of Uri)
        Private ReadOnly forwardStack As New Stack(Of Uri)
        Private shown As Uri

        Public Sub Navigate(source As Uri)
            If shown IsNot Nothing Then backStack.Push(shown)
            forwardStack.Clear()
            Show(source)
        End Sub

        Public Sub GoBack()
            Dim previous = backStack.Pop()
            forwardStack.Push(shown)
            Show(previous)
        End Sub

        Public Sub GoForward()
            Dim [next] = forwardStack.Pop()
            backStack.Push(shown)
            Show([next])
        End Sub

        Public Sub Refresh()
            If shown IsNot Nothing Then Show(shown)
        End Sub

        Private Sub Show(source As Uri)
            shown = source
            ' Writes the address to the console instead of loading and drawing a page as the real
            ' WebView does.
            Console.WriteLine(source)
        End Sub
    End Class

End Namespace

Namespace Windows.UI.Xaml.Navigation

    Public Class NavigationFailedEventArgs
        Public Property SourcePageType As Type
    End Class

End Namespace
