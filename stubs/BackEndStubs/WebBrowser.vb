' Stand-in for System.Windows.Forms.WebBrowser, whose browser engine Mono lacks here: its own never
' raises DocumentCompleted. Being in the global namespace, it takes that class's place in BackEnd.
' Navigate fetches the page over HTTP and raises DocumentCompleted; Print writes the fetched page to
' standard output in place of a printer.
Public Class WebBrowser
    Implements IDisposable

    Private pageText As String

    Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler

    Public Sub Navigate(ByVal urlString As String)
        Using client As New System.Net.WebClient()
            client.Encoding = System.Text.Encoding.UTF8
            pageText = client.DownloadString(urlString)
        End Using
        RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(New Uri(urlString)))
    End Sub

    Public Sub Print()
        Console.WriteLine(pageText)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        pageText = Nothing
    End Sub
End Class
