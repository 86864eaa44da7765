Imports System.IO

''' <summary>J4 install, J6 installed applications, J7 uninstall, J8 join, J9 logged-on users, J10 connection options.</summary>
Public Class WmiTests
    ''' <summary>
    ''' Product code the sample package registers. The install assertions build the expected
    ''' "Product=" line from it. The other package's code differs only in its last two characters.
    ''' </summary>
    Private Const Code As String = "{3D5C9A40-7F1E-4B6A-9C21-5E8F0A6B7C11}"

    ''' <summary>
    ''' Builds one computer's description for Computers: the name first, then the user and password
    ''' lines that every fake computer shares, then any extra lines such as products, a logged-on
    ''' user, a domain or a reboot counter.
    ''' </summary>
    Private Shared Function Pc(ByVal name As String, ParamArray lines As String()) As String()
        Return {name, "User=LAB\admin", "Password=Secret1"}.Concat(lines).ToArray
    End Function

    ''' <summary>
    ''' Presses the choose button while Answer feeds the given path to the open-file dialog, and
    ''' returns what Answer reports. Callers that assert on it expect Nothing.
    ''' </summary>
    Private Shared Function ChooseMsi(ByVal form As MsiNetworkInstaller_.MsiNetworkInstaller, ByVal package As String) As String
        Return Answer(Sub() Press(form.chooseMSIButton1), ChooseFile(form.MSIOpenFileDialog2, package))
    End Function

    ''' <summary>
    ''' Five computers at once, the unregistered copy's limit, four of them missing so that their
    ''' balloons pile up, installed over a few times; a run that freezes is ended by the watchdog.
    ''' </summary>
    <Fact>
    Public Sub Install_RunsOnEveryComputerAndReportsEach()
        ' Only PCA is described, so the four ghost names added below have no entry, and every
        ' connection to them fails with the RPC error.
        Computers(Pc("PCA"))
        Dim ghosts As String() = {"GHOST1", "GHOST2", "GHOST3", "GHOST4"}
        ' Fires once after 180000 ms, three minutes, and never repeats because the period is
        ' Infinite. Disposing it at End Using cancels it when the test finishes in time.
        Using watchdog As New Threading.Timer(Sub() Environment.FailFast("Install on five computers froze"), Nothing, 180000, Threading.Timeout.Infinite)
            OnUi(Sub()
                     Dim form = Start()
                     Dim package As String = SamplePackage()
                     Assert.Null(ChooseMsi(form, package))
                     Assert.Equal(package, form.InstallingWithAppLabel.Text)
                     ' All five names go into one text box, separated by CRLF, so
                     ' AddComputerButton1 has to split them into five rows.
                     form.addcomputerTextBox1.Text = "PCA" & vbCrLf & String.Join(vbCrLf, ghosts)
                     Press(form.AddComputerButton1)
                     ' Four rounds, with the log cleared before each one, check that each run
                     ' rebuilds its rows and that installing over an existing product still
                     ' reports success.
                     For round As Integer = 1 To 4
                         Press(form.ClearINstalllogButton1)
                         Assert.Null(RunJob(form, form.InstallButton2))
                         ' Row returns the named computer's cells in order: name, connect step,
                         ' connect result, action, message. The success message has two spaces
                         ' after the code 0.
                         Assert.Equal({"PCA", "connecting", "Connected", "Installing", "0  The installation completed successfully. Installation report on PCA"}, Row(form.ProgressListView1, "PCA"))
                         For Each ghost As String In ghosts
                             Assert.Equal({ghost, "connecting", "Connect Error", "Failed", "The RPC server is unavailable. " & ghost}, Row(form.ProgressListView1, ghost))
                         Next
                         ' Row colour carries the outcome: green for PCA, the only reachable
                         ' computer, and red for each ghost.
                         Assert.All(form.ProgressListView1.Items.Cast(Of ListViewItem), Sub(i) Assert.Equal(If(i.Text = "PCA", Color.Green, Color.Red), i.ForeColor))
                         ' No background job may still be listed once RunJob returns, so each
                         ' round starts with nothing running.
                         Assert.Equal(0, form.runningbackgrounds.Items.Count)
                     Next
                     ' The product line holds name, version, code, source folder and package path,
                     ' separated by bars. The folder is the package path passed through
                     ' GetDirectoryName.
                     Assert.Contains("Product=Sample Tool|1.2.3|" & Code & "|" & Path.GetDirectoryName(package) & "|" & package, Computer("PCA"))
                     ' Checked only after the last round, so the balloon text is the one left by
                     ' the final run.
                     Assert.Equal("All processes finished", form.NotifyIcon1.BalloonTipText)
                 End Sub)
        End Using
    End Sub

    ''' <summary>A package picked by hand from a folder named with braces, and a preset's package left in the list.</summary>
    <Fact>
    Public Sub Install_OfTwoListedPackages_PutsEachOnTheComputer()
        Computers(Pc("PCA"))
        OnUi(Sub()
                 Dim form = Start()
                 ' Braces in the folder name check that the path travels intact into the product
                 ' line asserted for the other package.
                 Dim other As String = OtherPackage(Directory.CreateDirectory(Path.Combine(NewFolder(), "{5E6F7A8B}")).FullName)
                 Dim package As String = SamplePackage()
                 ChooseMsi(form, other)
                 ' The preset's package is picked through the same dialog via PreConfigMSIButton2.
                 ' UsepreconfigCheckBox1 is checked only around AddmypreconfigButton1, so the
                 ' package stays in the list after the box is cleared.
                 Answer(Sub() Press(form.PreConfigMSIButton2), ChooseFile(form.MSIOpenFileDialog2, package))
                 form.UsepreconfigCheckBox1.Checked = True
                 Press(form.AddmypreconfigButton1)
                 form.UsepreconfigCheckBox1.Checked = False
                 form.addcomputerTextBox1.Text = "PCA"
                 Press(form.AddComputerButton1)
                 Assert.Null(RunJob(form, form.InstallButton2))
                 ' One computer with two listed packages gives two rows, one per package.
                 Assert.Equal(2, form.ProgressListView1.Items.Count)
                 Assert.All(form.ProgressListView1.Items.Cast(Of ListViewItem), Sub(i) Assert.Equal(Color.Green, i.ForeColor))
                 Assert.Contains("Product=Other Tool|1.2.3|{3D5C9A40-7F1E-4B6A-9C21-5E8F0A6B7C22}|" & Path.GetDirectoryName(other) & "|" & other, Computer("PCA"))
                 Assert.Contains("Product=Sample Tool|1.2.3|" & Code & "|" & Path.GetDirectoryName(package) & "|" & package, Computer("PCA"))
                 ' The preset saved above is deleted with TabPage4 selected. Nothing is asserted
                 ' about the result.
                 form.TabControl1.SelectedTab = form.TabPage4
                 Press(form.DeleteConfigButton2)
             End Sub)
    End Sub

    <Fact>
    Public Sub Install_OfAPackageThatIsGone_Gives1619InRed()
        Computers(Pc("PCA"))
        OnUi(Sub()
                 Dim form = Start()
                 Dim package As String = SamplePackage()
                 ChooseMsi(form, package)
                 ' The path was already chosen, so the form still holds it and the failure comes
                 ' from the install itself: 1619 in the message cell, a red row, and no product
                 ' written to PCA.
                 File.Delete(package)
                 form.addcomputerTextBox1.Text = "PCA"
                 Press(form.AddComputerButton1)
                 RunJob(form, form.InstallButton2)
                 Dim item As ListViewItem = form.ProgressListView1.Items(0)
                 Assert.StartsWith("1619 This installation package could not be opened.", item.SubItems(4).Text)
                 Assert.Equal(Color.Red, item.ForeColor)
                 Assert.DoesNotContain(Computer("PCA"), Function(line) line.StartsWith("Product="))
             End Sub)
    End Sub

    <Fact>
    Public Sub InstalledApplications_ListsEveryProductOrSaysCouldNotConnect()
        ' PCA has two products, one whose source folder is a UNC path. PCB gets 2000 generated
        ' products, numbered 1 to 2000, to check that a long list loads in full.
        Computers(Pc("PCA", "Product=Lab Notes|2.4|{AAAA}|\\server\apps\|C:\Windows\Installer\1.msi", "Product=Sample Tool|1.2.3|" & Code & "|C:\p\|C:\p\s.msi"),
                  Pc("PCB", Enumerable.Range(1, 2000).Select(Function(n) "Product=App " & n & "|1.0|{" & n & "}|C:\p\|C:\p\" & n & ".msi").ToArray))
        OnUi(Sub()
                 Dim form = Start()
                 form.RetreiveTextBox1.Text = "PCA"
                 Press(form.RetreiveButton1)
                 ' Pump keeps the message loop running until RetreiveButton1 is enabled again,
                 ' which the test takes as the end of the fetch.
                 Pump(Function() form.RetreiveButton1.Enabled)
                 ' Each row is flattened to its subitem texts joined by bars. That is the stored
                 ' product line without its "Product=" prefix, so the expected rows equal the
                 ' stored fields in order.
                 Dim rows = form.InstalledAppsListView1.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray
                 Assert.Equal({"Lab Notes|2.4|{AAAA}|\\server\apps\|C:\Windows\Installer\1.msi", "Sample Tool|1.2.3|" & Code & "|C:\p\|C:\p\s.msi"}, rows)

                 ' Clearing between queries means each assertion sees only one computer's rows.
                 Press(form.ClearApplications)
                 ' GHOST has no description. Instead of products, the list gets rows whose texts
                 ' include both the RPC error and "Could not connect".
                 form.RetreiveTextBox1.Text = "GHOST"
                 Press(form.RetreiveButton1)
                 Pump(Function() form.RetreiveButton1.Enabled)
                 Dim texts = form.InstalledAppsListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
                 Assert.Contains("The RPC server is unavailable.", texts)
                 Assert.Contains("Could not connect", texts)

                 Press(form.ClearApplications)
                 form.RetreiveTextBox1.Text = "PCB"
                 Press(form.RetreiveButton1)
                 Pump(Function() form.RetreiveButton1.Enabled)
                 ' An exact count of 2000, so rows left over from an earlier query would fail it.
                 Assert.Equal(2000, form.InstalledAppsListView1.Items.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub Uninstall_RemovesTheSelectedProductWhereItIs()
        Computers(Pc("PCA", "Product=Sample Tool|1.2.3|" & Code & "|C:\p\|C:\p\s.msi"), Pc("PCB"))
        OnUi(Sub()
                 Dim form = Start()
                 form.RetreiveTextBox1.Text = "PCA"
                 Press(form.RetreiveButton1)
                 Pump(Function() form.RetreiveButton1.Enabled)
                 ' Single fails the test unless the product is listed exactly once.
                 form.InstalledAppsListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Sample Tool").Selected = True
                 Press(form.UninstallButton1)
                 ' Pressing uninstall moves to the third tab (index 2) and shows the selected
                 ' product's name.
                 Assert.Equal(2, form.TabControl1.SelectedIndex)
                 Assert.Equal("Sample Tool", form.SelectedAppLabel8.Text)
                 ' AppendText keeps the computer already in the box and adds PCB on a new line, so
                 ' both get rows.
                 form.addUninstallcomputerTextBox1.AppendText(vbCrLf & "PCB")
                 Press(form.addUninstallComputersButton2)
                 Assert.Null(RunJob(form, form.UninstallButton3))

                 Assert.Equal({"PCA", "connecting", "Connected", "Uninstalling", "0 The Uninstallation completed successfully. PCA"}, Row(form.UninstallListView1, "PCA"))
                 Assert.DoesNotContain(Computer("PCA"), Function(line) line.StartsWith("Product="))
                 ' PCB exists but lacks the product, so its uninstall reports not found in red,
                 ' while PCA's product line is removed.
                 Assert.Equal("Not found Management Exception on PCB", Row(form.UninstallListView1, "PCB")(4))
                 Assert.Equal(Color.Red, form.UninstallListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "PCB").ForeColor)
             End Sub)
    End Sub

    <Fact>
    Public Sub RetrieveUsers_ShowsWhoIsLoggedOnAndRestartsIdleOnRequest()
        ' PCA has a logged-on user. PCB has none and a reboot counter starting at 0, which each
        ' restart raises by one.
        Computers(Pc("PCA", "UserName=LAB\alice"), Pc("PCB", "Reboots=0"))
        OnUi(Sub()
                 Dim form = Start()
                 form.addcomputersTextBox1.Text = "PCA" & vbCrLf & "PCB"
                 Press(form.AddComputerUsersButton1)
                 Assert.Null(RunJob(form, form.retriveusersButton1))
                 Assert.Equal({"PCA", "connecting", "Connected", "Fetching", "LAB\alice"}, Row(form.retriveusersListView1, "PCA"))
                 Assert.Equal("No one is logged in", Row(form.retriveusersListView1, "PCB")(4))
                 ' Without rebootCheckBox1 the idle computer is only reported, and its counter
                 ' stays at 0.
                 Assert.Contains("Reboots=0", Computer("PCB"))

                 Press(form.retriveusersCLEARLOGButton4)
                 form.rebootCheckBox1.Checked = True
                 RunJob(form, form.retriveusersButton1)
                 ' With the box checked, only the idle computer restarts: PCB's counter goes from
                 ' 0 to 1, while PCA still shows its user.
                 Assert.Equal("No one is logged in so computer was rebooted. 0", Row(form.retriveusersListView1, "PCB")(4))
                 Assert.Equal("LAB\alice", Row(form.retriveusersListView1, "PCA")(4))
                 Assert.Contains("Reboots=1", Computer("PCB"))
             End Sub)
    End Sub

    <Fact>
    Public Sub ConnectionOptions_SendTheUserAndPasswordToEveryCall()
        Computers(Pc("PCA", "UserName=LAB\alice"))
        OnUi(Sub()
                 Dim form = Start()
                 ' Impersonation off and the user name on make the typed credentials apply.
                 ' UseAuthButton1 then stores them.
                 form.UseImpersonateCheckBox2.Checked = False
                 form.UseUsernameCheckBox1.Checked = True
                 form.usernameTextBox1.Text = "LAB\admin"
                 form.passwordTextBox2.Text = "wrong"
                 form.saveusername.Checked = True
                 form.savepassword.Checked = False
                 Press(form.UseAuthButton1)
                 ' saveusername checked puts the name into settings. savepassword unchecked leaves
                 ' the stored password empty.
                 Assert.Equal("LAB\admin", MsiNetworkInstaller_.My.MySettings.Default._username)
                 Assert.Equal("", MsiNetworkInstaller_.My.MySettings.Default._password)
                 form.addcomputersTextBox1.Text = "PCA"
                 Press(form.AddComputerUsersButton1)
                 RunJob(form, form.retriveusersButton1)
                 ' The wrong password fails at connection with "Access is denied", in the same
                 ' five-cell layout as other connect errors.
                 Assert.Equal({"PCA", "connecting", "Connect Error", "Failed", "Access is denied. PCA"}, Row(form.retriveusersListView1, "PCA"))

                 Press(form.retriveusersCLEARLOGButton4)
                 ' Storing the correct password with UseAuthButton1 is enough for the next query
                 ' on the same computer to succeed.
                 form.passwordTextBox2.Text = "Secret1"
                 Press(form.UseAuthButton1)
                 RunJob(form, form.retriveusersButton1)
                 Assert.Equal("LAB\alice", Row(form.retriveusersListView1, "PCA")(4))
             End Sub)
    End Sub

    <Fact>
    Public Sub Join_WritesTheDomainAndRestartsOrAsksForAUser()
        ' PCA starts in WORKGROUP with no restarts, so the assertions below can tell a join that
        ' changed nothing from one that wrote the domain and restarted.
        Computers(Pc("PCA", "Domain=WORKGROUP", "Reboots=0"))
        OnUi(Sub()
                 Dim form = Start()
                 form.domainTextBox1.Text = "CORP"
                 form.domainuserTextBox3.Text = "CORP\joiner"
                 form.domainpasswordTextBox4.Text = "Join1"
                 form.JoinTextBox1.Text = "PCA"
                 Press(form.addtojoinButton5)
                 ' The first join runs without stored connection credentials. It fails with the
                 ' message asking for a user name and password, the row turns red, and the domain
                 ' stays WORKGROUP.
                 RunJob(form, form.JoinButton3)
                 Dim item As ListViewItem = form.JoinListView1.Items(0)
                 Assert.Equal("  Are you having 'Use logged on user' in Connection options tab? You must enter username & password.", item.SubItems(4).Text)
                 Assert.Equal(Color.Red, item.ForeColor)
                 Assert.Contains("Domain=WORKGROUP", Computer("PCA"))

                 Press(form.clerjoinlogButton6)
                 ' With impersonation off and credentials stored, the same join succeeds: code 0,
                 ' the domain becomes CORP, and the counter goes from 0 to 1.
                 form.UseImpersonateCheckBox2.Checked = False
                 form.usernameTextBox1.Text = "LAB\admin"
                 form.passwordTextBox2.Text = "Secret1"
                 Press(form.UseAuthButton1)
                 RunJob(form, form.JoinButton3)
                 Assert.Equal({"PCA", "connecting", "Connected", "Joining", "0  Success joining computer to the domain. Restarted Joining report on PCA"}, Row(form.JoinListView1, "PCA"))
                 ' Green marks the successful join, matching the colour rule used by the install
                 ' rows.
                 Assert.Equal(Color.Green, form.JoinListView1.Items(0).ForeColor)
                 Assert.Contains("Domain=CORP", Computer("PCA"))
                 Assert.Contains("Reboots=1", Computer("PCA"))
             End Sub)
    End Sub
End Class
