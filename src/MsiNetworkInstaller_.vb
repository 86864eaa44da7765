' Declares the form's controls and the private state fields the rest of the class works with:
' buttons, text boxes, list boxes, list views, labels, tab pages, a combo box, a timer, two file
' dialogs and a large set of BackgroundWorker components. Each component is held in a WithEvents
' field, so a method with a Handles clause naming that field is bound to its events. If a new
' instance is assigned to the field, the handlers are detached from the old object and attached to
' the new one.
Imports System.Management
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents InstallButton2 As System.Windows.Forms.Button
    ''' <summary>
    ''' A separate dialog from MSIOpenFileDialog2, so each keeps its own Filter, InitialDirectory
    ''' and FileName between uses.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Each BackgroundWorker runs its DoWork handler on a thread-pool thread and can run only one
    ''' job at a time. RunWorkerAsync throws InvalidOperationException while IsBusy is True, so
    ''' running jobs side by side needs one worker per job. Controls may be touched only from
    ''' ProgressChanged or RunWorkerCompleted, which are raised on the thread that started the
    ''' worker.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents computerListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker4 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker5 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker6 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker7 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker8 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker9 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker10 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker11 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker12 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker13 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker14 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker15 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker16 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker17 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker18 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker19 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker20 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker21 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker22 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker23 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker24 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker25 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker26 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker27 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker28 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker29 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker30 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker31 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' A WithEvents button raises Click only once a Handles clause or AddHandler binds it, even
    ''' though the field is declared here.
    ''' </summary>
    Friend WithEvents AddComputerButton1 As System.Windows.Forms.Button
    Friend WithEvents addcomputerTextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ListView.SelectedItems is an empty collection, not Nothing, when no row is selected, so code
    ''' indexing it must check Count first.
    ''' </summary>
    Friend WithEvents MSIFilesListView1 As System.Windows.Forms.ListView
    Friend WithEvents chooseMSIButton1 As System.Windows.Forms.Button
    ''' <summary>
    ''' ReportProgress throws InvalidOperationException unless WorkerReportsProgress is True, and
    ''' CancelAsync throws unless WorkerSupportsCancellation is True, so each worker needs these set
    ''' before those calls.
    ''' </summary>
    Friend WithEvents BackgroundWorker32 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker33 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker34 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker35 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker36 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker37 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker38 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker39 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker40 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Its FileName and FileNames are filled only when ShowDialog returns DialogResult.OK.
    ''' </summary>
    Friend WithEvents MSIOpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RensaButton1 As System.Windows.Forms.Button
    Friend WithEvents ClearINstalllogButton1 As System.Windows.Forms.Button
    ''' <summary>
    ''' ListBox.Items holds Object values, so an item read back must be converted to String before
    ''' it is used as text.
    ''' </summary>
    Friend WithEvents ParametersListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ParametersLabel1 As System.Windows.Forms.Label
    Friend WithEvents AddparametersButton1 As System.Windows.Forms.Button
    Friend WithEvents parametersTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ClearSelectedparametersButton1 As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may read and change
    ''' controls directly, unlike a worker's DoWork. It raises nothing until Enabled is True or
    ''' Start is called.
    ''' </summary>
    Friend WithEvents BackgroundTimer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GenerateButton1 As System.Windows.Forms.Button
    Friend WithEvents GenerateComputersTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedItem is Nothing and SelectedIndex is -1 until an item is chosen or set in code.
    ''' </summary>
    Friend WithEvents GenerateComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents RetreiveTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RetreiveButton1 As System.Windows.Forms.Button
    Friend WithEvents InstalledAppsListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents UninstallButton1 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents SelectedAppLabel8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' These workers follow the same rules as the ones above: one job at a time each, with controls
    ''' touched only from their ProgressChanged or RunWorkerCompleted handlers.
    ''' </summary>
    Friend WithEvents BackgroundWorker133 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker134 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker135 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker136 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker137 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker138 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker139 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker140 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker141 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker142 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker143 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker144 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker145 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker146 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker147 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker148 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker149 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker150 As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Both counters start at zero when the form is created.
    ''' </summary>
    Private _count As Integer
    Private _count2 As Integer
    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the Private declarations around it.
    ''' This String is Nothing until assigned.
    ''' </summary>
    Dim myServerName As String
    Private files As String
    ' The package each worker installs, under the worker's name, so that a later package in the
    ' list does not replace that of a worker started before it.
    Private workerfiles As New Dictionary(Of String, String)
    ''' <summary>
    ''' Nothing until assigned. A scope is connected by calling Connect, or implicitly by the first
    ''' query run against it, and a failed connection surfaces as an exception from that call.
    ''' </summary>
    Private myManagementScope As ManagementScope
    ''' <summary>
    ''' These Boolean flags, like the ones through connstat, start False when the form is created.
    ''' </summary>
    Private install As Boolean
    Private _join As Boolean
    Private retriveusers As Boolean
    Private CancelInstalledAppsBackgroundWorker41 As Boolean
    ''' <summary>
    ''' Starts as Nothing rather than as text, so code reading it before any assignment must allow
    ''' for Nothing.
    ''' </summary>
    Private ConnectErrorReason As String
    Private PreconfigComboBox1SelectedItem As String
    Private _Encrypted As Boolean
    ''' <summary>
    ''' Another class-level Dim, and therefore Private like the fields above.
    ''' </summary>
    Dim connstat As Boolean
End Class
