''' <summary>
''' Returns True when a web page can be opened over HTTP, and False on any failure.
''' </summary>
Public Class connstatus
  Public Shared Function CheckForInternetConnection() As Boolean
    Try
      Using Client = New System.Net.WebClient()
        Using Stream = Client.OpenRead("http://www.google.com")
          Return True
        End Using
      End Using
    Catch
      Return False
    End Try
  End Function
End Class
