' Stand-in for the Windows Runtime: the app's languages are the current UI culture's.
Imports System.Globalization

Namespace Windows.Globalization

    Public Class ApplicationLanguages
        Public Shared ReadOnly Property Languages As IReadOnlyList(Of String) = {CultureInfo.CurrentUICulture.Name}
    End Class

End Namespace
