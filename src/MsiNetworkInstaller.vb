' Holds the installer form's per-instance state, runs InitializeComponent when the form is
' constructed, and on disposal releases the component container before the base form cleans up.
Imports System.Security.AccessControl
Imports System.Security.Cryptography
Imports System.Security.Permissions
Imports System.ComponentModel
Imports MsiNetworkInstaller_.JFunctions
Imports System.Net.Sockets
Imports System.Net.NetworkInformation
Imports System.Management

Partial Public Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim filename As String = Nothing
    Dim intCount As Integer = 0
    Dim Parameters As String = Nothing
    Dim removestring As String = Nothing
    Dim AppToRemove As String = Nothing
    Dim packagepath As String = Nothing
    Dim version_ As String = Nothing
    Dim RunningBackgroundslistview As New ListBox

    Private _username As String = Nothing
    Private _password As String = Nothing
    Private _Impersonate As Boolean = True
    Dim domain As String = Nothing
    Dim domainuser As String = Nothing
    Dim domainuserpassword As String = Nothing
    ''' <summary>
    ''' Starts at -1, which lies outside any valid zero-based column index.
    ''' </summary>
    Dim sortColumn As Integer = -1

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' The container is released only on explicit disposal and only when it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
