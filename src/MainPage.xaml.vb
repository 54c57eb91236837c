Imports Windows.UI.Popups
Imports Windows.UI.Xaml
Imports Windows.UI.Xaml.Controls

Public NotInheritable Class MainPage
    Inherits Page

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Any exception from GoBack is discarded, and the page stays as it is.
    ''' </summary>
    Private Sub backButton_Click(sender As Object, e As RoutedEventArgs) Handles backButton.Click
        Try
            WebView1.GoBack()
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' As with going back, any exception from GoForward is swallowed and the page is left
    ''' unchanged.
    ''' </summary>
    Private Sub forwardButton_Click(sender As Object, e As RoutedEventArgs) Handles forwardButton.Click
        Try
            WebView1.GoForward()
        Catch
        End Try
    End Sub

    Private Sub refreshButton_Click(sender As Object, e As RoutedEventArgs) Handles refreshButton.Click
        WebView1.Refresh()
    End Sub

    Private Async Sub okButton_Click(sender As Object, e As RoutedEventArgs) Handles okButton.Click
        ' Empty text returns quietly, without showing the error dialog.
        If addressTextBox.Text = String.Empty Then
            Exit Sub
        End If
        Dim address As Uri = Nothing
        If (addressTextBox.Text.StartsWith("http://") = False AndAlso addressTextBox.Text.StartsWith("https://") = False) OrElse
            Uri.TryCreate(addressTextBox.Text, UriKind.Absolute, address) = False Then
            Dim dialog = New MessageDialog("URLが不正です。")
            Await dialog.ShowAsync()
        Else
            ' This branch is reached only when TryCreate succeeded, so address holds the parsed
            ' absolute URI.
            WebView1.Navigate(address)
        End If
    End Sub
End Class
