' Stand-in for the remote computers that answer WMI: one text file a computer, NAME.txt in the
' folder named by the environment variable WMI_COMPUTERS, of Key=Value lines (UserName, User,
' Password, Domain, Product=Name|Version|IdentifyingNumber|InstallSource|LocalPackage, Reboots).
Imports System.Text.RegularExpressions

Friend Class RemoteComputer
    ' Several background workers may reach one computer at once: every change is made under it.
    Private Shared ReadOnly FileLock As New Object
    Private ReadOnly file As String

    Private Sub New(ByVal file As String)
        Me.file = file
    End Sub

    ''' <summary>The computer called name (without case), or Nothing when there is none.</summary>
    Public Shared Function Find(ByVal name As String) As RemoteComputer
        Dim folder As String = Environment.GetEnvironmentVariable("WMI_COMPUTERS")
        If String.IsNullOrEmpty(folder) OrElse Not Directory.Exists(folder) OrElse String.IsNullOrEmpty(name) Then Return Nothing
        Dim file As String = Directory.GetFiles(folder, "*.txt").FirstOrDefault(Function(f) String.Equals(Path.GetFileNameWithoutExtension(f), name, StringComparison.OrdinalIgnoreCase))
        Return If(file Is Nothing, Nothing, New RemoteComputer(file))
    End Function

    ''' <summary>The value of the first line with that key, or Nothing.</summary>
    Public Function Value(ByVal key As String) As String
        Return Values(key).FirstOrDefault
    End Function

    Public Function Values(ByVal key As String) As List(Of String)
        SyncLock FileLock
            Return ReadLines().Where(Function(l) l.Key.Equals(key, StringComparison.OrdinalIgnoreCase)).Select(Function(l) l.Value).ToList
        End SyncLock
    End Function

    ''' <summary>
    ''' Gives the first line with that key the value made from its old one; with no such line
    ''' (old value Nothing) one is added.
    ''' </summary>
    Public Sub Update(ByVal key As String, ByVal value As Func(Of String, String))
        Change(Sub(lines)
                   Dim index As Integer = lines.FindIndex(Function(l) l.Key.Equals(key, StringComparison.OrdinalIgnoreCase))
                   If index < 0 Then
                       lines.Add(New KeyValuePair(Of String, String)(key, value(Nothing)))
                   Else
                       lines(index) = New KeyValuePair(Of String, String)(key, value(lines(index).Value))
                   End If
               End Sub)
    End Sub

    ''' <summary>The computer's products, each split into its five fields.</summary>
    Public Function Products() As List(Of String())
        Return Values("Product").Select(Function(p) p.Split("|"c)).Where(Function(p) p.Length = 5).ToList
    End Function

    ''' <summary>Adds the product unless one with its IdentifyingNumber is there.</summary>
    Public Sub AddProduct(ByVal fields As String())
        Change(Sub(lines)
                   If Not lines.Any(Function(l) IsProduct(l, Function(p) p(2).Equals(fields(2), StringComparison.OrdinalIgnoreCase))) Then
                       lines.Add(New KeyValuePair(Of String, String)("Product", String.Join("|", fields)))
                   End If
               End Sub)
    End Sub

    ''' <summary>Removes the products that match; False when none did.</summary>
    Public Function RemoveProduct(ByVal match As Func(Of String(), Boolean)) As Boolean
        Dim removed As Integer
        Change(Sub(lines) removed = lines.RemoveAll(Function(l) IsProduct(l, match)))
        Return removed > 0
    End Function

    Private Shared Function IsProduct(ByVal line As KeyValuePair(Of String, String), ByVal match As Func(Of String(), Boolean)) As Boolean
        If Not line.Key.Equals("Product", StringComparison.OrdinalIgnoreCase) Then Return False
        Dim fields As String() = line.Value.Split("|"c)
        Return fields.Length = 5 AndAlso match(fields)
    End Function

    Private Sub Change(ByVal edit As Action(Of List(Of KeyValuePair(Of String, String))))
        SyncLock FileLock
            Dim lines As List(Of KeyValuePair(Of String, String)) = ReadLines()
            edit(lines)
            IO.File.WriteAllLines(file, lines.Select(Function(l) If(l.Key = "", l.Value, l.Key & "=" & l.Value)))
        End SyncLock
    End Sub

    ' Lines without "=" are kept with an empty key, so a write leaves them as they were.
    Private Function ReadLines() As List(Of KeyValuePair(Of String, String))
        Return IO.File.ReadAllLines(file).Select(Function(line)
                                                     Dim split As Integer = line.IndexOf("="c)
                                                     If split < 0 Then Return New KeyValuePair(Of String, String)("", line)
                                                     Return New KeyValuePair(Of String, String)(line.Substring(0, split).Trim, line.Substring(split + 1))
                                                 End Function).ToList
    End Function

    ''' <summary>The key='value' pairs of an object path such as Win32_Product.Name='a\'s',Version='1' (a backslash escapes the next character).</summary>
    Public Shared Function PathKeys(ByVal objectPath As String) As Dictionary(Of String, String)
        Dim keys As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each m As Match In Regex.Matches(objectPath, "(\w+)\s*=\s*(?:'((?:\\.|[^'\\])*)'|""((?:\\.|[^""\\])*)"")")
            keys(m.Groups(1).Value) = Regex.Replace(m.Groups(2).Value & m.Groups(3).Value, "\\(.)", "$1")
        Next
        Return keys
    End Function
End Class
