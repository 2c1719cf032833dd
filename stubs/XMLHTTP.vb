' Stand-in for Windows' COM object MSXML2.XMLHTTP, which Mono's CreateObject finds by this full name.
' It makes the real HTTP request through System.Net, synchronously, as Form1 asks.
Namespace MSXML2
    Public Class XMLHTTP
        Private request As HttpWebRequest
        Public responseBody As Byte()

        Public Sub open(ByVal method As String, ByVal url As String, Optional ByVal async As Boolean = True, Optional ByVal user As String = "", Optional ByVal password As String = "")
            request = CType(WebRequest.Create(url), HttpWebRequest)
            request.Method = method.ToUpper()
            If user <> "" Then request.Credentials = New NetworkCredential(user, password)
        End Sub

        ' Form1 sends no body, with or without the argument.
        Public Sub send(Optional ByVal body As Object = Nothing)
            Using response = request.GetResponse(), bytes = New MemoryStream()
                response.GetResponseStream().CopyTo(bytes)
                responseBody = bytes.ToArray()
            End Using
        End Sub

        Public Sub abort()
            request.Abort()
        End Sub
    End Class
End Namespace
