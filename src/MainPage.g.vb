' What the Windows build generates from MainPage.xaml: its loading and the fields of its named elements.
Imports Windows.UI.Xaml
Imports Windows.UI.Xaml.Controls

Partial Public Class MainPage
    Friend WithEvents WebView1 As WebView
    Friend WithEvents backButton As AppBarButton
    Friend WithEvents addressTextBox As TextBox
    Friend WithEvents okButton As AppBarButton
    Friend WithEvents forwardButton As AppBarButton
    Friend WithEvents refreshButton As AppBarButton

    Public Sub InitializeComponent()
        Application.LoadComponent(Me, New Uri("ms-appx:///MainPage.xaml"))
        WebView1 = FindName("WebView1")
        backButton = FindName("backButton")
        addressTextBox = FindName("addressTextBox")
        okButton = FindName("okButton")
        forwardButton = FindName("forwardButton")
        refreshButton = FindName("refreshButton")
    End Sub

End Class
