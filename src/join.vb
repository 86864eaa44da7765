' Joins a remote machine to a domain through WMI, restarts it on success, and returns a text
' report instead of throwing. join_local_domain connects with the given credentials at packet
' privacy and calls JoinDomainOrWorkgroup on that machine's Win32_ComputerSystem instance with the
' domain account. It then maps the numeric result to a message. Only a result of "0" leads to the
' restart through Win32_OperatingSystem on the same scope. Management and COM exceptions raised
' outside the inner blocks become messages that name the computer.
Imports System
Imports System.Management

Public Class join
    ''' <summary>
    ''' No return type is declared, so the function returns Object, but every path returns a String.
    ''' </summary>
    Public Shared Function join_local_domain(ByVal computername As String, ByVal domain As String, ByVal domainuser As String, ByVal domainuserpassword As String, ByVal _username As String, ByVal _password As String)

        Try
            Dim connectionOptions_ = New ConnectionOptions()
            connectionOptions_.Username = _username
            connectionOptions_.Password = _password
            connectionOptions_.Authentication = AuthenticationLevel.PacketPrivacy

            Dim managementScope_ = New ManagementScope("\\" + computername + "\root\CIMV2", connectionOptions_)
            ' The instance key uses the same computername string that builds the scope path.
            Dim managementObject = New ManagementObject(managementScope_, New ManagementPath("Win32_ComputerSystem.Name='" & computername & "'"), Nothing)
            Dim returnValue As String = Nothing
            Dim result As String = Nothing


            ' precise control over domain operation
            '   FJoinOptions = 3, JoinDomain | AcctCreate
            Try
                ' Any exception while fetching parameters or invoking the method returns early
                ' from this block, so the code below runs only after the call has completed.
                Dim inParams = managementObject.GetMethodParameters("JoinDomainOrWorkgroup")

                inParams("FJoinOptions") = 3
                inParams("Name") = domain
                inParams("Password") = domainuserpassword
                inParams("UserName") = domainuser
                Dim outParams = managementObject.InvokeMethod("JoinDomainOrWorkgroup", inParams, Nothing)
                ' The result is converted to text so that Select Case compares strings; a returned
                ' 1326, for example, becomes "1326" and matches that case.
                returnValue = CStr(outParams("ReturnValue"))
            Catch aex As Exception


                ' This compares the exact message text, so any other wording falls to Case Else
                ' and the raw message is returned.
                Select Case aex.Message
                    Case "Value does not fall within the expected range."
                        Return "  Are you having 'Use logged on user' in Connection options tab? You must enter username & password."
                    Case Else
                        Return aex.Message
                End Select


            End Try


            Select Case returnValue
                Case "0"
                    ' Privileges are enabled on the same connection after the join and before the
                    ' restart query runs.
                    managementScope_.Options.EnablePrivileges = True
                    Try
                        Dim os As ObjectQuery = New ObjectQuery("SELECT * FROM Win32_OperatingSystem")
                        Dim objOS As ManagementObjectSearcher = New ManagementObjectSearcher(managementScope_, os)
                        Dim osCollection As ManagementObjectCollection = objOS.Get()
                        For Each obj As ManagementObject In osCollection
                            ' Args(1) gives two elements, indices 0 and 1, which are passed to
                            ' Win32Shutdown in that order.
                            Dim Args(1) As String
                            Args(0) = "6"
                            Args(1) = "0"
                            obj.InvokeMethod("Win32Shutdown", Args)
                            Console.WriteLine(obj.ToString())
                        Next

                        ' This is set only after the loop ends; if a restart call throws, the
                        ' catch replaces it, and the report is still returned.
                        result = returnValue & "  Success joining computer to the domain. Restarted"
                    Catch exx As Exception
                        result = exx.Message & " Some problem when trying to reboot."
                    End Try


                Case "2"
                    result = returnValue & " The system cannot find the specified file. "
                Case "3"
                    result = returnValue & " The system cannot find the path specified. "
                Case "5"
                    result = returnValue & " Access is denied. "
                Case "13"
                    result = returnValue & " The data is invalid."
                Case "87"
                    result = returnValue & " One of the parameters was invalid."
                Case "110"
                    result = returnValue & " The system cannot open the specified object."
                Case "120"
                    result = returnValue & " This value is returned when a custom action attempts to call a function that cannot be called from custom actions. The function returns the value ERROR_CALL_NOT_IMPLEMENTED. Available beginning with Windows Installer version 3.0"
                Case "1259"
                    result = returnValue & " If Windows Installer determines a product may be incompatible with the current operating system, it displays a dialog box informing the user and asking whether to try to install anyway. This error code is returned if the user chooses not to try the installation."
                Case "1323"
                    result = returnValue & " Unable to update the password."
                Case "1326"
                    result = returnValue & " Logon failure: unknown username or bad password."
                Case "1355"
                    result = returnValue & " The specified domain either does not exist or could not be contacted."
                Case "2224"
                    result = returnValue & " The account already exists."
                Case "2691"
                    result = returnValue & " The machine is already joined to the domain."
                Case "2692"
                    result = returnValue & " The machine is not currently joined to a domain."
                Case "8557"
                    result = returnValue & " The Windows Installer service could not be accessed. Contact your support personnel to verify that the Windows Installer service is properly registered."
            End Select
            ' A return value with no case leaves result as Nothing, which concatenates as empty
            ' text. A return of "1" for PC1, for example, gives " Joining report on PC1".
            Return result & " Joining report on " & computername


        Catch aex As System.Management.ManagementException
            ' Exceptions of other types are not caught here and reach the caller.
            Return aex.Message & " Management Exception on " & computername
        Catch aex As System.Runtime.InteropServices.COMException
            Return aex.Message & " COM Exception on " & computername
        End Try

    End Function

End Class
