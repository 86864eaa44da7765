' Reads the user name signed in on a remote machine by querying WMI's Win32_ComputerSystem class
' in its root\cimv2 namespace, then prints one line per result to the console. Any exception,
' including one caused by a missing argument, is caught and its full text is printed.
Imports System.Management
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System
Imports System.Threading.Thread
Imports System.Security.Cryptography
Module Module1
    Private objManagementClass As Management.ManagementClass
    Private objManagementScope As Management.ManagementScope
    Private objManagementBaseObject As Management.ManagementBaseObject
    Public Strcomputer As String = ""
    Sub Main()

        Dim Options As New ConnectionOptions
        Dim query As New ObjectQuery

        Try
            Dim ComputerName As String
            ' With no command-line argument this indexing throws, and the catch below prints that
            ' exception.
            ComputerName = My.Application.CommandLineArgs(0)

            With Options
                .Impersonation = ImpersonationLevel.Impersonate
                .Authentication = AuthenticationLevel.Packet
            End With
            Dim scope As New ManagementScope("\\" & ComputerName & "\root\cimv2", Options)
            query = New ObjectQuery("SELECT UserName from Win32_ComputerSystem")
            Dim searcher As New ManagementObjectSearcher(scope, query)
            Dim results As ManagementObjectCollection = searcher.Get

            For Each result As ManagementObject In results
                ' A null UserName value is reported as "Not logged in" rather than printed.
                If Not result("UserName") Is Nothing Then
                    Console.WriteLine(result("UserName").ToString)
                Else
                    Console.WriteLine("Not logged in")
                End If
            Next

        Catch aex As Exception
            Console.WriteLine(aex.ToString)

        End Try

    End Sub

End Module
