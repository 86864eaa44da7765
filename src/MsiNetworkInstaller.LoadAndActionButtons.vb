' Sets up the main installer window and launches batch jobs against lists of remote computers.
' Form1_Load prepares the form in three independent Try blocks, so a failure in one still lets the
' later ones run. The first block sets up the form and either unlocks features and restores saved
' credentials, or applies the limited mode and a run counter. The second creates any missing
' preconfig lists, and the third opens the homepage when online. InstallButton2_Click serves four
' buttons: it enforces computer-count limits, then sets the shared mode fields and calls
' startbackgroundworkers once per computer (and, for plain installs, once per package).
#Region "Import"

Imports System.Threading
Imports Microsoft.Win32
Imports System.IO
Imports System.Management
Imports System.Diagnostics

#End Region

Partial Public Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

#Region "Vars"


#End Region

#Region "Controls"

#End Region

#Region "Startup"

    ''' <summary>
    ''' Each of the three Try blocks swallows its own exception after a message or silently, so the
    ''' preconfig lists are still created and loaded even if the first block fails partway.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            InstallingWithAppLabel.Text = ""
            InstallingWithLabel.Text = ""
            NewpreconfigstatusLabel40.Text = ""
            InstallReadyForparametersLabel40.Text = ""

            addUninstallComputersButton2.Enabled = False
            UninstallButton3.Enabled = False
            Text = "Msi Network Installer Uninstaller @ www.Garretra.se  Version " & Mid(ProductVersion, 1, 3)
            infoLabel5.Text = Mid(ProductVersion, 1, 3)
            infoLabel55.Text = Mid(ProductVersion, 1, 3)

            ' A stored code setting matching this fixed value switches on the full mode: file
            ' load/save buttons enabled, generate combos preset to "40" and saved credentials
            ' restored; any other value, including an empty setting, takes the limited branch
            ' below.
            If My.Settings.Code_ = "70e8fa31-1497-4cc2-85bb-126608444fbe" Then
                loadcompButton1.Enabled = True
                savecompButton1.Enabled = True
                Button1LoadCompsUNIN.Enabled = True
                Button1SaveCompsUNIN.Enabled = True
                Button1LoadFromFile.Enabled = True
                Button1SavetoFile.Enabled = True
                GenerateCompsComboBox1.SelectedItem = "40"
                GenerateComboBox1.SelectedItem = "40"
                addUninstallComboBox1.SelectedItem = "40"
                GenerateUsersComboBox1.SelectedItem = "40"
                GenerateCompsComboBox1.SelectedItem = "40"
                reggad.Text = "Thank you for the donation"
                reggad.ForeColor = Color.Green
                ' The two login-mode check boxes are always set opposite each other; only the
                ' exact stored value "Impersonate" selects impersonation, and anything else falls
                ' back to the username option.
                If My.Settings._LastRun = "Impersonate" Then
                    UseImpersonateCheckBox2.Checked = True
                    UseUsernameCheckBox1.Checked = False
                Else
                    UseImpersonateCheckBox2.Checked = False
                    UseUsernameCheckBox1.Checked = True
                End If

                ' Each saved credential setting is restored the same way: a non-empty value fills
                ' its text box and ticks its matching "save" check box, an empty one leaves the
                ' box blank and unticks it.
                If Not My.Settings._username = "" Then
                    usernameTextBox1.Text = My.Settings._username.ToString
                    saveusername.Checked = True
                Else
                    saveusername.Checked = False
                End If

                If Not My.Settings._password = "" Then
                    passwordTextBox2.Text = My.Settings._password.ToString
                    savepassword.Checked = True
                Else
                    savepassword.Checked = False
                End If

                If Not My.Settings.domain = "" Then
                    domainTextBox1.Text = My.Settings.domain.ToString
                    savedomainCheckBox1.Checked = True
                Else
                    savedomainCheckBox1.Checked = False
                End If

                If Not My.Settings.domainuser = "" Then
                    domainuserTextBox3.Text = My.Settings.domainuser.ToString
                    savedomainuserCheckBox1.Checked = True

                Else
                    savedomainuserCheckBox1.Checked = False
                End If


                If Not My.Settings.domainpassword = "" Then
                    domainpasswordTextBox4.Text = My.Settings.domainpassword.ToString
                    savedomainpasswordCheckBox1.Checked = True
                Else
                    savedomainpasswordCheckBox1.Checked = False
                End If


            Else

                ' Limited mode disables every computer-list load and save button and presets the
                ' generate combos to "05", matching the five-computer cap that
                ' InstallButton2_Click enforces.
                loadcompButton1.Enabled = False
                savecompButton1.Enabled = False
                Button1LoadCompsUNIN.Enabled = False
                Button1SaveCompsUNIN.Enabled = False
                Button1LoadFromFile.Enabled = False
                Button1SavetoFile.Enabled = False
                GenerateCompsComboBox1.SelectedItem = "05"
                GenerateComboBox1.SelectedItem = "05"
                addUninstallComboBox1.SelectedItem = "05"
                GenerateUsersComboBox1.SelectedItem = "05"
                GenerateCompsComboBox1.SelectedItem = "05"
                ' A run counter is kept as text in a fixed-name file in the temp folder; the inner
                ' Try swallows any file error so the form still loads when the counter cannot be
                ' read or written.
                Try
                    Dim tempfolder As String = Environment.GetEnvironmentVariable("temp")
                    Dim fileExists2 As Boolean
                    fileExists2 = File.Exists(tempfolder & "\f68dff3r3")
                    If fileExists2 = True Then
                        Dim file_path = tempfolder & "\f68dff3r3"
                        Dim ReadBuffer As String = ""
                        Dim UserNowrunbuggles = donation.GetFileContents(file_path, ReadBuffer)
                        Dim num As Integer = 0
                        ' Only a value that parses as an integer is compared and incremented; the
                        ' comparison with 10 relies on Visual Basic converting the string, which
                        ' the successful TryParse makes possible.
                        If Integer.TryParse(UserNowrunbuggles, num) = True Then
                            ' Worked example: a file holding 7 shows "started 7 times, 3 to go"
                            ' and writes 8. A value of 10 still passes, shows "0 to go" and writes
                            ' 11. On the next start 11 > 10 disables the form and shows Expired.
                            If UserNowrunbuggles > 10 Then
                                Me.Enabled = False
                                Expired.Show()
                            Else
                                reggad.ForeColor = Color.Red
                                ' Tab index 9 is selected here, but the internet check at the end
                                ' of the load may switch to tab 8 afterwards.
                                TabControl1.SelectedIndex = 9
                                reggad.Text = "Application started " & UserNowrunbuggles & " times, " & 10 - UserNowrunbuggles & " to go. " & Chr(13) & Chr(10) & "Please make a donation of 10€"
                                Dim res = donation.SaveTextToFile(UserNowrunbuggles + 1, tempfolder & "\f68dff3r3")

                            End If
                        Else
                            ' Unreadable counter content disables the form and shows Expired, then
                            ' resets the file to 1, so the following start counts from 1 again.
                            Me.Enabled = False
                            Expired.Show()
                            Dim res = donation.SaveTextToFile(1, tempfolder & "\f68dff3r3")
                        End If
                    Else
                        ' File.Create returns an open stream, so it is closed at once before
                        ' SaveTextToFile writes to the same path; FileClose() with no arguments
                        ' closes any files opened through the Visual Basic FileOpen functions.
                        File.Create(tempfolder & "\f68dff3r3").Close()
                        FileClose()
                        donation.SaveTextToFile(1, tempfolder & "\f68dff3r3")
                    End If
                Catch ex As Exception
                End Try

            End If
            ' Both buttons start disabled in every mode, whatever the settings branch above did.
            AddComputerButton1.Enabled = False
            InstallButton2.Enabled = False

            ' Single-column, single-select detail views; the package list's item text is what
            ' InstallButton2_Click reads as the package path.
            MSIFilesListView1.Columns.Add("Filename", 330, HorizontalAlignment.Left)
            MSIFilesListView1.MultiSelect = False
            MSIFilesListView1.View = View.Details


            PreconfigListView1.Columns.Add("Filename", 330, HorizontalAlignment.Left)
            PreconfigListView1.MultiSelect = False
            PreconfigListView1.View = View.Details


            ' The four progress views share a column order of computer, status, connection status,
            ' progress and result, so a row's subitems sit at indices 0 to 4.
            ProgressListView1.Columns.Add("Computer", 120)
            ProgressListView1.Columns.Add("Status", 80)
            ProgressListView1.Columns.Add("Conn status", 80)
            ProgressListView1.Columns.Add("Install progress", 100)
            ProgressListView1.Columns.Add("Install result", 500)


            UninstallListView1.Columns.Add("Computer", 120)
            UninstallListView1.Columns.Add("Status", 80)
            UninstallListView1.Columns.Add("Conn status", 80)
            UninstallListView1.Columns.Add("Uninstall progress", 120)
            UninstallListView1.Columns.Add("Uninstall result", 500)


            InstalledAppsListView1.Columns.Add("Name", 300)
            InstalledAppsListView1.Columns.Add("Version", 100)
            InstalledAppsListView1.Columns.Add("IdentifyingNumber", 250)

            InstalledAppsListView1.Columns.Add("InstallSource", 250)
            InstalledAppsListView1.Columns.Add("LocalPackage", 250)

            retriveusersListView1.Columns.Add("Computer", 120)
            retriveusersListView1.Columns.Add("Status", 80)
            retriveusersListView1.Columns.Add("Conn status", 100)
            retriveusersListView1.Columns.Add("Fetching progress", 110)
            retriveusersListView1.Columns.Add("Fetching result", 500)

            JoinListView1.Columns.Add("Computer", 120)
            JoinListView1.Columns.Add("Status", 80)
            JoinListView1.Columns.Add("Conn status", 100)
            JoinListView1.Columns.Add("Joining progress", 110)
            JoinListView1.Columns.Add("Joining result", 500)

            SelectedAppLabel8.Text = "Select a application on " & Chr(13) & Chr(10) & " Installed Application´s tab"

        Catch ex As Exception
            MsgBox("Form1_Load " & ex.Message)
        End Try


        Try
            ' All ten preconfig list settings, a through j, are given empty ArrayLists when unset,
            ' so loadMyconfigs is never handed a Nothing list from settings on a first run.
            If My.Settings.PreconfigAppa Is Nothing Then
                My.Settings.PreconfigAppa = New System.Collections.ArrayList
            End If

            If My.Settings.PreconfigAppb Is Nothing Then
                My.Settings.PreconfigAppb = New System.Collections.ArrayList
            End If

            If My.Settings.PreconfigAppc Is Nothing Then
                My.Settings.PreconfigAppc = New System.Collections.ArrayList
            End If

            If My.Settings.PreconfigAppd Is Nothing Then
                My.Settings.PreconfigAppd = New System.Collections.ArrayList
            End If

            If My.Settings.PreconfigAppe Is Nothing Then
                My.Settings.PreconfigAppe = New System.Collections.ArrayList
            End If

            If My.Settings.PreconfigAppf Is Nothing Then
                My.Settings.PreconfigAppf = New System.Collections.ArrayList
            End If

            If My.Settings.PreconfigAppg Is Nothing Then
                My.Settings.PreconfigAppg = New System.Collections.ArrayList
            End If

            If My.Settings.PreconfigApph Is Nothing Then
                My.Settings.PreconfigApph = New System.Collections.ArrayList
            End If

            If My.Settings.PreconfigAppi Is Nothing Then
                My.Settings.PreconfigAppi = New System.Collections.ArrayList
            End If

            If My.Settings.PreconfigAppj Is Nothing Then
                My.Settings.PreconfigAppj = New System.Collections.ArrayList
            End If
            loadMyconfigs(Nothing)
        Catch ex As Exception
            MsgBox("Error loading PreconfigApps " & ex.Message)
        End Try

        Try
            ' Only a True result switches to tab 8 and navigates the browser; False and any
            ' exception leave the form unchanged, so an offline start shows no error.
            connstat = connstatus.CheckForInternetConnection
            Select Case connstat
                Case True


                    TabControl1.SelectedIndex = 8
                    WebBrowser1.ScriptErrorsSuppressed = True
                    WebBrowser1.Navigate("garretra.wordpress.com")
                    WebBrowser1.Focus()
                Case False

            End Select

        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "Buttons"

    ''' <summary>
    ''' One handler serves four buttons and dispatches on the clicked button's Tag: "Uninstall",
    ''' "Install", "retriveusers" or "join". Any other Tag passes every check and then does nothing.
    ''' </summary>
    Private Sub InstallButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallButton2.Click, UninstallButton3.Click, retriveusersButton1.Click, JoinButton3.Click
        Dim computerCount = computerListBox2.Items.Count
        Dim retrivecomputerCount As Integer
        Dim UninstallcomputerCount As Integer
        Dim retriveusersCount As Integer
        ' The count limits check all four computer lists whatever button was clicked. For example,
        ' six entries in the join list block an Install click too unless the stored code matches.
        If computerCount > 5 Then
            If My.Settings.Code_ = "70e8fa31-1497-4cc2-85bb-126608444fbe" Then
            Else
                MsgBox("Only 5 computers until a donation is received" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Installation aborted" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Add only 5 computers." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "www.garretra.se")
                Exit Sub
            End If
        End If

        retrivecomputerCount = joincompomterListBox1.Items.Count
        If retrivecomputerCount > 5 Then
            If My.Settings.Code_ = "70e8fa31-1497-4cc2-85bb-126608444fbe" Then
            Else
                MsgBox("Only 5 computers until a donation is received" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Process aborted" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Add only 5 computers." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "www.garretra.se")
                Exit Sub
            End If
        End If
        UninstallcomputerCount = UninstallcomputerListBox2ListBox1.Items.Count
        If UninstallcomputerCount > 5 Then
            If My.Settings.Code_ = "70e8fa31-1497-4cc2-85bb-126608444fbe" Then
            Else
                MsgBox("Only 5 computers until a donation is received" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Process aborted" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Add only 5 computers." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "www.garretra.se")
                Exit Sub
            End If
        End If

        retriveusersCount = retriveusersListBox1.Items.Count
        If retriveusersCount > 5 Then
            If My.Settings.Code_ = "70e8fa31-1497-4cc2-85bb-126608444fbe" Then
            Else
                MsgBox("Only 5 computers until a donation is received" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Process aborted" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Add only 5 computers." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "www.garretra.se")
                Exit Sub
            End If
        End If


        ' The 150-computer cap applies in every mode, including with the matching code, and again
        ' to any of the four lists; Or evaluates all four counts.
        If UninstallcomputerListBox2ListBox1.Items.Count > 150 Or _
            computerListBox2.Items.Count > 150 Or _
            retriveusersListBox1.Items.Count > 150 Or _
             joincompomterListBox1.Items.Count > 150 Then


            MsgBox("Only 150 computers are supported" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Process aborted" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "www.garretra.se")
            Exit Sub
        End If


        ' sender is Object, so Tag is read late-bound; each of the four handled buttons needs a
        ' Tag set, since ToString on a missing Tag throws and nothing here catches it.
        Select Case sender.tag.ToString
#Region "uninstall"
            Case "Uninstall"
                NotifyIcon1.BalloonTipTitle = "MSI Network Installer Joiner"
                NotifyIcon1.BalloonTipText = "Uninstall started"
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                ' The balloon is shown before the empty-list check, so it appears even when the
                ' uninstall is then refused.
                NotifyIcon1.ShowBalloonTip(333333333)
                If UninstallcomputerListBox2ListBox1.Items.Count = 0 Then
                    MsgBox("No computers to " & sender.tag.ToString & " from" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Add computers in Step Two")
                    Exit Sub
                End If
                ' All four action buttons are disabled before any worker starts, so no second
                ' batch can be launched from them while this one runs.
                retriveusersButton1.Enabled = False
                InstallButton2.Enabled = False
                UninstallButton3.Enabled = False
                JoinButton3.Enabled = False
                ' The timer is set to 4000 ms and started before the workers are launched, in
                ' every mode.
                BackgroundTimer1.Interval = 4000
                BackgroundTimer1.Start()
                ' The mode fields are set before any startbackgroundworkers call; this branch
                ' leaves retriveusers as it was, while Install and join set it to False.
                install = False
                files = "uninstall"
                _join = False
                For Each comp In UninstallcomputerListBox2ListBox1.Items
                    startbackgroundworkers(comp)
                Next
#End Region
            Case "Install"
                NotifyIcon1.BalloonTipTitle = "MSI Network Installer Joiner"
                NotifyIcon1.BalloonTipText = "Install started"
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info

                NotifyIcon1.ShowBalloonTip(333333333)
                If computerListBox2.Items.Count = 0 Then
                    MsgBox("No computers to " & sender.tag.ToString & " on " & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Add computers in Step Two")
                    Exit Sub
                End If
                ' Form1_Load blanks this label, so Install is refused until something fills it
                ' with an application.
                If InstallingWithAppLabel.Text = "" Then
                    MsgBox("No application selected")
                    Exit Sub
                End If
                BackgroundTimer1.Interval = 4000
                BackgroundTimer1.Start()
                install = True
                _join = False
                retriveusers = False
                retriveusersButton1.Enabled = False
                InstallButton2.Enabled = False
                UninstallButton3.Enabled = False
                JoinButton3.Enabled = False
                Parameters = Nothing
                Parameters = InstallingWithLabel.Text
                ' With preconfig, the single package text from the label is used for every
                ' computer. Otherwise the loops run package by package over all computers, so 2
                ' packages and 3 computers give 6 calls, with files holding the current package at
                ' each call.
                If UsepreconfigCheckBox1.Checked = True Then
                    files = InstallingWithAppLabel.Text
                    For Each comp In computerListBox2.Items
                        startbackgroundworkers(comp)
                    Next
                Else

                    For Each msi As ListViewItem In MSIFilesListView1.Items
                        ' The item's text is the package path as chosen, braces and all.
                        files = msi.Text
                        For Each comp In computerListBox2.Items
                            startbackgroundworkers(comp)
                        Next
                    Next
                End If

            Case "retriveusers"
                NotifyIcon1.BalloonTipTitle = "MSI Network Installer Joiner"
                NotifyIcon1.BalloonTipText = "Retrieving started"
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.ShowBalloonTip(333333333)
                ' rebootcheckValue is only ever set to True here, never back to False, so an
                ' unticked box on a later run leaves an earlier True in place.
                If rebootCheckBox1.Checked = True Then
                    rebootcheckValue = True
                End If
                If retriveusersListBox1.Items.Count = 0 Then
                    MsgBox("No computers to " & sender.tag.ToString & " from" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Add computers in Step One")
                    Exit Sub
                End If
                retriveusersButton1.Enabled = False
                InstallButton2.Enabled = False
                UninstallButton3.Enabled = False
                JoinButton3.Enabled = False
                BackgroundTimer1.Interval = 4000
                BackgroundTimer1.Start()
                install = False
                retriveusers = True
                files = "retriveusers"
                _join = False
                For Each comp In retriveusersListBox1.Items
                    startbackgroundworkers(comp)
                Next

            Case "join"
                NotifyIcon1.BalloonTipTitle = "MSI Network Installer Joiner"
                NotifyIcon1.BalloonTipText = "Joining started"
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.ShowBalloonTip(333333333)
                ' Join needs all three domain fields filled; the check runs before the
                ' computer-list check and before any button is disabled.
                If domainTextBox1.Text = "" Or domainuserTextBox3.Text = "" Or domainpasswordTextBox4.Text = "" Then
                    MsgBox("Enter Domain, domain admin and domain admin password")
                    Exit Sub
                End If

                If joincompomterListBox1.Items.Count = 0 Then
                    MsgBox("No computers to " & sender.tag.ToString & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Add computers in Step One")
                    Exit Sub
                End If

                retriveusersButton1.Enabled = False
                InstallButton2.Enabled = False
                UninstallButton3.Enabled = False
                JoinButton3.Enabled = False
                BackgroundTimer1.Interval = 4000
                BackgroundTimer1.Start()
                install = False
                files = False
                retriveusers = False
                _join = True
                ' The domain name and admin credentials are copied from the text boxes into fields
                ' at click time, before the workers start.
                domain = domainTextBox1.Text
                domainuser = domainuserTextBox3.Text
                domainuserpassword = domainpasswordTextBox4.Text

                For Each comp In joincompomterListBox1.Items
                    startbackgroundworkers(comp)
                Next

        End Select

    End Sub

    ''' <summary>A click on the tray icon brings the main window back, normal size and in front.</summary>
    Private Sub NotifyIcon1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        Show()
        WindowState = FormWindowState.Normal
        Activate()
    End Sub

    ''' <summary>"Check for updates" loads the homepage again when there is a connection, as Form1_Load does.</summary>
    Private Sub checkforupdatesButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkforupdatesButton1.Click
        Try
            connstat = connstatus.CheckForInternetConnection
            If connstat Then
                WebBrowser1.ScriptErrorsSuppressed = True
                WebBrowser1.Navigate("garretra.wordpress.com")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>The donate picture opens the donation page as Expired does, the program kept running.</summary>
    Private Sub donatePictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles donatePictureBox1.Click
        Try
            Process.Start(New ProcessStartInfo("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID"))
        Catch ex As Exception
            MsgBox("Could not start a webbrowser " & ex.Message)
        End Try
    End Sub
#End Region

End Class
