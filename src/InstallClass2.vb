' Runs remote administration on a named computer through the WMI root\CIMV2 namespace, connecting
' either with a given user name and password or by impersonating the caller. One function looks up
' Win32_Process instances whose ProcessID matches procIDORGProperty and calls Terminate on each,
' reporting True or False. The other calls the Install method of the Win32_Product class with a
' package path and an option string, then turns the numeric ReturnValue into a text report that
' names the computer. Each function builds its own connection options and scope per call, and
' neither depends on the other.
Imports System.Management
Imports System.IO
Imports System.Runtime.InteropServices
Public Class InstallClass2

    ''' <summary>
    ''' Neither function has an As clause, so this one returns Object, and True or False arrive
    ''' boxed. It returns True when the connect, the query and every Terminate call finish without
    ''' throwing. That includes the case where no process matches and the loop runs zero times. Any
    ''' exception gives False, so the caller cannot tell which step failed.
    ''' </summary>
    Public Shared Function deleteprocess(ByVal computername As String, ByVal _Impersonate As Boolean, ByVal _username As String, ByVal _password As String)
        Dim cnct_options As New ConnectionOptions
        With cnct_options
            ' When _Impersonate is False, the given credentials are sent. Otherwise no credentials
            ' are set and the caller's own Windows identity is impersonated on the target.
            If (_Impersonate = False) Then
                .Username = _username
                .Password = _password
            Else
                .Impersonation = ImpersonationLevel.Impersonate
            End If
        End With
        ' EnablePrivileges lets the connection use privileges that the token holds but has
        ' disabled, which some WMI methods need.
        cnct_options.EnablePrivileges = True
        ' For computername "PC01" the scope path becomes \\PC01\root\CIMV2.
        Dim scope1 As New ManagementScope("\\" + computername + "\root\CIMV2", cnct_options)
        Try
            scope1.Connect()
            ' The query and the terminate run on scope1, so they use its user name and password.
            Dim objWMIService As Object = New ManagementObjectSearcher(scope1, New ObjectQuery("Select * from Win32_Process Where ProcessID = " + procIDORGProperty))
            ' Both variables are typed Object, so Get and InvokeMethod are resolved by late
            ' binding at run time.
            Dim objGroups As Object = objWMIService.Get()

            For Each objGroup In objGroups
                ' The value returned by InvokeMethod is not examined, so only an exception can
                ' turn the overall result to False.
                objGroup.InvokeMethod("Terminate", Nothing)
            Next
            Return True
        Catch e As ManagementException
            Return False
        Catch e As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Every handled path returns a String, boxed as Object. It is the bare WMI message if the
    ''' connect fails, a code-plus-text report after Install, or an exception message followed by
    ''' the computer name.
    ''' </summary>
    Public Shared Function vilkenpcInstall(ByVal computername As String, ByVal filename As String, ByVal parameters As String, ByVal _Impersonate As Boolean, ByVal _username As String, ByVal _password As String)

        Dim m As ManagementClass
        Dim Op As String
        Try

            ' A new ConnectionOptions is created on every call, so a user name or password from an
            ' earlier call does not carry over into this connection.
            ConnOptions = New System.Management.ConnectionOptions()
            With ConnOptions
                If (_Impersonate = False) Then
                    .Username = _username
                    .Password = _password
                Else
                    .Impersonation = ImpersonationLevel.Impersonate
                End If
            End With
            ConnOptions.EnablePrivileges = True

            Dim scope As New ManagementScope("\\" + computername + "\root\CIMV2", ConnOptions)
            ' A failed Connect returns the exception text alone, without the computer name that
            ' the outer catches append.
            Try
                scope.Connect()
            Catch ex As Management.ManagementException
                scope = Nothing
                Return ex.Message
            End Try

            ' Win32_Product is opened as a class, not as an instance, because Install is invoked
            ' on the class itself.
            Dim p As New ManagementPath("Win32_Product")
            m = New ManagementClass(scope, p, Nothing)

            Dim inParams As ManagementBaseObject = m.GetMethodParameters("Install")
            ' AllUsers set to True asks for a per-machine install rather than a per-user one.
            inParams("AllUsers") = True
            ' A space is put before the caller's option string. For parameters "INSTALLDIR=C:\App"
            ' Options becomes " INSTALLDIR=C:\App", and an empty parameters string gives a single
            ' space.
            inParams("Options") = " " & parameters
            ' The remote machine reads PackageLocation itself, so filename must be a path that the
            ' target computer can reach.
            inParams("PackageLocation") = filename

            ' Invoke the method on the ManagementClass object
            Dim outParams As ManagementBaseObject = m.InvokeMethod("Install", inParams, Nothing)
            ' ReturnValue is converted to a string so it can be compared against the string cases
            ' below. For a return of 1603, Error_Ret is "1603" and the report begins "1603 A fatal
            ' error occurred during installation".
            Dim Error_Ret As String = outParams("ReturnValue").ToString

            Op = Nothing
            ' Each case puts the numeric code first and then a fixed explanation. Codes 0, 1641
            ' and 3010 are the success results, and the last two mean a restart is involved.
            Select Case Error_Ret
                Case "0"
                    Op = Error_Ret & "  The installation completed successfully."
                Case "2"
                    ' For codes 2 and 3 the package path is appended, so the caller can see which
                    ' file or path the target could not find.
                    Op = Error_Ret & " The system cannot find the specified file. " & filename
                Case "3"
                    Op = Error_Ret & " The system cannot find the path specified. " & filename
                Case "13"
                    Op = Error_Ret & " The data is invalid."
                Case "87"
                    Op = Error_Ret & " One of the parameters was invalid."
                Case "120"
                    Op = Error_Ret & " This value is returned when a custom action attempts to call a function that cannot be called from custom actions. The function returns the value ERROR_CALL_NOT_IMPLEMENTED. Available beginning with Windows Installer version 3.0"
                Case "1259"
                    Op = Error_Ret & " If Windows Installer determines a product may be incompatible with the current operating system, it displays a dialog box informing the user and asking whether to try to install anyway. This error code is returned if the user chooses not to try the installation."
                Case "1601"
                    Op = Error_Ret & " The Windows Installer service could not be accessed. Contact your support personnel to verify that the Windows Installer service is properly registered."
                Case "1602"
                    Op = Error_Ret & " The user cancels installation."
                Case "1603"
                    Op = Error_Ret & " A fatal error occurred during installation"
                Case "1604"
                    Op = Error_Ret & " Installation suspended, incomplete."
                Case "1605"
                    Op = Error_Ret & " This action is only valid for products that are currently installed."
                Case "1606"
                    Op = Error_Ret & " The feature identifier is not registered."
                Case "1607"
                    Op = Error_Ret & " The component identifier is not registered."
                Case "1608"
                    Op = Error_Ret & " This is an unknown property."
                Case "1609"
                    Op = Error_Ret & " The handle is in an invalid state."
                Case "1610"
                    Op = Error_Ret & " The configuration data for this product is corrupt. Contact your support personnel."
                Case "1611"
                    Op = Error_Ret & " The component qualifier not present."
                Case "1612"
                    Op = Error_Ret & " The installation source for this product is not available. Verify that the source exists and that you can access it."
                Case "1613"
                    Op = Error_Ret & " This installation package cannot be installed by the Windows Installer service. You must install a Windows service pack that contains a newer version of the Windows Installer service."
                Case "1614"
                    Op = Error_Ret & " The product is uninstalled."
                Case "1615"
                    Op = Error_Ret & " The SQL query syntax is invalid or unsupported."
                Case "1616"
                    Op = Error_Ret & " The record field does not exist."
                Case "1618"
                    Op = Error_Ret & " Another installation is already in progress. Complete that installation before proceeding with this install."
                Case "1619"
                    Op = Error_Ret & " This installation package could not be opened. Verify that the package exists and is accessible, or contact the application vendor to verify that this is a valid Windows Installer package."
                Case "1620"
                    Op = Error_Ret & " This installation package could not be opened. Contact the application vendor to verify that this is a valid Windows Installer package."
                Case "1621"
                    Op = Error_Ret & " There was an error starting the Windows Installer service user interface. Contact your support personnel."
                Case "1622"
                    Op = Error_Ret & " There was an error opening installation log file. Verify that the specified log file location exists and is writable."
                Case "1623"
                    Op = Error_Ret & " This language of this installation package is not supported by your system."
                Case "1624"
                    Op = Error_Ret & " There was an error applying transforms. Verify that the specified transform paths are valid."
                Case "1625"
                    Op = Error_Ret & " This installation is forbidden by system policy. Contact your system administrator."
                Case "1626"
                    Op = Error_Ret & " The function could not be executed."
                Case "1627"
                    Op = Error_Ret & " The function failed during execution."
                Case "1628"
                    Op = Error_Ret & " An invalid or unknown table was specified."
                Case "1629"
                    Op = Error_Ret & " The data supplied is the wrong type."
                Case "1630"
                    Op = Error_Ret & " Data of this type is not supported."
                Case "1631"
                    Op = Error_Ret & " The Windows Installer service failed to start. Contact your support personnel."
                Case "1632"
                    Op = Error_Ret & " The Temp folder is either full or inaccessible. Verify that the Temp folder exists and that you can write to it."
                Case "1633"
                    Op = Error_Ret & " This installation package is not supported on this platform. Contact your application vendor."
                Case "1634"
                    Op = Error_Ret & " Component is not used on this machine."
                Case "1635"
                    Op = Error_Ret & " This patch package could not be opened. Verify that the patch package exists and is accessible, or contact the application vendor to verify that this is a valid Windows Installer patch package."
                Case "1636"
                    Op = Error_Ret & " This patch package could not be opened. Contact the application vendor to verify that this is a valid Windows Installer patch package."
                Case "1637"
                    Op = Error_Ret & " This patch package cannot be processed by the Windows Installer service. You must install a Windows service pack that contains a newer version of the Windows Installer service."
                Case "1638"
                    Op = Error_Ret & " Another version of this product is already installed. Installation of this version cannot continue. To configure or remove the existing version of this product, use Add/Remove Programs in Control Panel."
                Case "1639"
                    Op = Error_Ret & " Invalid command line argument. Consult the Windows Installer SDK for detailed command-line help."
                Case "1640"
                    Op = Error_Ret & " The current user is not permitted to perform installations from a client session of a server running the Terminal Server role service."
                Case "1641"
                    Op = Error_Ret & " The installer has initiated a restart. This message is indicative of a success. "
                Case "1642"
                    Op = Error_Ret & " The installer cannot install the upgrade patch because the program being upgraded may be missing or the upgrade patch updates a different version of the program. Verify that the program to be upgraded exists on your computer and that you have the correct upgrade patch. "
                Case "1643"
                    Op = Error_Ret & " The patch package is not permitted by system policy."
                Case "1644"
                    Op = Error_Ret & " One or more customizations are not permitted by system policy."
                Case "1645"
                    Op = Error_Ret & " Windows Installer does not permit installation from a Remote Desktop Connection."
                Case "1646"
                    Op = Error_Ret & " The patch package is not a removable patch package. Available beginning with Windows Installer version 3.0."
                Case "1647"
                    Op = Error_Ret & " The patch is not applied to this product. Available beginning with Windows Installer version 3.0."
                Case "1648"
                    Op = Error_Ret & " No valid sequence could be found for the set of patches. Available beginning with Windows Installer version 3.0."
                Case "1649"
                    Op = Error_Ret & " Patch removal was disallowed by policy. Available beginning with Windows Installer version 3.0."
                Case "1650"
                    Op = Error_Ret & " The XML patch data is invalid. Available beginning with Windows Installer version 3.0."
                Case "1651"
                    Op = Error_Ret & " Administrative user failed to apply patch for a per-user managed or a per-machine application that is in advertise state. Available beginning with Windows Installer version 3.0."
                Case "1652"
                    Op = Error_Ret & " Windows Installer is not accessible when the computer is in Safe Mode. Exit Safe Mode and try again or try using System Restore to return your computer to a previous state. Available beginning with Windows Installer version 4.0."
                Case "1653"
                    Op = Error_Ret & " Could not perform a multiple-package transaction because rollback has been disabled. Multiple-Package Installations cannot run if rollback is disabled. Available beginning with Windows Installer version 4.5."
                Case "3010"
                    Op = Error_Ret & " A restart is required to complete the install. This message is indicative of a success. This does not include installs where the ForceReboot action is run."
                ' A code not listed above still yields text that holds the numeric value, so the
                ' caller always sees the raw code.
                Case Else
                    Op = Error_Ret & " Please see...  http://msdn.microsoft.com/library/default.asp?url=/library/en-us/msi/setup/error_codes.asp Error code: " & Error_Ret
            End Select
            ' With computername "PC01" and code 0, the result is "0  The installation completed
            ' successfully. Installation report on PC01".
            Return Op & " Installation report on " & computername
        Catch ex As ManagementException
            Return ex.Message & " Management Exception on " & computername
        Catch ex As COMException
            Return ex.Message & " COM Exception on " & computername
        End Try
    End Function
End Class
