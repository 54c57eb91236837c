' What the Windows build generates from App.xaml: its loading and the program's start.
Imports Windows.UI.Xaml

Partial Class App

    Public Sub InitializeComponent()
        Application.LoadComponent(Me, New Uri("ms-appx:///App.xaml"))
    End Sub

    Shared Sub Main()
        Application.Start(Function(p) New App())
    End Sub

End Class
