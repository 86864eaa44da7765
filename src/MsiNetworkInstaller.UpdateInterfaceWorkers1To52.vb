' Runs one remote job per computer on 52 BackgroundWorker components and records each outcome as a
' row in one of the form's ListViews. Every DoWork handler passes its event arguments and a slot
' number to uppdateraInterface. That method reads the shared fields install, retriveusers and
' _join to choose both the target list and the job: join a domain, list users, install or
' uninstall, after a connect check through ConnWMIClass.vilkenpc. The slot number matters only to
' installs, where it selects the worker's entry in workerfiles. Rows and balloons are changed on
' the form's thread through Invoke, and the RunWorkerCompleted handlers remove the worker's entry
' from RunningBackgroundslistview once it ends. Every worker reads the mode fields when it starts,
' so they have to stay unchanged while a batch runs, or later rows go to a different list and job.
Imports System.Management
Imports System.ComponentModel

Partial Public Class MsiNetworkInstaller
    Inherits Form

    ''' <summary>
    ''' Builds the result row for one computer, named by e.Argument, and runs the chosen action
    ''' against it on the worker's thread. Each change to the row and the balloon is handed to the
    ''' form's thread through Invoke: Mono's controls break when several workers change them at once.
    ''' e.Argument must not be Nothing, because its ToString is
    ''' called before anything else. An exception after the row is made puts its message in the row
    ''' in red; one before that ends the worker, and BackgroundWorker passes it to
    ''' RunWorkerCompleted in e.Error.
    ''' </summary>
    Private Sub uppdateraInterface(ByVal e As System.ComponentModel.DoWorkEventArgs, ByVal removeat As Integer)

        ' Holds the connect text from ConnWMIClass.vilkenpc. It decides between the action
        ' branches and the connect-failure branch, and in the failure branch it fills the last
        ' column and the balloon text.
        Dim status As String
        ' lvi is set inside a lambda that runs on the form's thread and is read by the lambdas
        ' that follow. This works because Invoke waits for its delegate to finish, so lvi already
        ' holds the new row when the next Invoke uses it. With BeginInvoke, a later call could
        ' still see Nothing.
        Dim lvi As ListViewItem
        Dim lvs As ListViewItem.ListViewSubItem
        ' After the tests below, AllListViews refers to one of the form's own lists, so items
        ' added through it appear on screen in that list.
        Dim AllListViews As New ListView
        ' Set by whichever action branch runs. The balloon lambda reads it when the delegate runs
        ' on the form's thread, which happens before Invoke returns.
        Dim actionStatus As String

        'Fill the speceific listview
        If install Then
            ' install is either True or False, so exactly one of the first two assignments runs,
            ' and AllListViews points at ProgressListView1 or UninstallListView1 before the mode
            ' tests below.
            AllListViews = ProgressListView1
        End If
        If Not install Then
            AllListViews = UninstallListView1
        End If
        ' The later tests overwrite the earlier choice, so _join wins over retriveusers and both
        ' win over install. For example, install = True, retriveusers = True and _join = True
        ' gives JoinListView1. The action branches test _join first and retriveusers second, so
        ' the row lands in the list that matches the job that actually runs.
        If retriveusers Then
            AllListViews = retriveusersListView1
        End If
        If _join Then
            AllListViews = JoinListView1
        End If

        ' One variable carries the result of join, user list, install and uninstall alike.
        actionStatus = Nothing


        ' The item text is the computer name, and each SubItems.Add appends the next column. The
        ' columns therefore follow the order of the Add calls: "connecting", the connect result,
        ' the action name, then the result text. Every branch adds exactly four sub-items, so the
        ' rows line up.
        Invoke(New MethodInvoker(Sub() lvi = AllListViews.Items.Add(e.Argument.ToString)))
        'Add status to current listview
        Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add("connecting")))

        ' The Try covers the connect call and the action, but not the two Invoke calls above that
        ' create the row and its "connecting" column.
        Try
            'Code to connect

            status = ConnWMIClass.vilkenpc(e.Argument.ToString, _Impersonate, _username, _password)
            ' Any status that contains "Connected" anywhere counts as connected, and the match is
            ' case-sensitive. Every other text, including an empty string, is treated as a failed
            ' connection and shown in the row and in a balloon. status must not be Nothing, or the
            ' Contains call throws.
            If status.Contains("Connected") Then
                'Write if connected
                Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add("Connected")))

                'Join
                If _join Then
                    'Status
                    Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add("Joining")))

                    'Call Class
                    actionStatus = join.join_local_domain(e.Argument.ToString, domain, domainuser, domainuserpassword, _username, _password)
                    ' Only this exact text, including its two leading spaces, turns the row red. Any
                    ' other value from join.join_local_domain turns it green, and a join never raises a balloon. If
                    ' the message in join.join_local_domain changes, this literal has to change with it.
                    If actionStatus = "  Are you having 'Use logged on user' in Connection options tab? You must enter username & password." Then
                        ' The message goes in the result column, so a failed join still fills the
                        ' same columns as a successful one.
                        Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add(actionStatus)))
                        Invoke(New MethodInvoker(Sub() lvi.ForeColor = Color.Red))

                    Else
                        ' In Visual Basic, comparing a Nothing string with "=" treats it as an
                        ' empty string. A Nothing result from join.join_local_domain therefore
                        ' compares unequal to the message and lands here in green without
                        ' throwing, unlike the StartsWith test used for installs.
                        Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add(actionStatus)))
                        Invoke(New MethodInvoker(Sub() lvi.ForeColor = Color.Green))
                    End If
                    ' Leaving here stops the install and uninstall steps from running in join mode.
                    Exit Sub

                End If
                'Retrive users list
                If retriveusers Then
                    'Status
                    Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add("Fetching")))

                    'Call Class
                    actionStatus = UserListClass2.vilkenpcLoggedOnUser(e.Argument.ToString, files, Parameters, _Impersonate, _username, _password)
                    'Write status
                    Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add(actionStatus)))
                    'Update color
                    Invoke(New MethodInvoker(Sub() lvi.ForeColor = Color.Green))

                    ' Returning here means a user list run skips the install and uninstall code
                    ' and the "0" success test. The text from vilkenpcLoggedOnUser is shown as it
                    ' is, and the row is green whatever that text says.
                    Exit Sub
                End If


                'If Install is choosen

                'If we choose to install
                If install Then
                    'Status
                    Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add("Installing")))

                    'Call Class
                    actionStatus = InstallClass2.vilkenpcInstall(e.Argument.ToString, workerfiles("BackgroundWorker" & removeat + 1), Parameters, _Impersonate, _username, _password)

                ElseIf Not install Then


                    'Status
                    Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add("Uninstalling")))

                    'Call Class
                    actionStatus = UninstallClass.vilkenpcUninstall(e.Argument.ToString, removestring, AppToRemove, version_, _Impersonate, _username, _password)

                End If
                'Write status
                If actionStatus.StartsWith("0") Then
                    ' The test above treats any result that starts with "0" as success. For example,
                    ' "0" and "0 done" go green, while "5" or "error" go red with a balloon. A result
                    ' that starts with "05" also counts as success. actionStatus must not be Nothing
                    ' here, or StartsWith throws.
                    Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add(actionStatus)))
                    ' A success ends with a green row and no balloon, and nothing else runs before
                    ' the method returns.
                    Invoke(New MethodInvoker(Sub() lvi.ForeColor = Color.Green))
                Else
                    ' A failed action keeps its own text in the result column, so the red row and
                    ' the balloon below show the same words.
                    Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add(actionStatus)))
                    Invoke(New MethodInvoker(Sub() lvi.ForeColor = Color.Red))


                    ' Every worker shares this one NotifyIcon. Its title, text and icon are set and the
                    ' balloon shown in one call on the form's thread, so a later failure's balloon
                    ' replaces this one.
                    Invoke(New MethodInvoker(Sub()
                        ' The connect-failure balloon below uses the same title, so the title
                        ' alone does not tell the two cases apart; only the text differs.
                        NotifyIcon1.BalloonTipTitle = "MSI Network Installer Joiner"
                        ' For a computer named "PC01" and a result of "5", the text reads "An
                        ' error accoured on PC01 5", with a single space between the name and the
                        ' result.
                        NotifyIcon1.BalloonTipText = "An error accoured on " & e.Argument & " " & actionStatus
                        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Warning
                        ' The argument is a timeout in milliseconds: 55555 asks for about 55.6
                        ' seconds, while the connect-failure balloon asks for 1024, about one
                        ' second.
                        NotifyIcon1.ShowBalloonTip(55555)
                    End Sub))
                End If

            Else
                'If Computer is not Connected.......

                Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add("Connect Error")))

                ' Together with "Connect Error" above, "Failed" fills the connect-result and
                ' action-name columns. The raw status then lands in the same result column that
                ' the action text uses on success.
                Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add("Failed")))
                ' status is shown as returned; an empty string leaves the result column blank,
                ' though the row still turns red.
                Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add(status)))
                Invoke(New MethodInvoker(Sub() lvi.ForeColor = Color.Red))

                ' This uses the same shared NotifyIcon as the action-failure balloon, so whichever
                ' worker's Invoke runs last decides the text that stays visible.
                Invoke(New MethodInvoker(Sub()
                    NotifyIcon1.BalloonTipTitle = "MSI Network Installer Joiner"
                    NotifyIcon1.BalloonTipText = "An error occured while connecting to " & e.Argument & " " & status
                    NotifyIcon1.BalloonTipIcon = ToolTipIcon.Warning
                    NotifyIcon1.ShowBalloonTip(1024)
                End Sub))
            End If
        Catch ex As Exception
            ' A failure that the called class does not turn into text ends the row with its
            ' message in red, in place of the result.
            Invoke(New MethodInvoker(Sub() lvs = lvi.SubItems.Add(ex.Message)))
            ' If vilkenpc returns Nothing, status.Contains throws a NullReferenceException that
            ' lands here. The row then has only "connecting" and that message, two sub-items
            ' instead of four. If an install or uninstall returns Nothing, StartsWith throws after
            ' "Installing" or "Uninstalling" was added, and the message becomes the fourth
            ' sub-item. This path shows no balloon.
            Invoke(New MethodInvoker(Sub() lvi.ForeColor = Color.Red))
        End Try

    End Sub

    ''' <summary>
    ''' CheckForIllegalCrossThreadCalls is a process-wide static. Setting it to False here turns off
    ''' the cross-thread check for every control in the application, not only for this worker.
    ''' uppdateraInterface does not rely on it: it changes the ListViews and the NotifyIcon through
    ''' Invoke on the form's thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 0 reaches workerfiles as the key "BackgroundWorker1". In Visual Basic, + binds
        ' tighter than &, so "BackgroundWorker" & 0 + 1 becomes "BackgroundWorker" & 1. Only the
        ' install branch reads that key.
        uppdateraInterface(e, 0)

    End Sub


    ''' <summary>
    ''' This handler is empty because DoWork hands its row changes to the form's thread through Invoke.
    ''' ReportProgress is never called in this file, so this event never carries row updates.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As System.Object, ByVal e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
    End Sub

    ''' <summary>
    ''' Runs after DoWork has returned or thrown. An exception from uppdateraInterface arrives in
    ''' e.Error, which is not read here, and e.Result stays Nothing because DoWork never sets it.
    ''' The only effect is removing this worker's entry from RunningBackgroundslistview.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker1")
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread. e.Argument is the value passed to RunWorkerAsync for this
    ''' worker, and its ToString becomes the first column of the row.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 1 gives the workerfiles key "BackgroundWorker2" when installing; join, user list
        ' and uninstall runs never read the slot.
        uppdateraInterface(e, 1)


    End Sub


    ''' <summary>
    ''' Like the first worker's handler, this runs whether DoWork finished normally or threw, so the
    ''' entry is removed in both cases.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker2")
    End Sub
    ''' <summary>
    ''' Assigning CheckForIllegalCrossThreadCalls again leaves it False. The value is shared, so
    ''' whichever DoWork runs first has already set it for the rest.
    ''' </summary>
    Private Sub BackgroundWorker3_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 2 gives the install key "BackgroundWorker3".
        uppdateraInterface(e, 2)


    End Sub


    ''' <summary>
    ''' The row for this worker's computer is already complete by now; this handler only removes the
    ''' running entry.
    ''' </summary>
    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker3")
    End Sub
    Private Sub BackgroundWorker4_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 3 gives the install key "BackgroundWorker4".
        uppdateraInterface(e, 3)


    End Sub


    ''' <summary>
    ''' e.Error is ignored, so a worker whose DoWork threw is removed the same way as one that
    ''' finished.
    ''' </summary>
    Private Sub BackgroundWorker4_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker4.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker4")
    End Sub
    Private Sub BackgroundWorker5_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker5.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 4 gives the install key "BackgroundWorker5".
        uppdateraInterface(e, 4)


    End Sub


    Private Sub BackgroundWorker5_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker5.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker5")
    End Sub
    ''' <summary>
    ''' This worker shares the mode fields and the NotifyIcon with every other worker, so its
    ''' balloon can replace theirs.
    ''' </summary>
    Private Sub BackgroundWorker6_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker6.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 5 gives the install key "BackgroundWorker6".
        uppdateraInterface(e, 5)


    End Sub


    ''' <summary>
    ''' The handler only removes the entry; it does not start the worker again for another computer.
    ''' </summary>
    Private Sub BackgroundWorker6_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker6.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker6")
    End Sub

    Private Sub BackgroundWorker7_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker7.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 6 gives the install key "BackgroundWorker7".
        uppdateraInterface(e, 6)


    End Sub


    Private Sub BackgroundWorker7_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker7.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker7")
    End Sub

    Private Sub BackgroundWorker8_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker8.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 7 gives the install key "BackgroundWorker8".
        uppdateraInterface(e, 7)


    End Sub


    Private Sub BackgroundWorker8_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker8.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker8")
    End Sub

    Private Sub BackgroundWorker9_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker9.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 8 gives the install key "BackgroundWorker9".
        uppdateraInterface(e, 8)


    End Sub


    Private Sub BackgroundWorker9_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker9.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker9")
    End Sub
    Private Sub BackgroundWorker10_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker10.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 9 gives the install key "BackgroundWorker10"; the sum is a number that & then turns
        ' into text, so no leading zero appears.
        uppdateraInterface(e, 9)


    End Sub


    Private Sub BackgroundWorker10_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker10.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker10")
    End Sub
    Private Sub BackgroundWorker11_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker11.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 10 gives the install key "BackgroundWorker11".
        uppdateraInterface(e, 10)


    End Sub


    Private Sub BackgroundWorker11_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker11.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker11")
    End Sub
    Private Sub BackgroundWorker12_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker12.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 11 gives the install key "BackgroundWorker12".
        uppdateraInterface(e, 11)


    End Sub


    Private Sub BackgroundWorker12_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker12.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker12")
    End Sub
    Private Sub BackgroundWorker13_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker13.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 12 gives the install key "BackgroundWorker13".
        uppdateraInterface(e, 12)


    End Sub


    Private Sub BackgroundWorker13_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker13.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker13")
    End Sub
    Private Sub BackgroundWorker14_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker14.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 13 gives the install key "BackgroundWorker14".
        uppdateraInterface(e, 13)


    End Sub


    Private Sub BackgroundWorker14_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker14.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker14")
    End Sub
    Private Sub BackgroundWorker15_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker15.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 14 gives the install key "BackgroundWorker15".
        uppdateraInterface(e, 14)


    End Sub


    Private Sub BackgroundWorker15_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker15.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker15")
    End Sub
    Private Sub BackgroundWorker16_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker16.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 15 gives the install key "BackgroundWorker16".
        uppdateraInterface(e, 15)


    End Sub


    Private Sub BackgroundWorker16_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker16.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker16")
    End Sub

    Private Sub BackgroundWorker17_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker17.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 16 gives the install key "BackgroundWorker17".
        uppdateraInterface(e, 16)


    End Sub


    Private Sub BackgroundWorker17_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker17.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker17")
    End Sub
    Private Sub BackgroundWorker18_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker18.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 17 gives the install key "BackgroundWorker18".
        uppdateraInterface(e, 17)


    End Sub


    Private Sub BackgroundWorker18_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker18.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker18")
    End Sub

    Private Sub BackgroundWorker19_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker19.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 18 gives the install key "BackgroundWorker19".
        uppdateraInterface(e, 18)


    End Sub


    Private Sub BackgroundWorker19_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker19.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker19")
    End Sub
    Private Sub BackgroundWorker20_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker20.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 19 gives the install key "BackgroundWorker20".
        uppdateraInterface(e, 19)


    End Sub


    Private Sub BackgroundWorker20_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker20.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker20")
    End Sub
    Private Sub BackgroundWorker21_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker21.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 20 gives the install key "BackgroundWorker21".
        uppdateraInterface(e, 20)


    End Sub


    Private Sub BackgroundWorker21_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker21.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker21")
    End Sub
    Private Sub BackgroundWorker22_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker22.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 21 gives the install key "BackgroundWorker22".
        uppdateraInterface(e, 21)


    End Sub


    Private Sub BackgroundWorker22_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker22.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker22")
    End Sub

    Private Sub BackgroundWorker23_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker23.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 22 gives the install key "BackgroundWorker23".
        uppdateraInterface(e, 22)


    End Sub


    Private Sub BackgroundWorker23_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker23.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker23")
    End Sub
    Private Sub BackgroundWorker24_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker24.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 23 gives the install key "BackgroundWorker24".
        uppdateraInterface(e, 23)


    End Sub


    Private Sub BackgroundWorker24_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker24.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker24")
    End Sub
    Private Sub BackgroundWorker25_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker25.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 24 gives the install key "BackgroundWorker25".
        uppdateraInterface(e, 24)


    End Sub


    Private Sub BackgroundWorker25_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker25.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker25")
    End Sub
    Private Sub BackgroundWorker26_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker26.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 25 gives the install key "BackgroundWorker26".
        uppdateraInterface(e, 25)


    End Sub


    Private Sub BackgroundWorker26_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker26.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker26")
    End Sub

    Private Sub BackgroundWorker27_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker27.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 26 gives the install key "BackgroundWorker27".
        uppdateraInterface(e, 26)


    End Sub


    Private Sub BackgroundWorker27_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker27.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker27")
    End Sub
    Private Sub BackgroundWorker28_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker28.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 27 gives the install key "BackgroundWorker28".
        uppdateraInterface(e, 27)


    End Sub


    Private Sub BackgroundWorker28_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker28.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker28")
    End Sub
    Private Sub BackgroundWorker29_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker29.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 29)


    End Sub


    Private Sub BackgroundWorker29_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker29.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker29")
    End Sub
    Private Sub BackgroundWorker30_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker30.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 29 gives the install key "BackgroundWorker30".
        uppdateraInterface(e, 29)


    End Sub


    Private Sub BackgroundWorker30_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker30.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker30")
    End Sub

    Private Sub BackgroundWorker31_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker31.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 30 gives the install key "BackgroundWorker31".
        uppdateraInterface(e, 30)


    End Sub


    Private Sub BackgroundWorker31_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker31.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker31")
    End Sub

    Private Sub BackgroundWorker32_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker32.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 31 gives the install key "BackgroundWorker32".
        uppdateraInterface(e, 31)


    End Sub


    Private Sub BackgroundWorker32_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker32.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker32")
    End Sub
    Private Sub BackgroundWorker33_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker33.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 32 gives the install key "BackgroundWorker33".
        uppdateraInterface(e, 32)


    End Sub


    Private Sub BackgroundWorker33_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker33.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker33")
    End Sub
    Private Sub BackgroundWorker34_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker34.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 33 gives the install key "BackgroundWorker34".
        uppdateraInterface(e, 33)


    End Sub


    Private Sub BackgroundWorker34_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker34.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker34")
    End Sub
    Private Sub BackgroundWorker35_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker35.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 34 gives the install key "BackgroundWorker35".
        uppdateraInterface(e, 34)


    End Sub


    Private Sub BackgroundWorker35_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker35.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker35")
    End Sub
    Private Sub BackgroundWorker36_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker36.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 35 gives the install key "BackgroundWorker36".
        uppdateraInterface(e, 35)


    End Sub


    Private Sub BackgroundWorker36_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker36.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker36")
    End Sub
    Private Sub BackgroundWorker37_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker37.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 36 gives the install key "BackgroundWorker37".
        uppdateraInterface(e, 36)


    End Sub


    Private Sub BackgroundWorker37_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker37.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker37")
    End Sub
    Private Sub BackgroundWorker38_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker38.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 37 gives the install key "BackgroundWorker38".
        uppdateraInterface(e, 37)


    End Sub


    Private Sub BackgroundWorker38_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker38.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker38")
    End Sub
    Private Sub BackgroundWorker39_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker39.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 38 gives the install key "BackgroundWorker39".
        uppdateraInterface(e, 38)


    End Sub


    Private Sub BackgroundWorker39_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker39.RunWorkerCompleted
        RunningBackgroundslistview.Items.Remove("BackgroundWorker39")
    End Sub
    Private Sub BackgroundWorker40_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker40.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 39 gives the install key "BackgroundWorker40".
        uppdateraInterface(e, 39)


    End Sub


    Private Sub BackgroundWorker40_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker40.RunWorkerCompleted
        ' Unlike the handlers for workers 1 to 39, this one wraps the removal in a Try with an
        ' empty Catch. Any exception from Remove is dropped, and the completed event ends quietly.
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker40")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BackgroundWorker41_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker41.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 40 gives the install key "BackgroundWorker41".
        uppdateraInterface(e, 40)


    End Sub


    Private Sub BackgroundWorker41_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker41.RunWorkerCompleted
        ' The empty Catch means a removal that throws leaves no trace in the UI or in e.
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker41")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BackgroundWorker42_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker42.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 41 gives the install key "BackgroundWorker42".
        uppdateraInterface(e, 41)


    End Sub


    Private Sub BackgroundWorker42_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker42.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker42")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BackgroundWorker43_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker43.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 42 gives the install key "BackgroundWorker43".
        uppdateraInterface(e, 42)


    End Sub


    Private Sub BackgroundWorker43_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker43.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker43")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BackgroundWorker44_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker44.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 43 gives the install key "BackgroundWorker44".
        uppdateraInterface(e, 43)


    End Sub


    Private Sub BackgroundWorker44_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker44.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker44")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BackgroundWorker45_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker45.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 44 gives the install key "BackgroundWorker45".
        uppdateraInterface(e, 44)


    End Sub


    Private Sub BackgroundWorker45_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker45.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker45")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BackgroundWorker46_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker46.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 45 gives the install key "BackgroundWorker46".
        uppdateraInterface(e, 45)


    End Sub


    Private Sub BackgroundWorker46_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker46.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker46")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BackgroundWorker47_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker47.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 46 gives the install key "BackgroundWorker47".
        uppdateraInterface(e, 46)


    End Sub


    Private Sub BackgroundWorker47_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker47.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker47")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BackgroundWorker48_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker48.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 47 gives the install key "BackgroundWorker48".
        uppdateraInterface(e, 47)


    End Sub


    Private Sub BackgroundWorker48_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker48.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker48")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BackgroundWorker49_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker49.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 48 gives the install key "BackgroundWorker49".
        uppdateraInterface(e, 48)


    End Sub


    Private Sub BackgroundWorker49_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker49.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker49")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BackgroundWorker50_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker50.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 49 gives the install key "BackgroundWorker50".
        uppdateraInterface(e, 49)


    End Sub


    Private Sub BackgroundWorker50_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker50.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker50")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BackgroundWorker51_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker51.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 50 gives the install key "BackgroundWorker51".
        uppdateraInterface(e, 50)


    End Sub


    Private Sub BackgroundWorker51_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker51.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker51")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The last of the 52 workers runs the same shared routine as the others, reading the same mode
    ''' fields and writing to the same list.
    ''' </summary>
    Private Sub BackgroundWorker52_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker52.DoWork
        'Create the ListViewItem
        Control.CheckForIllegalCrossThreadCalls = False
        ' Slot 51 gives the install key "BackgroundWorker52": 51 + 1 is added first, and & then
        ' appends 52 to the prefix.
        uppdateraInterface(e, 51)


    End Sub

End Class
