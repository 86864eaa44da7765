Imports System.IO.Path
Imports System.Xml.Serialization
Imports Microsoft.Win32
Imports System.Management
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Threading

Partial Public Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

#Region "Variables and structures declaration and objects creation"


#End Region


End Class
