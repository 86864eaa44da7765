' Stand-in for the WMI service of the remote computers (RemoteComputer.vb): the classes and
' methods the program uses, computed from the computers' files and the calls' input.
Imports System.Text.RegularExpressions

Friend Module Host

    ''' <summary>The objects a WQL query such as "SELECT UserName FROM Win32_ComputerSystem" finds.</summary>
    Public Function Query(ByVal scope As ManagementScope, ByVal wql As String) As ManagementObjectCollection
        ' Only the class name after FROM is used: the select list and any WHERE clause are
        ' ignored, so every instance of the class comes back, unlike WMI, which filters by the
        ' WHERE clause.
        Return Instances(scope, Regex.Match(If(wql, ""), "\bfrom\s+(\w+)", RegexOptions.IgnoreCase).Groups(1).Value)
    End Function

    Public Function Instances(ByVal scope As ManagementScope, ByVal className As String) As ManagementObjectCollection
        Dim computer As RemoteComputer = scope.Computer()
        Dim found As New List(Of ManagementObject)
        Select Case className.ToLowerInvariant
            Case "win32_product"
                For Each product As String() In computer.Products
                    Dim instance As ManagementObject = NewInstance(scope, className)
                    instance("Name") = product(0)
                    instance("Version") = product(1)
                    instance("IdentifyingNumber") = product(2)
                    instance("InstallSource") = product(3)
                    instance("LocalPackage") = product(4)
                    found.Add(instance)
                Next
            Case "win32_computersystem"
                ' Only UserName is set on this instance, unlike WMI, where Win32_ComputerSystem
                ' also carries Name, Domain and many more properties.
                Dim instance As ManagementObject = NewInstance(scope, className)
                instance("UserName") = computer.Value("UserName")
                found.Add(instance)
            Case "win32_operatingsystem"
                ' The Win32_OperatingSystem instance has no properties here, so reading any of
                ' them throws Not found, unlike WMI, where Caption, Version and others are filled.
                found.Add(NewInstance(scope, className))
            Case Else
                Throw New ManagementException("Invalid class")
        End Select
        Return New ManagementObjectCollection(found)
    End Function

    Private Function NewInstance(ByVal scope As ManagementScope, ByVal className As String) As ManagementObject
        Return New ManagementObject(scope, New ManagementPath(className), Nothing)
    End Function

    ''' <summary>Runs a method of the object at path and returns its ReturnValue.</summary>
    Public Function Invoke(ByVal scope As ManagementScope, ByVal path As ManagementPath, ByVal methodName As String, ByVal inParameters As ManagementBaseObject) As UInteger
        Dim computer As RemoteComputer = scope.Computer()
        Dim keys As Dictionary(Of String, String) = RemoteComputer.PathKeys(path.Path)
        Select Case (path.ClassName & "." & methodName).ToLowerInvariant
            Case "win32_product.install"
                Return Install(computer, CStr(inParameters("PackageLocation")))
            Case "win32_product.uninstall"
                Dim removed As Boolean = computer.RemoveProduct(Function(p) p(2).Equals(Key(keys, "IdentifyingNumber"), StringComparison.OrdinalIgnoreCase) AndAlso
                                                                    p(0) = Key(keys, "Name") AndAlso p(1) = Key(keys, "Version"))
                If Not removed Then Throw New ManagementException("Not found")
                Return 0UI
            Case "win32_computersystem.joindomainorworkgroup"
                ' The join needs the explicit account of the connection.
                If String.IsNullOrEmpty(scope.Options.Username) Then Throw New ArgumentException("Value does not fall within the expected range.")
                Dim domain As String = CStr(inParameters("Name"))
                Dim joined As Boolean = False
                computer.Update("Domain", Function(old)
                                              joined = Not String.Equals(old, domain, StringComparison.OrdinalIgnoreCase)
                                              Return domain
                                          End Function)
                Return If(joined, 0UI, 2691UI)
            Case "win32_operatingsystem.win32shutdown"
                ' Win32Shutdown only counts a reboot and ignores the flags in the in-parameters,
                ' unlike WMI, where the flags choose logoff, shutdown or reboot.
                computer.Update("Reboots", Function(old) CStr(Val(old) + 1))
                Return 0UI
            Case Else
                Throw New ManagementException("Invalid method")
        End Select
    End Function

    Private Function Key(ByVal keys As Dictionary(Of String, String), ByVal name As String) As String
        Return If(keys.ContainsKey(name), keys(name), Nothing)
    End Function

    ''' <summary>
    ''' Installs the package as far as WMI shows it: a Product line from its Property table,
    ''' unless its ProductCode is there already.
    ''' </summary>
    Private Function Install(ByVal computer As RemoteComputer, ByVal packageLocation As String) As UInteger
        ' Windows drops the spaces at the end of a path.
        Dim package As String = If(packageLocation, "").TrimEnd(" "c)
        If Not File.Exists(package) Then Return 1619UI
        Dim table As Dictionary(Of String, String) = PropertyTable(package)
        If table Is Nothing OrElse Not {"ProductName", "ProductVersion", "ProductCode"}.All(AddressOf table.ContainsKey) Then Return 1620UI
        package = IO.Path.GetFullPath(package)
        computer.AddProduct({table("ProductName"), table("ProductVersion"), table("ProductCode"), IO.Path.GetDirectoryName(package), package})
        Return 0UI
    End Function

    ''' <summary>The package's Property table, read by msiinfo (msitools); Nothing when it can't be read.</summary>
    Private Function PropertyTable(ByVal package As String) As Dictionary(Of String, String)
        Dim start As New ProcessStartInfo("msiinfo", "export """ & package & """ Property") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Try
            Using msiinfo As Process = Process.Start(start)
                Dim rows As String() = msiinfo.StandardOutput.ReadToEnd.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                msiinfo.WaitForExit()
                If msiinfo.ExitCode <> 0 Then Return Nothing
                Dim table As New Dictionary(Of String, String)
                For Each row As String In rows
                    Dim cells As String() = row.Split(vbTab(0))
                    If cells.Length = 2 Then table(cells(0)) = cells(1)
                Next
                Return table
            End Using
        Catch ex As ComponentModel.Win32Exception
            Return Nothing
        End Try
    End Function
End Module
