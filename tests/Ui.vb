Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>
''' What the tests share: a folder for the run, the program started as My.MyApplication starts it
''' on a UI thread of its own, and the modal boxes it opens answered from inside their loop.
''' </summary>
Public Module Ui
    Private runFolder As String
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' A new empty folder below the run's own HOME. The first call makes that HOME; Mono takes the
    ''' settings folder from XDG_DATA_HOME, so it is pointed there too.
    ''' </summary>
    Public Function NewFolder() As String
        If runFolder Is Nothing Then
            runFolder = Path.Combine(Path.GetTempPath(), "msinet-tests-" & Guid.NewGuid.ToString("N"))
            Environment.SetEnvironmentVariable("HOME", runFolder)
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(runFolder, ".local", "share"))
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(runFolder, ".config"))
        End If
        Dim folder As String = Path.Combine(runFolder, Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Runs the test's body on the UI thread, one STA thread for the whole run as in the program
    ''' (Mono's Windows Forms keeps its timers and posted calls with the thread that made them).
    ''' The forms the body leaves open are closed after it.
    ''' </summary>
    Public Sub OnUi(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim work As New Tasks.Task(Sub()
                                       Try
                                           body()
                                       Catch ex As Exception
                                           failure = ex
                                       Finally
                                           For Each form As Form In Application.OpenForms.Cast(Of Form).ToList
                                               form.Dispose()
                                           Next
                                       End Try
                                   End Sub)
        SyncLock works
            If uiThread Is Nothing Then
                uiThread = New Thread(Sub()
                                          For Each item As Tasks.Task In works.GetConsumingEnumerable
                                              item.RunSynchronously()
                                          Next
                                      End Sub) With {.IsBackground = True}
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock
        works.Add(work)
        work.Wait()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString, failure)
    End Sub
    Private ReadOnly works As New Concurrent.BlockingCollection(Of Tasks.Task)
    Private uiThread As Thread

    ''' <summary>
    ''' Starts the program as My.MyApplication does and shows its main window, the run counter
    ''' kept in the temp folder given (a new one when none is given).
    ''' </summary>
    Public Function Start(Optional ByVal tempFolder As String = Nothing) As MsiNetworkInstaller_.MsiNetworkInstaller
        Environment.SetEnvironmentVariable("temp", If(tempFolder, NewFolder()))
        Dim app As New MsiNetworkInstaller_.My.MyApplication
        GetType(WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", Hidden).Invoke(app, Nothing)
        Dim main As Form = CType(GetType(WindowsFormsApplicationBase).GetProperty("MainForm", Hidden).GetValue(app), Form)
        main.Show()
        Application.DoEvents()
        Return CType(main, MsiNetworkInstaller_.MsiNetworkInstaller)
    End Function

    ''' <summary>Pumps the UI thread until the condition holds, failing after the timeout.</summary>
    Public Sub Pump(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 60)
        Dim deadline As Date = Now.AddSeconds(seconds)
        While Not condition()
            If Now > deadline Then Throw New TimeoutException("condition not met in " & seconds & " s")
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Does the action and returns the text of the message box it shows, closed with OK, or
    ''' Nothing when none shows. answer, when given, works a modal dialog that is not a message
    ''' box; it returns True once it is done.
    ''' </summary>
    Public Function Answer(ByVal action As Action, Optional ByVal answerDialog As Func(Of Form, Boolean) = Nothing) As String
        Dim text As String = Nothing
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each form As Form In Application.OpenForms.Cast(Of Form).ToList
                                       If form.Modal AndAlso form.GetType.Name = "MessageBoxForm" Then
                                           text = CStr(form.GetType.GetField("msgbox_text", Hidden).GetValue(form))
                                           form.DialogResult = DialogResult.OK
                                           timer.Stop()
                                       ElseIf form.Modal AndAlso answerDialog IsNot Nothing AndAlso answerDialog(form) Then
                                           answerDialog = Nothing
                                       End If
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Stop()
        timer.Dispose()
        Return text
    End Function

    ''' <summary>Clicks the button as a user does: its tab shown first.</summary>
    Public Sub Press(ByVal button As Button)
        Dim page As Control = button.Parent
        While page IsNot Nothing AndAlso Not TypeOf page Is TabPage
            page = page.Parent
        End While
        If page IsNot Nothing Then CType(page.Parent, TabControl).SelectedTab = CType(page, TabPage)
        Application.DoEvents()
        button.PerformClick()
    End Sub

    ''' <summary>The open form of the given type, or Nothing.</summary>
    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault
    End Function
End Module
