' Stand-in for the Windows Runtime: a plain host that runs the app on the console, with no window drawn.
Imports System.IO
Imports Windows.ApplicationModel
Imports Windows.ApplicationModel.Activation
Imports Windows.UI.Xaml.Controls

Namespace Windows.UI.Xaml

    Public Class Application
        Public Event Suspending(sender As Object, e As SuspendingEventArgs)
        Public ReadOnly Property DebugSettings As New DebugSettings()

        Protected Overridable Sub OnLaunched(e As LaunchActivatedEventArgs)
        End Sub

        ''' <summary>
        ''' Launches the app in a new window, then takes each line of standard input as what the user
        ''' does on the page shown: "name=text" types text into a text box, "name" clicks a button.
        ''' The app is suspended at the end of input.
        ''' </summary>
        Public Shared Sub Start(callback As Func(Of Object, Application))
            Window.Current = New Window()
            callback(Nothing).Run()
        End Sub

        Private Sub Run()
            OnLaunched(New LaunchActivatedEventArgs())
            Dim line = Console.ReadLine()
            Do Until line Is Nothing
                Dim parts = line.Split("="c, 2)
                Dim element = CType(Window.Current.Content, Frame).Content.FindName(parts(0))
                If parts.Length = 2 Then
                    CType(element, TextBox).Text = parts(1)
                Else
                    CType(element, AppBarButton).OnClick()
                End If
                line = Console.ReadLine()
            Loop
            RaiseEvent Suspending(Me, New SuspendingEventArgs())
        End Sub

        ''' <summary>Creates each element of the XAML file beside the program that has an x:Name.</summary>
        Public Shared Sub LoadComponent(component As Object, resourceLocator As Uri)
            Dim x As XNamespace = "http://schemas.microsoft.com/winfx/2006/xaml"
            Dim file = Path.Combine(AppContext.BaseDirectory, resourceLocator.AbsolutePath.TrimStart("/"c))
            For Each element In XDocument.Load(file).Descendants()
                Dim name = element.Attribute(x + "Name")
                If name IsNot Nothing Then
                    CType(component, FrameworkElement).Names(name.Value) =
                        Activator.CreateInstance(Type.GetType("Windows.UI.Xaml.Controls." & element.Name.LocalName))
                End If
            Next
        End Sub
    End Class

    Public Class DebugSettings
        Public Property EnableFrameRateCounter As Boolean
    End Class

    Public Class Window
        Public Shared Property Current As Window
        Public Property Content As Object

        Public Sub Activate()
        End Sub
    End Class

    Public Class FrameworkElement
        Friend ReadOnly Names As New Dictionary(Of String, Object)

        Public Function FindName(name As String) As Object
            Return Names.GetValueOrDefault(name)
        End Function
    End Class

    Public Class RoutedEventArgs
    End Class

End Namespace
