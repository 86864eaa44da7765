' Removes Windows Installer products, ends processes, and reports the logged-on user on remote
' computers through WMI in root\cimv2, and can force a reboot when nobody is logged on. Each
' shared function builds ConnectionOptions in the same way. When _Impersonate is False it uses the
' supplied user name and password; when True it uses the caller's impersonated identity. It then
' connects a ManagementScope and either queries WMI or invokes a WMI method. UninstallClass turns
' the Uninstall return code into a readable message, and UserListClass2 holds the
' process-termination and logged-on-user routines. The string-returning functions turn
' ManagementException and COMException into returned text, while deleteprocess reduces every
' outcome to True or False.
Imports System.IO
Imports Microsoft.Win32
Imports System.Management


Public Class UninstallClass

    ''' <summary>
    ''' Uninstalls one product on computername and returns a status string instead of throwing on
    ''' WMI or COM failures. removestring is used as the IdentifyingNumber, AppToRemove as the Name
    ''' and version_ as the Version, and together they must pick out one Win32_Product instance. No
    ''' return type is declared, so the result is an Object holding a String.
    ''' </summary>
    Shared Function vilkenpcUninstall(ByVal computername As String, ByVal removestring As String, ByVal AppToRemove As String, ByVal version_ As String, ByVal _Impersonate As Boolean, ByVal _username As String, ByVal _password As String)

        Try
            ' ConnOptions is assigned here rather than declared locally, so it holds the options
            ' from the most recent call. The scope below takes them when it is constructed.
            ConnOptions = New ConnectionOptions
            With ConnOptions

                ' With _Impersonate False the connection uses the supplied account. With True,
                ' Username and Password stay unset and the call runs as the current caller at
                ' Impersonate level. WMI refuses explicit credentials on a connection to the local
                ' machine, so the impersonation branch is the one that works locally.
                If _Impersonate = False Then
                    .Username = _username
                    .Password = _password
                Else
                    .Impersonation = ImpersonationLevel.Impersonate

                End If

            End With

            ' Turns on the caller's Windows privileges for the method calls made over this
            ' connection.
            ConnOptions.EnablePrivileges = True

            Dim scope As New ManagementScope("\\" & computername & "\root\cimv2", ConnOptions)
            Try
                ' A failed connection returns only the exception text, without the computer name
                ' that the later handlers append, so callers can receive two message shapes.
                scope.Connect()
            Catch ex As ManagementException
                Return ex.Message
            End Try

            ' All three Win32_Product keys must match the installed product exactly, or the object
            ' is not found. Example:
            ' Win32_Product.IdentifyingNumber='{GUID}',Name='App',Version='1.0'. The name's
            ' backslashes and quotes are escaped with a backslash, as in Name='Bob\'s App'.
            Dim pathString As String = String.Format("Win32_Product.IdentifyingNumber='{0}',Name='{1}',Version='{2}'", removestring, AppToRemove.Replace("\", "\\").Replace("'", "\'"), version_)
            Dim path As New ManagementPath(pathString)

            ' The object is bound lazily and not fetched until InvokeMethod runs. A key triple
            ' that matches no installed product therefore fails at the InvokeMethod call as a
            ' ManagementException, which the outer handler catches.
            Dim mgmtObj As New ManagementObject(scope, path, Nothing)
            Dim methodResult As UInt32 = 0


            ' Uninstall takes no input parameters. Its return value is the Windows Installer exit
            ' code, and it is implicitly converted to UInt32 here.
            methodResult = mgmtObj.InvokeMethod("Uninstall", Nothing)
            Dim errormessage As String = Nothing
            ' The cases are string literals compared against the numeric code through implicit
            ' conversion. Each branch builds the code, a space and a text: 1605 becomes "1605 This
            ' action is only valid for products that are currently installed." Codes 0, 1641 and
            ' 3010 all describe success, as their texts say.
            Select Case methodResult
                Case "0"
                    errormessage = methodResult & " " & "The Uninstallation completed successfully."

                Case "2"
                    errormessage = methodResult & " " & "The system cannot find the specified file. "
                Case "3"
                    errormessage = methodResult & " " & "The system cannot find the path specified. "
                Case "13"
                    errormessage = methodResult & " " & "The data is invalid."

                Case "87"
                    errormessage = methodResult & " " & "One of the parameters was invalid."
                Case "120"
                    errormessage = methodResult & " " & "This value is returned when a custom action attempts to call a function that cannot be called from custom actions. The function returns the value ERROR_CALL_NOT_IMPLEMENTED. Available beginning with Windows Installer version 3.0"
                Case "1259"
                    errormessage = methodResult & " " & "If Windows Installer determines a product may be incompatible with the current operating system, it displays a dialog box informing the user and asking whether to try to install anyway. This error code is returned if the user chooses not to try the installation."
                Case "1601"
                    errormessage = methodResult & " " & "The Windows Installer service could not be accessed. Contact your support personnel to verify that the Windows Installer service is properly registered."
                Case "1602"
                    errormessage = methodResult & " " & "The user cancels installation."

                Case "1603"
                    errormessage = methodResult & " " & "A fatal error occurred during installation"

                Case "1604"
                    errormessage = methodResult & " " & "Installation suspended, incomplete."

                Case "1605"
                    errormessage = methodResult & " " & "This action is only valid for products that are currently installed."

                Case "1606"
                    errormessage = methodResult & " " & "The feature identifier is not registered."

                Case "1607"
                    errormessage = methodResult & " " & "The component identifier is not registered."

                Case "1608"
                    errormessage = methodResult & " " & "This is an unknown property."

                Case "1609"
                    errormessage = methodResult & " " & "The handle is in an invalid state."

                Case "1610"
                    errormessage = methodResult & " " & "The configuration data for this product is corrupt. Contact your support personnel."

                Case "1611"
                    errormessage = methodResult & " " & "The component qualifier not present."

                Case "1612"
                    errormessage = methodResult & " " & "The installation source for this product is not available. Verify that the source exists and that you can access it."

                Case "1613"
                    errormessage = methodResult & " " & "This installation package cannot be installed by the Windows Installer service. You must install a Windows service pack that contains a newer version of the Windows Installer service."

                Case "1614"
                    errormessage = methodResult & " " & "The product is uninstalled."

                Case "1615"
                    errormessage = methodResult & " " & "The SQL query syntax is invalid or unsupported."

                Case "1616"
                    errormessage = methodResult & " " & "The record field does not exist."

                Case "1618"
                    errormessage = methodResult & " " & "Another installation is already in progress. Complete that installation before proceeding with this install."

                Case "1619"
                    errormessage = methodResult & " " & "This installation package could not be opened. Verify that the package exists and is accessible, or contact the application vendor to verify that this is a valid Windows Installer package."

                Case "1620"
                    errormessage = methodResult & " " & "This installation package could not be opened. Contact the application vendor to verify that this is a valid Windows Installer package."

                Case "1621"
                    errormessage = methodResult & " " & "There was an error starting the Windows Installer service user interface. Contact your support personnel."

                Case "1622"
                    errormessage = methodResult & " " & "There was an error opening installation log file. Verify that the specified log file location exists and is writable."

                Case "1623"
                    errormessage = methodResult & " " & "This language of this installation package is not supported by your system."

                Case "1624"
                    errormessage = methodResult & " " & "There was an error applying transforms. Verify that the specified transform paths are valid."

                Case "1625"
                    errormessage = methodResult & " " & "This installation is forbidden by system policy. Contact your system administrator."

                Case "1626"
                    errormessage = methodResult & " " & "The function could not be executed."

                Case "1627"
                    errormessage = methodResult & " " & "The function failed during execution."

                Case "1628"
                    errormessage = methodResult & " " & "An invalid or unknown table was specified."

                Case "1629"
                    errormessage = methodResult & " " & "The data supplied is the wrong type."

                Case "1630"
                    errormessage = methodResult & " " & "Data of this type is not supported."

                Case "1631"
                    errormessage = methodResult & " " & "The Windows Installer service failed to start. Contact your support personnel."

                Case "1632"
                    errormessage = methodResult & " " & "The Temp folder is either full or inaccessible. Verify that the Temp folder exists and that you can write to it."

                Case "1633"
                    errormessage = methodResult & " " & "This installation package is not supported on this platform. Contact your application vendor."

                Case "1634"
                    errormessage = methodResult & " " & "Component is not used on this machine."

                Case "1635"
                    errormessage = methodResult & " " & "This patch package could not be opened. Verify that the patch package exists and is accessible, or contact the application vendor to verify that this is a valid Windows Installer patch package."

                Case "1636"
                    errormessage = methodResult & " " & "This patch package could not be opened. Contact the application vendor to verify that this is a valid Windows Installer patch package."

                Case "1637"
                    errormessage = methodResult & " " & "This patch package cannot be processed by the Windows Installer service. You must install a Windows service pack that contains a newer version of the Windows Installer service."

                Case "1638"
                    errormessage = methodResult & " " & "Another version of this product is already installed. Installation of this version cannot continue. To configure or remove the existing version of this product, use Add/Remove Programs in Control Panel."

                Case "1639"
                    errormessage = methodResult & " " & "Invalid command line argument. Consult the Windows Installer SDK for detailed command-line help."

                Case "1640"
                    errormessage = methodResult & " " & "The current user is not permitted to perform installations from a client session of a server running the Terminal Server role service."

                Case "1641"
                    errormessage = methodResult & " " & "The installer has initiated a restart. This message is indicative of a success. "

                Case "1642"
                    errormessage = methodResult & " " & "The installer cannot install the upgrade patch because the program being upgraded may be missing or the upgrade patch updates a different version of the program. Verify that the program to be upgraded exists on your computer and that you have the correct upgrade patch. "

                Case "1643"
                    errormessage = methodResult & " " & "The patch package is not permitted by system policy."

                Case "1644"
                    errormessage = methodResult & " " & "One or more customizations are not permitted by system policy."

                Case "1645"
                    errormessage = methodResult & " " & "Windows Installer does not permit installation from a Remote Desktop Connection."

                Case "1646"
                    errormessage = methodResult & " " & "The patch package is not a removable patch package. Available beginning with Windows Installer version 3.0."

                Case "1647"
                    errormessage = methodResult & " " & "The patch is not applied to this product. Available beginning with Windows Installer version 3.0."

                Case "1648"
                    errormessage = methodResult & " " & "No valid sequence could be found for the set of patches. Available beginning with Windows Installer version 3.0."

                Case "1649"
                    errormessage = methodResult & " " & "Patch removal was disallowed by policy. Available beginning with Windows Installer version 3.0."

                Case "1650"
                    errormessage = methodResult & " " & "The XML patch data is invalid. Available beginning with Windows Installer version 3.0."

                Case "1651"
                    errormessage = methodResult & " " & "Administrative user failed to apply patch for a per-user managed or a per-machine application that is in advertise state. Available beginning with Windows Installer version 3.0."

                Case "1652"
                    errormessage = methodResult & " " & "Windows Installer is not accessible when the computer is in Safe Mode. Exit Safe Mode and try again or try using System Restore to return your computer to a previous state. Available beginning with Windows Installer version 4.0."

                Case "1653"
                    errormessage = methodResult & " " & "Could not perform a multiple-package transaction because rollback has been disabled. Multiple-Package Installations cannot run if rollback is disabled. Available beginning with Windows Installer version 4.5."

                Case "3010"
                    errormessage = methodResult & " " & "A restart is required to complete the install. This message is indicative of a success. This does not include installs where the ForceReboot action is run."

                ' Unlisted codes still start with the number and repeat it after "Error code:", so
                ' every branch begins with the numeric code.
                Case Else
                    errormessage = methodResult & " " & "Please see...  http://msdn.microsoft.com/library/default.asp?url=/library/en-us/msi/setup/error_codes.asp " & "Error code: " & methodResult


            End Select

            ' The computer name is appended last. For example, code 0 on PC01 gives "0 The
            ' Uninstallation completed successfully. PC01". Exceptions other than
            ' ManagementException and COMException are not caught here and reach the caller.
            Return errormessage & " " & computername

        Catch m_e As ManagementException

            ' WMI errors raised after the connection succeeds end here with the computer name
            ' appended, including a key triple that matches no installed product.
            Return m_e.Message & " Management Exception on " & computername

        Catch COM_e As Runtime.InteropServices.COMException

            ' Errors raised by the COM layer beneath WMI are reported in the same form, with their
            ' own suffix so the two can be told apart.
            Return COM_e.Message & " COM Exception on " & computername

        End Try
    End Function

End Class
Public Class UserListClass2
    ''' <summary>
    ''' Terminates each process on computername whose ProcessID equals procIDORGProperty. Returns
    ''' True if the query and every Terminate call ran without an exception, and False otherwise.
    ''' Terminate's own return code is not checked, and a query with no matches still yields True.
    ''' The connection options here are local, unlike the shared ConnOptions used by the other two
    ''' functions.
    ''' </summary>
    Shared Function deleteprocess(ByVal computername As String, ByVal _Impersonate As Boolean, ByVal _username As String, ByVal _password As String)

        Dim cnct_options As New ConnectionOptions
        With cnct_options

            If _Impersonate = False Then
                .Username = _username
                .Password = _password
            Else
                .Impersonation = ImpersonationLevel.Impersonate

            End If
        End With

        cnct_options.EnablePrivileges = True
        Dim Scope As New ManagementScope("\\" & computername & "\root\CIMV2", cnct_options)
        Try

            ' Connect sits inside the Try, so an unreachable host or rejected credentials return
            ' False rather than throwing.
            Scope.Connect()

            ' These are declared As Object, so the calls below are late-bound and need Option
            ' Strict Off. The query runs on the connected Scope, with its user name and password,
            ' and finds the process named by procIDORGProperty.
            Dim process1 As Object
            Dim processList As Object, process2 As Object
            ' procIDORGProperty is concatenated into the WQL text as is, so it must render as a
            ' bare number. Any other text makes the query fail, and that failure ends in a catch
            ' that returns False.
            process1 = New ManagementObjectSearcher(Scope, New ObjectQuery("Select * from Win32_Process Where ProcessID = " & procIDORGProperty))
            processList = process1.Get()

            ' ProcessID is unique among running processes, so this loop runs at most once, and an
            ' empty result skips it.
            For Each process2 In processList
                process2.InvokeMethod("Terminate", Nothing)
            Next


            Return True
        Catch m_e As ManagementException

            ' Both handlers collapse the error into False, so the caller cannot tell a failed
            ' connection from a failed query or termination.
            Return False
        Catch ex As Exception

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the UserName that Win32_ComputerSystem reports for computername. When that is null,
    ''' it returns "No one is logged in", or, if rebootcheck is True, it invokes Win32Shutdown and
    ''' reports the result. WMI and COM failures come back as strings in the same shapes as
    ''' vilkenpcUninstall.
    ''' </summary>
    Shared Function vilkenpcLoggedOnUser(ByVal computername As String, ByVal filename As String, ByVal parameters As String, ByVal _Impersonate As Boolean, ByVal _username As String, ByVal _password As String)
        Try
            Dim q As New ObjectQuery
            ' Overwrites the same ConnOptions that vilkenpcUninstall assigns. The scope below
            ' captures the value at construction.
            ConnOptions = New ConnectionOptions
            With ConnOptions

                If _Impersonate = False Then
                    .Username = _username
                    .Password = _password
                Else
                    .Impersonation = ImpersonationLevel.Impersonate

                End If

            End With

            ConnOptions.EnablePrivileges = True
            Dim scope As New ManagementScope("\\" & computername & "\root\CIMV2", ConnOptions)
            Try
                ' As in the uninstall path, a failed connection returns the bare exception message
                ' without the computer name.
                scope.Connect()
            Catch ex As ManagementException
                Return ex.Message
            End Try
            ' Only UserName is selected. It is null when nobody is interactively logged on, and
            ' that null drives the branch below.
            q = New ObjectQuery("SELECT username from Win32_ComputerSystem")

            Dim search As New ManagementObjectSearcher(scope, q)

            Dim queryCollection As ManagementObjectCollection = search.Get()
            Dim strUser As String = Nothing
            ' Win32_ComputerSystem normally has one instance; if there are more, the text from the
            ' last one wins. If the collection is empty, strUser stays Nothing and Nothing is
            ' returned.
            For Each m As ManagementObject In queryCollection
                If m("UserName") IsNot Nothing Then
                    strUser = m("UserName").ToString()
                ElseIf rebootcheck = True Then

                    ' Win32Shutdown is an instance method of Win32_OperatingSystem. Its parameter
                    ' object is therefore taken from the class definition, and the call is then
                    ' made on each instance.
                    Dim win32Shutdown As ManagementClass = New ManagementClass(scope, New ManagementPath("Win32_OperatingSystem"), Nothing)

                    Dim win32ShutdownParams As ManagementBaseObject = win32Shutdown.Methods.Item("Win32Shutdown").InParameters
                    ' Flags selects the shutdown action, and the success text below reports the
                    ' outcome as a reboot.
                    win32ShutdownParams.Item("Flags") = 6

                    Dim result As ManagementBaseObject = Nothing
                    Dim returnValue As Integer
                    Try
                        For Each objWin32_OperatingSystem As ManagementObject In win32Shutdown.GetInstances()
                            result = objWin32_OperatingSystem.InvokeMethod("win32shutdown", win32ShutdownParams, Nothing)
                            ' A ReturnValue of 0 takes the success text, and any other value is
                            ' appended to the error text. For example, 5 gives "Error occurred
                            ' while trying to reboot! 5".
                            returnValue = Convert.ToInt32(result.Properties.Item("ReturnValue").Value)

                            If Not returnValue = 0 Then
                                strUser = "Error occurred while trying to reboot! " & returnValue
                            Else
                                strUser = "No one is logged in so computer was rebooted. " & returnValue
                            End If
                        Next

                    Catch excep As Exception
                        ' returnValue is 0 if the exception came before any ReturnValue was read,
                        ' and otherwise holds the last value read.
                        strUser = "Error occurred while trying to reboot! " & returnValue
                    End Try
                Else
                    strUser = "No one is logged in"
                End If


            Next
            ' Disposal happens only on this path. When an exception is caught below, search and
            ' queryCollection are not disposed here.
            search.Dispose()
            queryCollection.Dispose()
            Return strUser
        Catch m_e As ManagementException

            ' WMI errors raised after connecting, such as a failed query, get the computer name
            ' appended, matching the uninstall function's format.
            Return m_e.Message & " Management Exception on " & computername

        Catch COM_e As Runtime.InteropServices.COMException

            Return COM_e.Message & " COM Exception on " & computername

        End Try
    End Function
End Class
