''' <summary>
''' A small web server on HttpListener: raises RequestReceived for every request until stopped.
''' </summary>
Public Class SimpleWebServer
    Public Event RequestReceived(sender As Object, context As System.Net.HttpListenerContext)

    Private listener As New System.Net.HttpListener

    Public Sub New(prefix As String)
        listener.Prefixes.Add(prefix)
    End Sub

    Public Sub Start()
        listener.Start()
        Dim listenThread As New Threading.Thread(AddressOf Listen)
        listenThread.IsBackground = True
        listenThread.Start()
    End Sub

    Public Sub [Stop]()
        listener.Close()
    End Sub

    Private Sub Listen()
        While listener.IsListening
            Dim context As System.Net.HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Exit While
            End Try
            RaiseEvent RequestReceived(Me, context)
        End While
    End Sub
End Class
