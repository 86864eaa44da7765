Imports System.IO
Imports System.Reflection
Imports MsiNetworkInstaller_.My

''' <summary>
''' J1 tray icon, J2 unregistered limits, J3 computers, J5 preconfigs, J8 Save, J11 computer lists,
''' and the rules these rest on: clear buttons, parameter list, column sort.
''' </summary>
Public Class FormTests

    ''' <summary>
    ''' Presses the button and answers the modal file dialog with the package path, returning any
    ''' message box text. The answer always goes to MSIOpenFileDialog2, and ChooseFile acts only
    ''' when its name box is on the modal form, so a button that opened another dialog would leave
    ''' the test waiting.
    ''' </summary>
    Private Shared Function ChooseMsi(ByVal form As MsiNetworkInstaller_.MsiNetworkInstaller, ByVal button As Button, ByVal package As String) As String
        Return Answer(Sub() Press(button), ChooseFile(form.MSIOpenFileDialog2, package))
    End Function

    ''' <summary>
    ''' Reads a list box back through ToString so a whole list can be compared with a string array.
    ''' </summary>
    Private Shared Function Items(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray
    End Function

    <Fact>
    Public Sub TrayIconClick_BringsTheWindowBack()
        OnUi(Sub()
                 Dim form = Start()
                 form.WindowState = FormWindowState.Minimized
                 form.Hide()
                 ' NotifyIcon has no public member that raises a click, so its protected
                 ' OnMouseClick is invoked with one left click; the window, hidden while
                 ' minimized, must come back shown and Normal.
                 GetType(NotifyIcon).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.NotifyIcon1, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                 Assert.True(form.Visible)
                 Assert.Equal(FormWindowState.Normal, form.WindowState)
             End Sub)
    End Sub

    <Fact>
    Public Sub UnregisteredCopy_StopsAtSixComputersAndLocksTheListFiles()
        Computers({"PCA"})
        OnUi(Sub()
                 Dim form = Start()
                 ' In an unregistered copy these six list-file buttons start disabled, while the
                 ' two join-list file buttons stay enabled.
                 For Each locked As Button In {form.savecompButton1, form.loadcompButton1, form.Button1SaveCompsUNIN, form.Button1LoadCompsUNIN, form.Button1SavetoFile, form.Button1LoadFromFile}
                     Assert.False(locked.Enabled)
                 Next
                 Assert.True(form.joinsaveButton1.Enabled And form.loadjoinfileButton2.Enabled)
                 Assert.Equal("05", form.GenerateComboBox1.SelectedItem)

                 ChooseMsi(form, form.chooseMSIButton1, SamplePackage())
                 ' Six names, one over the limit of five; only PCA exists as a WMI computer, which
                 ' does not matter since the limit stops the job before any computer is reached.
                 form.addcomputerTextBox1.Text = "PCA" & vbCrLf & "PC2" & vbCrLf & "PC3" & vbCrLf & "PC4" & vbCrLf & "PC5" & vbCrLf & "PC6"
                 Press(form.AddComputerButton1)
                 Assert.StartsWith("Only 5 computers until a donation is received", Answer(Sub() Press(form.InstallButton2)))
                 ' Nothing may have started: no progress row, no background worker, and
                 ' JoinButton3, which RunJob watches as the all-finished signal, still enabled.
                 Assert.Equal(0, form.ProgressListView1.Items.Count)
                 Assert.Equal(0, form.runningbackgrounds.Items.Count)
                 Assert.True(form.JoinButton3.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub Computers_TypedOrGeneratedReachTheList()
        OnUi(Sub()
                 Dim form = Start()
                 Assert.Equal("Add at least one computer", Answer(Sub() Press(form.AddComputerUsersButton1)))
                 form.addcomputersTextBox1.Text = " PC1 " & vbCrLf & vbCrLf & "PC2"
                 form.GenerateComputersUSERSTextBox1.Text = "lab"
                 form.GenerateUsersComboBox1.SelectedItem = "03"
                 Press(form.GenerateUsercomputersButton3)
                 Press(form.AddComputerUsersButton1)
                 ' Typed lines are trimmed and blank lines dropped, then the generated names
                 ' follow: prefix lab with count 03 gives lab1 to lab3, unpadded.
                 Assert.Equal({"PC1", "PC2", "lab1", "lab2", "lab3"}, Items(form.retriveusersListBox1))
             End Sub)
    End Sub

    <Fact>
    Public Sub Preconfig_IsAddedListedEditedUsedDeletedAndKept()
        Computers({"PCA"})
        OnUi(Sub()
                 Dim form = Start()
                 Press(form.AddmypreconfigButton1)
                 ' With no package chosen the add reports on the status label, not in a message
                 ' box.
                 Assert.Equal("You havent added an install file", form.NewpreconfigstatusLabel40.Text)

                 Dim boxes As TextBox() = {form.PreconfigTextBox1, form.PreconfigTextBox2, form.PreconfigTextBox3, form.PreconfigTextBox4, form.PreconfigTextBox5}
                 ' Adds one preconfig: chooses the package, fills the five boxes with the name,
                 ' the box index and =1 (P gives P0=1 to P4=1), and presses add.
                 Dim add As Action(Of String, String) = Sub(package, name)
                                                            ChooseMsi(form, form.PreConfigMSIButton2, package)
                                                            For index As Integer = 0 To 4
                                                                boxes(index).Text = name & index & "=1"
                                                            Next
                                                            Press(form.AddmypreconfigButton1)
                                                        End Sub
                 ' Each SamplePackage call is a copy in a folder of its own, so the two paths
                 ' differ and make two preconfigs.
                 Dim first As String = SamplePackage()
                 Dim second As String = SamplePackage()
                 add(first, "P")
                 add(second, "Q")
                 ' PreconfigAppa holds only the first preconfig: its package path at index 0, then
                 ' its five parameters in box order.
                 Assert.Equal({first, "P0=1", "P1=1", "P2=1", "P3=1", "P4=1"}, MySettings.Default.PreconfigAppa.Cast(Of String).ToArray)
                 Assert.Equal({first, second}, form.PreconfigComboBox1.Items.Cast(Of String).ToArray)

                 form.PreconfigComboBox1.SelectedItem = first
                 Assert.Equal("P1=1", form.PreconfigSavesTextBox2.Text)
                 form.PreconfigSavesTextBox2.Text = "P1=2"
                 Press(form.SaveConfigsButton1)
                 ' The second saves box shows parameter 1, which sits at index 2 of the setting
                 ' because the path comes first.
                 Assert.Equal("P1=2", MySettings.Default.PreconfigAppa(2))

                 form.UsepreconfigCheckBox1.Checked = True
                 ' Setting the item already selected raises no change, so the selection moves away
                 ' and back to make the ticked box load the first preconfig.
                 form.PreconfigComboBox1.SelectedItem = second
                 form.PreconfigComboBox1.SelectedItem = first
                 Assert.Equal(first & " ", form.InstallingWithAppLabel.Text)
                 ' The app label is the path plus a space; the parameters label joins the five
                 ' with single spaces and carries the edit P1=2.
                 Assert.Equal("P0=1 P1=2 P2=1 P3=1 P4=1", form.InstallingWithLabel.Text)
                 form.addcomputerTextBox1.Text = "PCA"
                 Press(form.AddComputerButton1)
                 RunJob(form, form.InstallButton2)
                 Assert.StartsWith("0  The installation completed successfully.", Row(form.ProgressListView1, "PCA")(4))

                 form.TabControl1.SelectedTab = form.TabPage4
                 ' Deleting the first preconfig empties PreconfigAppa and leaves only the second
                 ' in the combo box.
                 Press(form.DeleteConfigButton2)
                 Assert.Equal(0, MySettings.Default.PreconfigAppa.Count)
                 Assert.Equal({second}, form.PreconfigComboBox1.Items.Cast(Of String).ToArray)
                 ' Adding first again, under R, fills PreconfigAppa anew (R0=1 at index 1, after
                 ' the path) and selects it, loading the saves boxes.
                 add(first, "R")
                 Assert.Equal("R0=1", MySettings.Default.PreconfigAppa(1))
                 Assert.Equal(first, form.PreconfigComboBox1.SelectedItem)
                 Assert.Equal("R1=1", form.PreconfigSavesTextBox2.Text)
                 Dim third As String = SamplePackage()
                 add(third, "S")
                 ' The third preconfig is taken into the install lists: its path with a trailing
                 ' space is the last MSI file, its five parameters the last five entries.
                 Assert.Equal(third & " ", form.MSIFilesListView1.Items.Cast(Of ListViewItem).Last.Text)
                 Assert.Equal({"S0=1", "S1=1", "S2=1", "S3=1", "S4=1"}, Items(form.ParametersListBox1).Skip(form.ParametersListBox1.Items.Count - 5))
                 form.Close()

                 ' Reload reads the saved settings back, so a new window lists all three; first
                 ' comes before second though it was re-added later, so the order follows where
                 ' each is stored, not when it was added.
                 MySettings.Default.Reload()
                 Assert.Equal({first, second, third}, Start().PreconfigComboBox1.Items.Cast(Of String).ToArray)
             End Sub)
    End Sub

    <Fact>
    Public Sub JoinSave_KeepsOnlyTheTickedFields()
        OnUi(Sub()
                 Dim form = Start()
                 form.domainTextBox1.Text = "CORP"
                 form.domainuserTextBox3.Text = "CORP\joiner"
                 form.domainpasswordTextBox4.Text = "Join1"
                 form.savedomainCheckBox1.Checked = True
                 form.savedomainuserCheckBox1.Checked = False
                 form.savedomainpasswordCheckBox1.Checked = True
                 Press(form.SaveJoindomainButton3)
                 MySettings.Default.Reload()
                 ' Only the unticked user field is saved empty; Reload makes the check read what
                 ' was written, not what the form holds.
                 Assert.Equal({"CORP", "", "Join1"}, {MySettings.Default.domain, MySettings.Default.domainuser, MySettings.Default.domainpassword})
             End Sub)
    End Sub

    <Fact>
    Public Sub JoinList_IsSavedToAFileAndLoadedBack()
        OnUi(Sub()
                 Dim form = Start()
                 Dim file As String = Path.Combine(NewFolder(), "computers.txt")
                 form.JoinTextBox1.Text = "PC1" & vbCrLf & "PC2"
                 Press(form.addtojoinButton5)
                 ' Null means no message box; saving through SaveFileDialog1 writes one computer
                 ' per line.
                 Assert.Null(Answer(Sub() Press(form.joinsaveButton1), ChooseFile(form.SaveFileDialog1, file)))
                 Assert.Equal({"PC1", "PC2"}, IO.File.ReadAllLines(file))
                 Press(form.ClearjoinButton7)
                 Assert.Empty(form.joincompomterListBox1.Items)
                 ' Loading answers the separate OpenFilecomputers dialog with the same file and
                 ' must refill the cleared list in order.
                 Assert.Null(Answer(Sub() Press(form.loadjoinfileButton2), ChooseFile(form.OpenFilecomputers, file)))
                 Assert.Equal({"PC1", "PC2"}, Items(form.joincompomterListBox1))
             End Sub)
    End Sub

    <Fact>
    Public Sub ClearButtons_EmptyOnlyTheirOwnList()
        OnUi(Sub()
                 Dim form = Start()
                 ' The four arrays run in parallel: index i of each belongs to the same list,
                 ' clear button, log and log clear button.
                 Dim lists As ListBox() = {form.computerListBox2, form.UninstallcomputerListBox2ListBox1, form.retriveusersListBox1, form.joincompomterListBox1}
                 Dim clears As Button() = {form.RensaButton1, form.UninstallRensaButton1, form.retriveusersClearComp, form.ClearjoinButton7}
                 Dim logs As ListView() = {form.ProgressListView1, form.UninstallListView1, form.retriveusersListView1, form.JoinListView1}
                 Dim clearLogs As Button() = {form.ClearINstalllogButton1, form.ClearUninstalllogButton1Button1, form.retriveusersCLEARLOGButton4, form.clerjoinlogButton6}
                 For index As Integer = 0 To 3
                     lists(index).Items.Add("PC" & index)
                     logs(index).Items.Add("PC" & index)
                 Next
                 form.InstalledAppsListView1.Items.Add("App")
                 For index As Integer = 0 To 3
                     Press(clears(index))
                     Press(clearLogs(index))
                     ' Each round empties exactly one more pair: after round i, 3 - i lists and 3
                     ' - i logs still hold items, so no button reaches another list.
                     Assert.Equal(3 - index, lists.Count(Function(l) l.Items.Count > 0))
                     Assert.Equal(3 - index, logs.Count(Function(l) l.Items.Count > 0))
                     Assert.Equal(0, lists(index).Items.Count + logs(index).Items.Count)
                 Next
                 ' None of the eight clear buttons touches the installed-apps list; only
                 ' ClearApplications empties it.
                 Assert.Equal(1, form.InstalledAppsListView1.Items.Count)
                 Press(form.ClearApplications)
                 Assert.Equal(0, form.InstalledAppsListView1.Items.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub Parameters_BuildTheCommandLineAndTheInstallChecksItsInput()
        OnUi(Sub()
                 Dim form = Start()
                 ChooseMsi(form, form.chooseMSIButton1, SamplePackage())
                 Assert.Equal("Type a parameter", Answer(Sub() Press(form.AddparametersButton1)))
                 For Each parameter As String In {"REBOOT=ReallySuppress", "ALLUSERS=1"}
                     form.parametersTextBox1.Text = parameter
                     Press(form.AddparametersButton1)
                 Next
                 Assert.Equal({"REBOOT=ReallySuppress", "ALLUSERS=1"}, Items(form.ParametersListBox1))
                 ' Each parameter is added to the label with a leading space, hence the space at
                 ' its start.
                 Assert.Equal(" REBOOT=ReallySuppress ALLUSERS=1", form.InstallingWithLabel.Text)

                 form.addcomputerTextBox1.Text = "PCA"
                 Press(form.AddComputerButton1)
                 Press(form.RensaButton1)
                 Assert.StartsWith("No computers to Install on", Answer(Sub() Press(form.InstallButton2)))
                 ' The text box still holds PCA, so this refills the list and the next install
                 ' lacks only the application cleared below.
                 Press(form.AddComputerButton1)
                 Press(form.ClearSelectedparametersButton1)
                 ' ClearSelectedparametersButton1 empties both the parameters list and the MSI
                 ' files list.
                 Assert.Equal(0, form.ParametersListBox1.Items.Count + form.MSIFilesListView1.Items.Count)
                 Assert.Equal("No application selected", Answer(Sub() Press(form.InstallButton2)))
             End Sub)
    End Sub

    <Fact>
    Public Sub ColumnClick_SortsByThatColumnAndTogglesTheOrder()
        OnUi(Sub()
                 Dim form = Start()
                 form.TabControl1.SelectedTab = form.TabPage2
                 ' Texts B, A, C with column 1 values 2, 3, 1, so the two columns sort
                 ' differently.
                 For Each product As String() In {({"B", "2"}), ({"A", "3"}), ({"C", "1"})}
                     form.InstalledAppsListView1.Items.Add(New ListViewItem(product))
                 Next
                 ' ColumnClick is raised through the protected OnColumnClick, since no public
                 ' member does it.
                 Dim clickColumn As Action(Of Integer) = Sub(column) GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.InstalledAppsListView1, {New ColumnClickEventArgs(column)})
                 Dim order As Func(Of String) = Function() String.Join("", form.InstalledAppsListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                 clickColumn(1)
                 ' The first click sorts column 1 ascending (1, 2, 3 gives C, B, A); a second
                 ' click on it reverses this to A, B, C.
                 Assert.Equal("CBA", order())
                 clickColumn(1)
                 Assert.Equal("ABC", order())
                 clickColumn(0)
                 ' Moving to column 0 gives A, B, C, ascending by text.
                 Assert.Equal("ABC", order())
             End Sub)
    End Sub
End Class
