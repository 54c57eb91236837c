Imports System.IO
Imports Windows.UI.Xaml
Imports Windows.UI.Xaml.Controls
Imports Xunit

''' <summary>
''' Each test starts the program as a user would, types its input lines and reads what it prints.
''' </summary>
Public Class AppTests

    ''' <summary>
    ''' Joins the lines with line feeds as standard input, captures standard output, and runs the
    ''' program until input ends; the output is split on line feeds with empty lines dropped.
    ''' </summary>
    Private Shared Function Run(ParamArray lines As String()) As String()
        Dim output As New StringWriter()
        Console.SetIn(New StringReader(String.Join(vbLf, lines)))
        Console.SetOut(output)
        App.Main()
        Return output.ToString().Split(vbLf, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub LaunchShowsMainPageAndEndOfInputSuspends()
        ' With no input the host launches and then suspends at once, so the suspension line is the
        ' only output.
        Assert.Equal({"Suspended"}, Run())
        Assert.IsType(Of MainPage)(CType(Window.Current.Content, Frame).Content)
    End Sub

    <Fact>
    Public Sub OkOpensOnlyAnHttpOrHttpsAddress()
        ' Five clicks give two error messages and two addresses, so one of the three texts that
        ' are not opened prints nothing.
        Assert.Equal({"URLが不正です。", "URLが不正です。", "http://localhost/a", "https://localhost/b", "Suspended"},
                     Run("okButton", "addressTextBox=example.com", "okButton", "addressTextBox=http://", "okButton",
                         "addressTextBox=http://localhost/a", "okButton", "addressTextBox=https://localhost/b", "okButton"))
    End Sub

    <Fact>
    Public Sub BackForwardAndRefreshMoveThroughTheHistory()
        ' Back, forward and refresh before any address print nothing; after a and b, back shows a,
        ' forward shows b, the second forward prints nothing, and refresh shows b again.
        Assert.Equal({"http://localhost/a", "http://localhost/b", "http://localhost/a", "http://localhost/b", "http://localhost/b", "Suspended"},
                     Run("backButton", "forwardButton", "refreshButton",
                         "addressTextBox=http://localhost/a", "okButton", "addressTextBox=http://localhost/b", "okButton",
                         "backButton", "forwardButton", "forwardButton", "refreshButton"))
    End Sub

    <Fact>
    Public Sub APageThatCannotBeCreatedEndsTheApp()
        Dim xaml = Path.Combine(AppContext.BaseDirectory, "MainPage.xaml")
        ' With the page's XAML moved away, creating the page fails, and the expected exception
        ' message names the page type.
        File.Move(xaml, xaml & ".hidden")
        Try
            Dim e = Assert.Throws(Of Exception)(Sub() Run())
            Assert.Equal("Failed to load Page WebViewSample.MainPage", e.Message)
        Finally
            ' Runs even when an assertion fails, so later tests still find the file.
            File.Move(xaml & ".hidden", xaml)
        End Try
    End Sub

End Class
