' Lists the Windows Installer products on a named computer by querying the WMI Win32_Product class
' in its root\CIMV2 namespace. It adds one row per product to the installed-apps list view on the
' MsiNetworkInstaller form. The function has no declared return type, so it returns True when the
' loop finishes and the exception message string otherwise.
Imports System.Management

Public Class GetInstalledApps

    Public Shared Function vilkenpcInstalledSoftware(ByVal computername As String)
        Try
            Dim scope As ManagementScope
            Dim connection As ConnectionOptions = New ConnectionOptions

            connection.Authentication = AuthenticationLevel.Call

            scope = New ManagementScope("\\" & computername & "\root\CIMV2", connection)

            Dim searcher As ManagementObjectSearcher = New ManagementObjectSearcher(scope.Path.ToString(), "Select * From Win32_Product")

            Dim queryCollection As ManagementObjectCollection = searcher.Get()

            Dim m As ManagementObject
            For Each m In queryCollection

                ' Name becomes the item text, and the four subitems follow in this fixed order.
                Dim row As ListViewItem = MsiNetworkInstaller.InstalledAppsListView1.Items.Add(m.GetPropertyValue("Name"))
                row.SubItems.Add(m.GetPropertyValue("Version"))
                row.SubItems.Add(m.GetPropertyValue("IdentifyingNumber"))
                row.SubItems.Add(m.GetPropertyValue("InstallSource"))
                row.SubItems.Add(m.GetPropertyValue("LocalPackage"))

            Next

            Return True

        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

End Class
