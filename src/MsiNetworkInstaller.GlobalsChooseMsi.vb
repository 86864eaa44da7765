' Stores process-wide values in shared fields behind plain get/set properties, and lets the user
' pick an MSI package for one of two lists. A single click handler serves two buttons and branches
' on the sender's Tag. "PreConfigManuell" fills the manual install list and enables adding
' computers, while "PreConfig" fills the pre-configuration list. The target list is emptied before
' the dialog opens, and on OK the chosen folder is saved to user settings.
Imports System.Runtime.InteropServices.Marshal
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Security.Principal
Imports System.Security.AccessControl
Imports System.IO
Imports System.Array
Imports Microsoft.Win32
Imports System.Runtime.InteropServices.ComTypes
Imports System.ComponentModel
Imports System.Management


Partial Public Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' These fields are Shared, so every instance of the form sees one value, and the properties
    ''' below pass values through unchanged with no checks.
    ''' </summary>
    Private Shared procIDORG As String
#Region "Global Dimension"
    Private Shared rebootcheckValue As Boolean
    Private Shared computername As String
    Private Shared scopes As ManagementScope
    Private Shared myConnectionOptions As ConnectionOptions
    Private Shared bgworker As BackgroundWorker

    Public Shared Property bgworkerProperty() As BackgroundWorker
        Get
            Return bgworker
        End Get
        Set(ByVal value As BackgroundWorker)
            bgworker = value
        End Set
    End Property
    Public Shared Property computernameProperty() As String
        Get
            Return computername
        End Get
        Set(ByVal value As String)
            computername = value
        End Set
    End Property
    Public Shared Property procIDORGProperty() As String
        Get
            Return procIDORG
        End Get
        Set(ByVal value As String)
            procIDORG = value
        End Set
    End Property
    Public Shared Property scope() As ManagementScope
        Get
            Return scopes
        End Get
        Set(ByVal value As ManagementScope)
            scopes = value
        End Set
    End Property

    Public Shared Property ConnOptions() As ConnectionOptions
        Get
            Return myConnectionOptions
        End Get
        Set(ByVal value As ConnectionOptions)
            myConnectionOptions = value
        End Set
    End Property

    Public Shared Property rebootcheck() As Boolean
        Get
            Return rebootcheckValue
        End Get
        Set(ByVal value As Boolean)
            rebootcheckValue = value
        End Set
    End Property
#End Region

    Private Sub chooseMSIButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chooseMSIButton1.Click, PreConfigMSIButton2.Click
        MSIOpenFileDialog2.Multiselect = False
        ' This puts a wildcard pattern in the dialog's name box as its starting text.
        MSIOpenFileDialog2.FileName = "*.msi"

        Dim file As String
        Dim preConfigFile As String
        ' Tag is read late-bound from the sender, so a button with no Tag makes ToString fail
        ' before anything else runs. Tags other than the two handled ones clear no list and add no
        ' files.
        Dim tagText As String = sender.tag.ToString

        ' Lists are emptied before the dialog opens, so a new pick replaces earlier entries
        ' instead of adding to them.
        If tagText = "PreConfigManuell" Then
            MSIFilesListView1.Items.Clear()
        ElseIf tagText = "PreConfig" Then
            PreconfigListView1.Items.Clear()
            NewpreconfigstatusLabel40.Text = ""
        End If

        If MSIOpenFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Only the folder is kept, so C:\pkgs\app.msi stores C:\pkgs, and Save writes it at
            ' once so it outlasts the session.
            My.Settings.MsiFilePath = IO.Path.GetDirectoryName(MSIOpenFileDialog2.FileName)
            My.Settings.Save()

            If tagText = "PreConfigManuell" Then

                ' Multiselect is off, so FileNames holds one entry and the loop runs once, leaving
                ' the labels showing that single file.
                For Each file In Me.MSIOpenFileDialog2.FileNames
                    MSIFilesListView1.Items.Add(file)

                    InstallingWithAppLabel.Text = file

                    InstallReadyForparametersLabel40.Text = "Now you are ready to add parameters or to " & vbNewLine & "select computers for installation."
                    InstallReadyForparametersLabel40.ForeColor = Color.Green
                Next
                ' This is enabled only after a manual package is chosen, and a cancel turns it off
                ' again.
                AddComputerButton1.Enabled = True

            ElseIf tagText = "PreConfig" Then
                ' preconfigfile is the preConfigFile declared above, because VB names are
                ' case-insensitive.
                For Each preconfigfile In Me.MSIOpenFileDialog2.FileNames
                    PreconfigListView1.Items.Add(preconfigfile)
                Next
            End If
        Else
            ' On cancel the ready message is cleared for either button. The manual button's
            ' package, whose list was emptied above, is no longer chosen.
            InstallReadyForparametersLabel40.Text = ""
            If tagText = "PreConfigManuell" Then
                InstallingWithAppLabel.Text = ""
                AddComputerButton1.Enabled = False
            End If
        End If
    End Sub

End Class
