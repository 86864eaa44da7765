' Stand-in for the WMI client classes of System.Management, whose Mono build throws
' NotImplementedException: only the members the program calls, answered by the remote computers
' of RemoteComputer.vb (the host's side is in Host.vb).

Public Enum ImpersonationLevel
    Impersonate = 3
End Enum

Public Enum AuthenticationLevel
    [Call] = 3
    Packet = 4
    PacketPrivacy = 6
End Enum

Public Class ConnectionOptions
    Public Property Username As String
    Public Property Password As String
    Public Property Impersonation As ImpersonationLevel
    Public Property Authentication As AuthenticationLevel
    Public Property EnablePrivileges As Boolean
End Class

Public Class ManagementException
    Inherits SystemException

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class

Public Class ObjectGetOptions
End Class

Public Class InvokeMethodOptions
End Class

Public Class ObjectQuery
    Public Sub New()
    End Sub

    Public Sub New(ByVal query As String)
        QueryString = query
    End Sub

    Public Property QueryString As String
End Class

Public Class ManagementPath
    Public Sub New(ByVal path As String)
        Me.Path = path
    End Sub

    Public Property Path As String

    ''' <summary>The class of the path: Win32_Product for Win32_Product.Name='a'.</summary>
    Friend ReadOnly Property ClassName As String
        Get
            Return If(Path, "").Split("."c)(0).Trim
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Path
    End Function
End Class

Public Class ManagementScope
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal path As String)
        Me.New(path, Nothing)
    End Sub

    Public Sub New(ByVal path As String, ByVal options As ConnectionOptions)
        Me.Path = New ManagementPath(path)
        Me.Options = If(options, New ConnectionOptions)
    End Sub

    Public Property Path As ManagementPath
    Public Property Options As ConnectionOptions

    Public Sub Connect()
        Computer()
    End Sub

    ''' <summary>
    ''' Connects to the computer named by \\NAME\root\cimv2: it must be there, and a user name, when
    ''' one is given, must match its account together with the password.
    ''' </summary>
    Friend Function Computer() As RemoteComputer
        Dim parts As String() = If(Path.Path, "").Split({"\"c, "/"c}, StringSplitOptions.RemoveEmptyEntries)
        Dim found As RemoteComputer = RemoteComputer.Find(parts.FirstOrDefault)
        If found Is Nothing Then Throw New ManagementException("The RPC server is unavailable.")
        If Not String.IsNullOrEmpty(Options.Username) AndAlso
            Not (String.Equals(Options.Username, found.Value("User"), StringComparison.OrdinalIgnoreCase) AndAlso Options.Password = found.Value("Password")) Then
            Throw New ManagementException("Access is denied.")
        End If
        Return found
    End Function
End Class

Public Class ManagementBaseObject
    Private ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    Default Public Property Item(ByVal propertyName As String) As Object
        Get
            If Not values.ContainsKey(propertyName) Then Throw New ManagementException("Not found")
            Return values(propertyName)
        End Get
        Set(ByVal value As Object)
            values(propertyName) = value
        End Set
    End Property

    Public Function GetPropertyValue(ByVal propertyName As String) As Object
        Return Me(propertyName)
    End Function

    Public ReadOnly Property Properties As PropertyDataCollection
        Get
            Return New PropertyDataCollection(Me)
        End Get
    End Property
End Class

Public Class PropertyDataCollection
    Private ReadOnly owner As ManagementBaseObject

    Friend Sub New(ByVal owner As ManagementBaseObject)
        Me.owner = owner
    End Sub

    Default Public ReadOnly Property Item(ByVal propertyName As String) As PropertyData
        Get
            Return New PropertyData(owner(propertyName))
        End Get
    End Property
End Class

Public Class PropertyData
    Friend Sub New(ByVal value As Object)
        Me.Value = value
    End Sub

    Public ReadOnly Property Value As Object
End Class

Public Class ManagementObject
    Inherits ManagementBaseObject

    Public Sub New()
    End Sub

    Public Sub New(ByVal scope As ManagementScope, ByVal path As ManagementPath, ByVal options As ObjectGetOptions)
        Me.Scope = scope
        Me.Path = path
    End Sub

    Friend ReadOnly Property Scope As ManagementScope
    Friend ReadOnly Property Path As ManagementPath

    Public Function GetMethodParameters(ByVal methodName As String) As ManagementBaseObject
        ' This returns an empty object for any method name, unlike System.Management, which
        ' returns one holding that method's in-parameters.
        Scope.Connect()
        Return New ManagementBaseObject
    End Function

    Public Function InvokeMethod(ByVal methodName As String, ByVal inParameters As ManagementBaseObject, ByVal options As InvokeMethodOptions) As ManagementBaseObject
        Dim outParameters As New ManagementBaseObject
        outParameters("ReturnValue") = Host.Invoke(Scope, Path, methodName, If(inParameters, New ManagementBaseObject))
        Return outParameters
    End Function

    ''' <summary>The form that takes the in-parameters in order and returns the ReturnValue.</summary>
    Public Function InvokeMethod(ByVal methodName As String, ByVal args As Object()) As Object
        ' The args array is ignored, so the method runs with no in-parameters, unlike
        ' System.Management, which copies args into the method's in-parameters in order.
        Return InvokeMethod(methodName, Nothing, Nothing)("ReturnValue")
    End Function
End Class

Public Class ManagementClass
    Inherits ManagementObject

    Public Sub New(ByVal scope As ManagementScope, ByVal path As ManagementPath, ByVal options As ObjectGetOptions)
        MyBase.New(scope, path, options)
    End Sub

    Public ReadOnly Property Methods As MethodDataCollection
        Get
            Return New MethodDataCollection
        End Get
    End Property

    Public Function GetInstances() As ManagementObjectCollection
        Return Host.Instances(Scope, Path.ClassName)
    End Function
End Class

Public Class MethodDataCollection
    Default Public ReadOnly Property Item(ByVal methodName As String) As MethodData
        Get
            ' Any method name gives a MethodData whose InParameters is empty, unlike
            ' System.Management, where InParameters lists that method's parameters.
            Return New MethodData
        End Get
    End Property
End Class

Public Class MethodData
    Public ReadOnly Property InParameters As New ManagementBaseObject
End Class

Public Class ManagementObjectSearcher
    Implements IDisposable
    Private ReadOnly scope As ManagementScope
    Private ReadOnly query As ObjectQuery

    Public Sub New(ByVal scope As ManagementScope, ByVal query As ObjectQuery)
        Me.scope = scope
        Me.query = query
    End Sub

    Public Sub New(ByVal scope As String, ByVal queryString As String)
        Me.New(New ManagementScope(scope), New ObjectQuery(queryString))
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Return Host.Query(scope, query.QueryString)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Public Class ManagementObjectCollection
    Implements IEnumerable, IDisposable
    Private ReadOnly objects As List(Of ManagementObject)

    Friend Sub New(ByVal objects As List(Of ManagementObject))
        Me.objects = objects
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return objects.GetEnumerator
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
