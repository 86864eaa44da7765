' Installs a fixed MSI package on a named remote computer by invoking the Install method of the
' WMI Win32_Product class through root\CIMV2, impersonating the caller. The numeric ReturnValue is
' mapped to a readable message. Every outcome, including management and other exceptions, comes
' back as one string that starts with the computer name and ends with a label naming the kind of
' result.
Imports System.Management

Public Class InstallClass1

    Public Shared Function vilkenpcInstall(ByVal computername As String)
        Try
            Dim msgStr As String
            Dim msgTitle As String
            Dim band As String = Nothing
            Dim result As String

            Dim options As System.Management.ConnectionOptions
            Dim connectionScope As System.Management.ManagementScope
            Dim objectPath As ManagementPath
            Dim managementClass As System.Management.ManagementClass
            Dim inParameters As System.Management.ManagementBaseObject
            Dim outParameters As System.Management.ManagementBaseObject


            options = New ConnectionOptions
            options.Impersonation = ImpersonationLevel.Impersonate
            connectionScope = New ManagementScope("\\" & computername & "\root\CIMV2", options)
            objectPath = New ManagementPath("Win32_Product")
            ' Binding the class to the remote scope makes InvokeMethod run Install on that machine
            ' rather than locally.
            managementClass = New ManagementClass(connectionScope, objectPath, Nothing)

            ' The returned object is shaped for Install's inputs; only the three properties below
            ' are filled.
            inParameters = managementClass.GetMethodParameters("Install")

            inParameters.Item("AllUsers") = True
            inParameters.Item("Options") = msgTitle
            inParameters.Item("PackageLocation") = "\\fileserver.example\netlogon\apps-inst\marratech61.msi"


            ' InvokeMethod waits for the install call to return; its output object carries the
            ' status code in ReturnValue.
            outParameters = managementClass.InvokeMethod("Install", inParameters, Nothing)

            result = outParameters("ReturnValue").ToString

            ' Codes are compared as strings, so a ReturnValue of 1619 becomes "1619" and picks the
            ' could-not-be-opened message; unlisted codes fall to Case Else, which appends the raw
            ' code.
            Select Case result

                Case "0"
                    msgStr = "The installation completed successfully."


                Case "2"
                    msgStr = "The system cannot find the specified file." & " " & CDbl(band)


                Case "3"
                    msgStr = "The system cannot find the path specified." & " " & CDbl(band)


                Case "1619"
                    msgStr = "This installation package could not be opened, please verify that it is accessible."

                Case "1620"
                    msgStr = "This installation package could not be opened, please verify that it is a valid MSI package."

                Case Else
                    msgStr = "Please see...  http://msdn.microsoft.com/library/default.asp?url=/library/en-us/msi/setup/error_codes.asp " & Chr(10) & Chr(13) & Chr(10) & Chr(13) & "Error code: " & result

            End Select


        ' No separator precedes the label, e.g. PC01 with code 0 gives "PC01 The installation
        ' completed successfully.Installation report".
        Return computername & " " & msgStr & "Installation report"

        Catch ex As System.Management.ManagementException
            ' ManagementException is caught before the general handler so WMI errors get their own
            ' label.
            Return computername & " " & ex.Message & "Management Exception"

        Catch ex As Exception
            Return computername & " " & ex.Message & "COM Exception"
        End Try

    End Function
End Class
