' Manages the form's computer lists, its installed-applications viewer and its saved options.
' Typed or loaded computer names are trimmed into the Step Three list of the Install, Uninstall,
' retrieve-users or Join tab, and that tab's action button is enabled once names have been added.
' The applications viewer queries Win32_Product over WMI on a BackgroundWorker.
' RetreiveButton1_Click starts it, DoWork passes each row to the ListView through Invoke,
' CancelApplicationsButton1_Click requests a stop, and RunWorkerCompleted restores the buttons,
' removes the status lines and sorts the rows. DoWork reads the credentials in _Impersonate,
' _username and _password, which UseAuthButton1_Click sets, and several handlers store choices in
' My.Settings.
Imports System.Management

Partial Public Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves four Add buttons, and the sender's Tag chooses the source text box, the
    ''' target list and the action button. A Tag that matches no branch does nothing. Names are
    ''' appended without a duplicate check and the text box is left as typed, so a second click adds
    ''' the same names again.
    ''' </summary>
    Private Sub AddComputerButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddComputerButton1.Click, addUninstallComputersButton2.Click, AddComputerUsersButton1.Click, addtojoinButton5.Click
        Dim btntag As String = sender.tag.ToString
        If btntag = "Uninstall" Then
            ' Lines.Count is zero only for empty text. Text that holds only spaces or blank lines
            ' passes this check, adds nothing and still enables the Uninstall button.
            If addUninstallcomputerTextBox1.Lines.Count <> 0 Then
                ' CChar keeps only the first character of NewLine, so on Windows the text is split
                ' on vbCr alone, and the Replace below removes the vbLf left at the start of each
                ' later piece. For example, "pc1" CR LF " pc2 " gives "pc1" and LF " pc2 ", which
                ' becomes "pc2".
                Dim delimiter As Char() = {CChar(System.Environment.NewLine)}
                Dim ComputerName As String() = addUninstallcomputerTextBox1.Text.Split(delimiter)
                Dim s As String
                For Each s In ComputerName
                    s = s.Replace(vbCr, "").Replace(vbLf, "")
                    s = Trim(s)
                    If Not s.ToString = "" Then
                        UninstallcomputerListBox2ListBox1.Items.Add(s)
                    End If
                Next
                UninstallButton3.Enabled = True
            Else
                MsgBox("Add at least one computer")
            End If
        ElseIf btntag = "Install" Then
            ' These are the same steps as the Uninstall branch, filling computerListBox2 and
            ' enabling InstallButton2.
            If addcomputerTextBox1.Lines.Count <> 0 Then
                Dim delimiter As Char() = {CChar(System.Environment.NewLine)}
                Dim ComputerName As String() = addcomputerTextBox1.Text.Split(delimiter)
                Dim s As String
                For Each s In ComputerName
                    s = s.Replace(vbCr, "").Replace(vbLf, "")
                    s = Trim(s)
                    If Not s.ToString = "" Then
                        computerListBox2.Items.Add(s)
                    End If
                Next
                InstallButton2.Enabled = True
            Else
                MsgBox("Add at least one computer")
            End If
        ElseIf btntag = "retriveusers" Then
            ' These are the same steps again, filling retriveusersListBox1 and enabling
            ' retriveusersButton1.
            If addcomputersTextBox1.Lines.Count <> 0 Then
                Dim delimiter As Char() = {CChar(System.Environment.NewLine)}
                Dim ComputerName As String() = addcomputersTextBox1.Text.Split(delimiter)
                Dim s As String
                For Each s In ComputerName
                    s = s.Replace(vbCr, "").Replace(vbLf, "")
                    s = Trim(s)
                    If Not s.ToString = "" Then
                        retriveusersListBox1.Items.Add(s)
                    End If
                Next
                retriveusersButton1.Enabled = True
            Else
                MsgBox("Add at least one computer")
            End If
        ElseIf btntag = "join" Then
            ' These are the same steps again, filling joincompomterListBox1 and enabling
            ' JoinButton3.
            If JoinTextBox1.Lines.Count <> 0 Then
                Dim delimiter As Char() = {CChar(System.Environment.NewLine)}
                Dim ComputerName As String() = JoinTextBox1.Text.Split(delimiter)
                Dim s As String
                For Each s In ComputerName
                    s = s.Replace(vbCr, "").Replace(vbLf, "")
                    s = Trim(s)
                    If Not s.ToString = "" Then
                        joincompomterListBox1.Items.Add(s)
                    End If
                Next
                JoinButton3.Enabled = True
            Else
                MsgBox("Add at least one computer join")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The eight "Save to file" and "Load from file" buttons share this handler and branch on their
    ''' Tag, which names the tab's Step Three list. Save writes that list, one computer a line, to
    ''' the file chosen in SaveFileDialog1. Load adds each non-empty line of the file chosen in
    ''' OpenFilecomputers to the list, trimmed as the Add button trims the typed names.
    ''' </summary>
    Private Sub savecompButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles savecompButton1.Click, loadcompButton1.Click, Button1SaveCompsUNIN.Click, Button1LoadCompsUNIN.Click, Button1SavetoFile.Click, Button1LoadFromFile.Click, joinsaveButton1.Click, loadjoinfileButton2.Click
        Dim filetag As String = sender.tag.ToString
        Dim computerList As ListBox
        If filetag = "save" Or filetag = "load" Then
            computerList = computerListBox2
        ElseIf filetag = "SaveCompsUNIN" Or filetag = "LoadCompsUNIN" Then
            computerList = UninstallcomputerListBox2ListBox1
        ElseIf filetag = "savetofile" Or filetag = "loadfromfile" Then
            computerList = retriveusersListBox1
        ElseIf filetag = "savejoin" Or filetag = "loadjoinfile" Then
            computerList = joincompomterListBox1
        Else
            Exit Sub
        End If

        ' Tags are compared without regard to case, so "SaveCompsUNIN" and "savejoin" take this
        ' branch, while the four load tags go to the open dialog below. Cancelling either dialog
        ' leaves the list unchanged.
        If filetag.StartsWith("save", StringComparison.OrdinalIgnoreCase) Then
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim computers As String = ""
                For Each comp In computerList.Items
                    ' Each name is followed by vbNewLine, so the file ends with a line break. On
                    ' load, the empty last piece this produces is skipped.
                    computers = computers & comp & vbNewLine
                Next
                If Not Loadfromfile.SaveTextToFile(computers, SaveFileDialog1.FileName) Then
                    MsgBox("Could not save to " & SaveFileDialog1.FileName)
                End If
            End If
        ElseIf OpenFilecomputers.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim ErrInfo As String = ""
            Dim computers As String = Loadfromfile.GetFileContents(OpenFilecomputers.FileName, ErrInfo)
            ' GetFileContents reports failure through ErrInfo. A non-empty value is shown and the
            ' list is left unchanged.
            If Not ErrInfo = "" Then
                MsgBox(ErrInfo)
                Exit Sub
            End If
            ' Splitting on vbLf and then removing vbCr reads both CR LF and LF-only files. Loaded
            ' names are appended to the names the list already holds.
            For Each s As String In computers.Split(CChar(vbLf))
                s = Trim(s.Replace(vbCr, ""))
                If Not s = "" Then
                    computerList.Items.Add(s)
                End If
            Next
        End If
    End Sub

    Private Sub RetreiveButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RetreiveButton1.Click
        ' Only an empty box is rejected here. Surrounding spaces are trimmed later, when the WMI
        ' path is built.
        If RetreiveTextBox1.Text = "" Then
            MsgBox("Add a computer to receive applications from")
        Else
            ' The button stays disabled until RunWorkerCompleted, so RunWorkerAsync is not called
            ' while the worker is busy, which would throw.
            RetreiveButton1.Enabled = False
            InstalledAppsBackgroundWorker41.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' This runs on a worker thread. ListView changes go through Invoke so that they run on the UI
    ''' thread, and Invoke returns the added item or subitem so a later Invoke can colour or extend
    ''' it.
    ''' </summary>
    Private Sub InstalledAppsBackgroundWorker41_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles InstalledAppsBackgroundWorker41.DoWork
        ' CancelAsync throws unless WorkerSupportsCancellation is True, so it is set before the
        ' CancelAsync calls below and before the Cancel button's request can take effect.
        InstalledAppsBackgroundWorker41.WorkerSupportsCancellation = True
        ' This turns off the cross-thread check for direct control access from this thread, such
        ' as reading RetreiveTextBox1.Text when the scope path is built.
        Form.CheckForIllegalCrossThreadCalls = False
        ' The flag is reset on every run and set True only when connecting fails.
        ' RunWorkerCompleted reads it to choose between showing the failure lines and doing the
        ' cleanup.
        CancelInstalledAppsBackgroundWorker41 = False
        Invoke(New MethodInvoker(Sub() InstalledAppsListView1.Items.Add("Connecting, please wait...")))
        Dim Connection As New ConnectionOptions
        Try
            If InstalledAppsBackgroundWorker41.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            With Connection
                ' With impersonation the query runs as the logged-on user and no user name or
                ' password is given. Otherwise the values stored by UseAuthButton1_Click are
                ' passed.
                If Not _Impersonate Then
                    .Username = _username
                    .Password = _password
                Else
                    .Impersonation = System.Management.ImpersonationLevel.Impersonate
                End If
            End With
            Connection.EnablePrivileges = True
            ' For example, a box holding " server1 " gives the path \\server1\root\CIMV2.
            Dim Scope As New ManagementScope("\\" & Trim(RetreiveTextBox1.Text) & "\root\CIMV2", Connection)
            Try
                ' Connecting here lets a failure be caught and shown in red before the query runs.
                Scope.Connect()
                Dim ListViewItemC As ListViewItem = Invoke(New Func(Of ListViewItem)(Function() InstalledAppsListView1.Items.Add("Connected")))
                Invoke(New MethodInvoker(Sub() ListViewItemC.ForeColor = Color.Green))
            Catch Ex As ManagementException
                Dim ListViewItemF As ListViewItem = Invoke(New Func(Of ListViewItem)(Function() InstalledAppsListView1.Items.Add(Ex.Message)))
                Invoke(New MethodInvoker(Sub() ListViewItemF.ForeColor = Color.Red))
                ' CancelAsync makes CancellationPending true, so the check after this Try ends
                ' DoWork before any query is sent.
                InstalledAppsBackgroundWorker41.CancelAsync()
                CancelInstalledAppsBackgroundWorker41 = True
                e.Cancel = True
            Catch ex As Exception
                Dim ListViewItemF As ListViewItem = Invoke(New Func(Of ListViewItem)(Function() InstalledAppsListView1.Items.Add(ex.Message)))
                Invoke(New MethodInvoker(Sub() ListViewItemF.ForeColor = Color.Red))
                InstalledAppsBackgroundWorker41.CancelAsync()
                CancelInstalledAppsBackgroundWorker41 = True
                e.Cancel = True
            End Try
            If InstalledAppsBackgroundWorker41.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            ' Win32_Product lists the products installed by Windows Installer. The rows are
            ' fetched as the For Each below enumerates the collection.
            Dim Query As New ObjectQuery("Select * From Win32_Product")
            Dim Search As New ManagementObjectSearcher(Scope, Query)
            Dim Getting As Management.ManagementObjectCollection = Search.Get
            If InstalledAppsBackgroundWorker41.CancellationPending Then
                e.Cancel = True
                Search.Dispose()
                Getting.Dispose()
                Exit Sub
            End If
            Dim ListViewItemWait As ListViewItem = Invoke(New Func(Of ListViewItem)(Function() InstalledAppsListView1.Items.Add("Fetching data, please wait...")))
            Invoke(New MethodInvoker(Sub() ListViewItemWait.ForeColor = Color.DarkGreen))
            Dim Mo As ManagementBaseObject
            For Each Mo In Getting
                ' Cancellation is checked before each product, so a stop takes effect between rows
                ' and the rows already added stay in the list.
                If InstalledAppsBackgroundWorker41.CancellationPending Then
                    e.Cancel = True
                    Search.Dispose()
                    Getting.Dispose()
                    Exit For
                End If
                Dim ListViewItem As New ListViewItem
                Dim SubItemVersion As New ListViewItem.ListViewSubItem
                Dim SubItemIdentifyingNumber As New ListViewItem.ListViewSubItem
                Dim SubItemInstallSource As New ListViewItem.ListViewSubItem
                Dim SubItemLocalPackage As New ListViewItem.ListViewSubItem
                ' Each of the five values is read in its own Try, so a failing property puts
                ' placeholder text in its column and the row still gets all five columns. The
                ' order of the adds sets the column order: name, version, identifying number,
                ' install source, local package.
                Try
                    ListViewItem = Invoke(New Func(Of ListViewItem)(Function() InstalledAppsListView1.Items.Add(Mo.GetPropertyValue("Name"))))
                Catch ex As Exception
                    ListViewItem = Invoke(New Func(Of ListViewItem)(Function() InstalledAppsListView1.Items.Add("Failed getting name")))
                    ' On any failed read it is the "Fetching data" status line that turns red, not
                    ' the product row.
                    Invoke(New MethodInvoker(Sub() ListViewItemWait.ForeColor = Color.Red))
                End Try
                Try
                    SubItemVersion = Invoke(New Func(Of ListViewItem.ListViewSubItem)(Function() ListViewItem.SubItems.Add(Mo.GetPropertyValue("Version"))))
                Catch ex As Exception
                    SubItemVersion = Invoke(New Func(Of ListViewItem.ListViewSubItem)(Function() ListViewItem.SubItems.Add("Failed getting Version")))
                    Invoke(New MethodInvoker(Sub() ListViewItemWait.ForeColor = Color.Red))
                End Try
                Try
                    SubItemIdentifyingNumber = Invoke(New Func(Of ListViewItem.ListViewSubItem)(Function() ListViewItem.SubItems.Add(Mo.GetPropertyValue("IdentifyingNumber"))))
                Catch ex As Exception
                    SubItemIdentifyingNumber = Invoke(New Func(Of ListViewItem.ListViewSubItem)(Function() ListViewItem.SubItems.Add("Failed getting IdentifyingNumber")))
                    Invoke(New MethodInvoker(Sub() ListViewItemWait.ForeColor = Color.Red))
                End Try
                Try
                    SubItemInstallSource = Invoke(New Func(Of ListViewItem.ListViewSubItem)(Function() ListViewItem.SubItems.Add(Mo.GetPropertyValue("InstallSource"))))
                Catch ex As Exception
                    SubItemInstallSource = Invoke(New Func(Of ListViewItem.ListViewSubItem)(Function() ListViewItem.SubItems.Add("Failed getting InstallSource")))
                    Invoke(New MethodInvoker(Sub() ListViewItemWait.ForeColor = Color.Red))
                End Try
                Try
                    SubItemLocalPackage = Invoke(New Func(Of ListViewItem.ListViewSubItem)(Function() ListViewItem.SubItems.Add(Mo.GetPropertyValue("LocalPackage"))))
                Catch ex As Exception
                    SubItemLocalPackage = Invoke(New Func(Of ListViewItem.ListViewSubItem)(Function() ListViewItem.SubItems.Add("Failed getting LocalPackage")))
                    Invoke(New MethodInvoker(Sub() ListViewItemWait.ForeColor = Color.Red))
                End Try
            Next
            Search.Dispose()
            Getting.Dispose()
        Catch ex As Exception
            ' This catches failures of the query or the enumeration, and the message box is shown
            ' from the worker thread.
            MsgBox("Failed at: " & "InstalledAppsBackgroundWorker41" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This runs on the UI thread once DoWork ends, whether the work finished, was cancelled or
    ''' failed, so controls are used directly.
    ''' </summary>
    Private Sub InstalledAppsBackgroundWorker41_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles InstalledAppsBackgroundWorker41.RunWorkerCompleted
        RetreiveButton1.Enabled = True
        ' These lines undo the text and disabled state that the Cancel button set.
        CancelApplicationsButton1.Text = "Cancel"
        CancelApplicationsButton1.Enabled = True
        ' After a connection failure the status lines are left in place and sorting is skipped.
        If CancelInstalledAppsBackgroundWorker41 Then
            Dim ListViewItemF = InstalledAppsListView1.Items.Add("Could not connect")
            ListViewItemF.ForeColor = Color.Red
            Dim ListViewItemReason = InstalledAppsListView1.Items.Add(ConnectErrorReason)
            ListViewItemReason.ForeColor = Color.Red
            Exit Sub
        End If
        Try
            ' Status lines are found by exact text, so these strings must match the ones added in
            ' DoWork. The loop runs over a copy, as Mono's item enumerator skips the line after a
            ' removed one.
            For Each item As ListViewItem In New ArrayList(InstalledAppsListView1.Items)
                If item.Text = "Could not connect" Then
                    item.Remove()
                End If
                If item.Text = "Fetching data, please wait..." Then
                    item.Remove()
                End If
                If item.Text = "Connecting, please wait..." Then
                    item.Remove()
                End If
                If item.Text = "Connected" Then
                    item.Remove()
                End If
            Next
        Catch Ex As Exception
            MsgBox("Failed Fetching data" & Ex.Message)
        End Try
        Try
            ' An ascending sort orders the rows by their first column, which is the product name.
            InstalledAppsListView1.Sorting = SortOrder.Ascending
        Catch ex As Exception
            MsgBox("Failed sorting" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only a running worker is cancelled. The button keeps its new text and stays disabled until
    ''' RunWorkerCompleted restores it, and DoWork sees the request at its next CancellationPending
    ''' check.
    ''' </summary>
    Private Sub CancelApplicationsButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelApplicationsButton1.Click
        Try
            If Not InstalledAppsBackgroundWorker41.IsBusy Then
                Exit Sub
            Else
                CancelApplicationsButton1.Text = "Cancelling process"
                CancelApplicationsButton1.Enabled = False
                InstalledAppsBackgroundWorker41.CancelAsync()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub runningbackgrounds_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles runningbackgrounds.MouseClick, UninstallrunningbackgroundsListBox1.MouseClick
        Dim btntag As String = sender.tag.ToString
        If btntag = "Uninstall" Then
        ElseIf btntag = "Install" Then
        End If
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Index 4 is the fifth tab. Each time it is selected, the saved user name replaces
        ' whatever usernameTextBox1 holds.
        If TabControl1.SelectedIndex = 4 Then
            usernameTextBox1.Text = My.Settings._username
        End If
        ' On every tab change, PreconfigComboBox1SelectedItem is written into the combo box's
        ' selected text.
        PreconfigComboBox1.SelectedText = PreconfigComboBox1SelectedItem
    End Sub

    ''' <summary>
    ''' Save on the Join tab keeps each of the three domain values whose "Save ... (Warning,
    ''' cleartext)" box is ticked, for Form1_Load to fill in on the next start, and clears the others.
    ''' </summary>
    Private Sub SaveJoindomainButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveJoindomainButton3.Click
        Try
            My.Settings.domain = If(savedomainCheckBox1.Checked, domainTextBox1.Text, "")
            My.Settings.domainuser = If(savedomainuserCheckBox1.Checked, domainuserTextBox3.Text, "")
            My.Settings.domainpassword = If(savedomainpasswordCheckBox1.Checked, domainpasswordTextBox4.Text, "")
            My.Settings.Save()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' "Use these settings" on the Connection options tab sets the credentials that every WMI call
    ''' reads: the logged-on user when UseImpersonateCheckBox2 is ticked, as
    ''' MultiInstaller_FormClosing reads the mode, otherwise the user name and password typed in.
    ''' The two values are kept in the settings only while their save boxes are ticked.
    ''' </summary>
    Private Sub UseAuthButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseAuthButton1.Click
        Try
            If UseImpersonateCheckBox2.Checked Then
                _Impersonate = True
                _username = Nothing
                _password = Nothing
            Else
                _Impersonate = False
                _username = usernameTextBox1.Text
                _password = passwordTextBox2.Text
            End If
            My.Settings._username = If(saveusername.Checked, usernameTextBox1.Text, "")
            My.Settings._password = If(savepassword.Checked, passwordTextBox2.Text, "")
            My.Settings.Save()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub MultiInstaller_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If UseImpersonateCheckBox2.Checked Then
                ' The mode is taken from the check box at closing time, not from the last click of
                ' UseAuthButton1.
                My.Settings._LastRun = "Impersonate"
            Else
                My.Settings._LastRun = "Username"
            End If

            ' Code_ ends as one of two fixed values: it is kept if it already holds the first, and
            ' otherwise it is set to the second.
            If My.Settings.Code_ = "70e8fa31-1497-4cc2-85bb-126608444fbe" Then
            Else
                My.Settings.Code_ = "70e8fa31-1497-4cc2-85bb-126608444fbd"
            End If
            ' MsiFilePath is cleared so that no package path carries over to the next start. Save
            ' then stores this and every other setting changed since the last save.
            My.Settings.MsiFilePath = ""
            My.Settings.Save()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
