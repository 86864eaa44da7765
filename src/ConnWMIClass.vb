Imports Microsoft.Win32
Imports System.management


''' <summary>
''' Tries a WMI connection to root\cimv2 on the named computer and returns "Connected " on success,
''' or the error message followed by the computer name on failure; the options remain in the shared
''' MsiNetworkInstaller.ConnOptions afterwards.
''' </summary>
Public Class ConnWMIClass

  Public Shared Function vilkenpc(ByVal computername As String, ByVal _Impersonate As Boolean, ByVal _username As String, ByVal _password As String)
    Try
      MsiNetworkInstaller.ConnOptions = New ConnectionOptions()
      With MsiNetworkInstaller.ConnOptions
        ' Explicit credentials are set only when impersonation is off; otherwise the current
        ' identity is impersonated and no credentials are given.
        If _Impersonate = False Then
          .Username = _username
          .Password = _password
        Else
          .Impersonation = ImpersonationLevel.Impersonate
        End If
      End With
      Dim ManagementObjectScope As ManagementScope
      ManagementObjectScope = New ManagementScope("\\" & computername & "\root\cimv2", MsiNetworkInstaller.ConnOptions)
      Try
        ManagementObjectScope.Connect()
        ManagementObjectScope = Nothing
        Return "Connected "
      Catch ex As ManagementException
        ManagementObjectScope = Nothing
        Return ex.Message & " " & computername
      End Try
    Catch ex As Exception
      Return ex.Message & " " & computername
    End Try
  End Function
End Class
