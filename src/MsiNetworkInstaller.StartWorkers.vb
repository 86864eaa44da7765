Imports System.Security
Imports System.Security.Permissions
Partial Public Class MsiNetworkInstaller
    Inherits Form

    ''' <summary>
    ''' Hands one target computer to the first idle worker, trying BackgroundWorker1 up to
    ''' BackgroundWorker150 in numeric order, and records that worker's name in the list for the
    ''' current mode. Because the order is fixed, low-numbered workers are reused first, and a
    ''' higher one starts only when every lower one is busy. At most 150 computers run at once. The
    ''' method adds to a control, so it has to be called on the thread that owns the form.
    ''' </summary>
    Private Sub startbackgroundworkers(ByVal computer As String)

        ' The target list is chosen fresh on every call from the mode flags. Install or uninstall
        ' sets the base list, and the two checks below can replace it, so their order sets
        ' priority. For example, with install and _join both True the entry goes to
        ' runninJOinsListBox2.
        If install = True Then
            ' With install True and both retriveusers and _join False, the entry stays in
            ' runningbackgrounds. That is the only one of the eight flag combinations that ends on
            ' this list, because a True value in either later flag replaces it.
            RunningBackgroundslistview = runningbackgrounds
        Else
            ' Any call with install False lands here, including the user-retrieval and join modes,
            ' until one of the checks below replaces it.
            RunningBackgroundslistview = UninstallrunningbackgroundsListBox1
        End If
        ' This is checked after install, so user retrieval takes precedence over both the install
        ' and uninstall lists.
        If retriveusers = True Then
            ' Worked case: install True, retriveusers True and _join False ends on
            ' retriveusersProgressBox2. Install False with the same two flags ends there too. So
            ' two of the eight combinations reach this list, and install no longer matters once
            ' retriveusers is True.
            RunningBackgroundslistview = retriveusersProgressBox2
        End If

        ' This is checked last, so joining takes precedence over every other mode, even when
        ' retriveusers is also True.
        If _join = True Then
            ' Across the eight combinations of the three flags, the four with _join True end here,
            ' two end on retriveusersProgressBox2 and one on runningbackgrounds. Only the case
            ' with install, retriveusers and _join all False leaves
            ' UninstallrunningbackgroundsListBox1.
            RunningBackgroundslistview = runninJOinsListBox2
        End If

        ' The mode selection above runs outside this block. From the count read onward, a failure
        ' in any step ends the current branch at once, skips the workerfiles record after End If
        ' and goes to the message below. If the chosen list variable is Nothing, the first
        ' statement here already fails with NullReferenceException, and no worker is even tested.
        Try
            ' listed is read before any branch adds its entry, so after the chain it serves both
            ' as a test and as an index. For example, with 3 entries already present, a started
            ' branch makes the count 4, and its name sits at Items(3), the item used as the
            ' workerfiles key. No other statement in this method changes the list, so a count
            ' still equal to listed means no branch ran.
            Dim listed As Integer = RunningBackgroundslistview.Items.Count
            ' IsBusy stays True from RunWorkerAsync until that worker's job has finished. A worker
            ' that passes this test therefore accepts RunWorkerAsync, while calling it on a busy
            ' one would throw InvalidOperationException. Every branch repeats the same four steps
            ' in the same order, and a worker added or removed needs the same steps.
            If Not BackgroundWorker1.IsBusy Then
                ' The entry is added before the worker starts. If a later step in this branch
                ' throws, the name stays in the list although that worker never ran. The text is
                ' the worker's name, not the computer's.
                RunningBackgroundslistview.Items.Add("BackgroundWorker1")
                ' When files already holds a String, this leaves the value as it was. If files is
                ' Nothing, ToString throws NullReferenceException, the catch below reports it, and
                ' this computer is skipped. The same step repeats in every branch.
                files = files.ToString
                ' myServerName is shared and only keeps the most recent computer, so a later call
                ' overwrites it while earlier workers may still be running. Each worker's own
                ' target is the argument passed below, which its DoWork handler receives as
                ' e.Argument.
                myServerName = computer
                ' RunWorkerAsync returns at once and DoWork runs on a thread-pool thread, so this
                ' method does not wait for the work on this computer to end. The next call can
                ' reach the chain again before this worker has done anything.
                BackgroundWorker1.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker2.IsBusy Then
                ' This branch is tried only when worker 1 reports busy. RunWorkerAsync makes a
                ' worker busy before it returns, so two calls made back to back, for example from
                ' one loop over computers, go to workers 1 and 2 even if neither has begun its
                ' DoWork yet.
                RunningBackgroundslistview.Items.Add("BackgroundWorker2")
                files = files.ToString
                myServerName = computer
                ' The argument is read from myServerName at this moment. .NET strings cannot be
                ' changed in place, so when a later call assigns another computer to myServerName,
                ' the value this worker received as e.Argument stays the one given here.
                BackgroundWorker2.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker3.IsBusy Then

                ' List entries follow start order, not worker number. If workers 1 and 3 are busy
                ' and 2 is idle, the next call stops at worker 2 and adds BackgroundWorker2 after
                ' BackgroundWorker3's entry, so an entry's position says nothing about which
                ' worker it names.
                RunningBackgroundslistview.Items.Add("BackgroundWorker3")
                files = files.ToString
                myServerName = computer
                BackgroundWorker3.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker4.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker4")
                files = files.ToString
                myServerName = computer
                ' The choice of worker rests on IsBusy alone, and neither the list nor the
                ' computer name is checked. The same computer passed twice therefore starts two
                ' workers with one target, for example workers 4 and 5 when 1 to 3 are busy.
                BackgroundWorker4.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker5.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker5")
                files = files.ToString
                myServerName = computer
                BackgroundWorker5.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker6.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker6")
                files = files.ToString
                ' computer is not checked before it is stored or passed on. Nothing or an empty
                ' string goes to the worker as its argument just like a real name, and how that
                ' value is handled is left to the DoWork handler.
                myServerName = computer
                BackgroundWorker6.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker7.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker7")
                files = files.ToString
                myServerName = computer
                BackgroundWorker7.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker8.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker8")
                files = files.ToString
                myServerName = computer
                ' An exception thrown later inside this worker's DoWork does not reach the Catch
                ' at the end of this method, because DoWork runs on another thread after this call
                ' has returned. BackgroundWorker hands such an exception to the RunWorkerCompleted
                ' handler as e.Error.
                BackgroundWorker8.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker9.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker9")
                files = files.ToString
                myServerName = computer
                BackgroundWorker9.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker10.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker10")
                files = files.ToString
                myServerName = computer
                BackgroundWorker10.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker11.IsBusy Then
                ' All modes draw on the same 150 workers, and only the list that receives the
                ' entry changes. If 100 workers are still busy from an install run when join calls
                ' begin, those calls can start at most the other 50, beginning with the lowest
                ' idle number.
                RunningBackgroundslistview.Items.Add("BackgroundWorker11")
                files = files.ToString
                myServerName = computer
                BackgroundWorker11.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker12.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker12")
                files = files.ToString
                myServerName = computer
                BackgroundWorker12.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker13.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker13")
                files = files.ToString
                myServerName = computer
                BackgroundWorker13.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker14.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker14")
                files = files.ToString
                myServerName = computer
                ' This method runs on the form's thread, so RunWorkerAsync captures that thread's
                ' synchronization context. The worker's ProgressChanged and RunWorkerCompleted
                ' events are then raised back on the form's thread, where their handlers can
                ' update controls such as this list.
                BackgroundWorker14.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker15.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker15")
                files = files.ToString
                myServerName = computer
                BackgroundWorker15.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker16.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker16")
                files = files.ToString
                myServerName = computer
                BackgroundWorker16.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker17.IsBusy Then
                ' Each call starts at most one worker. Suppose all workers are idle and a loop
                ' calls this method for 200 computers while none finishes. It starts the first 150
                ' and returns without doing anything for the last 50, with no entry added for
                ' them.
                RunningBackgroundslistview.Items.Add("BackgroundWorker17")
                files = files.ToString
                myServerName = computer
                BackgroundWorker17.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker18.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker18")
                files = files.ToString
                myServerName = computer
                BackgroundWorker18.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker19.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker19")
                files = files.ToString
                myServerName = computer
                BackgroundWorker19.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker20.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker20")
                files = files.ToString
                myServerName = computer
                ' Reaching this start takes 19 failed IsBusy tests, one for each lower worker. In
                ' general, branch N is reached after N - 1 failed tests, and a call made while all
                ' workers are busy performs all 150 tests and starts nothing.
                BackgroundWorker20.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker21.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker21")
                files = files.ToString
                myServerName = computer
                BackgroundWorker21.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker22.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker22")
                files = files.ToString
                myServerName = computer
                BackgroundWorker22.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker23.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker23")
                files = files.ToString
                myServerName = computer
                BackgroundWorker23.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker24.IsBusy Then
                ' The text added here and the worker started at the end of this branch have to
                ' name the same worker. After End If the text becomes the key under which files is
                ' recorded, so a branch whose text named another number would record the package
                ' under that other name.
                RunningBackgroundslistview.Items.Add("BackgroundWorker24")
                files = files.ToString
                myServerName = computer
                BackgroundWorker24.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker25.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker25")
                files = files.ToString
                myServerName = computer
                BackgroundWorker25.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker26.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker26")
                files = files.ToString
                myServerName = computer
                BackgroundWorker26.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker27.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker27")
                files = files.ToString
                ' After this method returns, myServerName holds this call's computer only if some
                ' branch got as far as this assignment. When all workers are busy, or the files
                ' step just before it throws, the field keeps the computer of an earlier call.
                myServerName = computer
                BackgroundWorker27.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker28.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker28")
                files = files.ToString
                myServerName = computer
                BackgroundWorker28.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker29.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker29")
                files = files.ToString
                myServerName = computer
                BackgroundWorker29.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker30.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker30")
                ' The files step comes before the name is stored. When it throws, myServerName
                ' still holds the previous computer, and this worker is never started.
                files = files.ToString
                myServerName = computer
                BackgroundWorker30.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker31.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker31")
                files = files.ToString
                myServerName = computer
                BackgroundWorker31.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker32.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker32")
                files = files.ToString
                myServerName = computer
                BackgroundWorker32.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker33.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker33")
                files = files.ToString
                myServerName = computer
                BackgroundWorker33.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker34.IsBusy Then
                ' The entry is in the list before RunWorkerAsync is called, so it exists before
                ' this worker's DoWork can begin on its pool thread, whichever thread gets to run
                ' first after the start.
                RunningBackgroundslistview.Items.Add("BackgroundWorker34")
                files = files.ToString
                myServerName = computer
                BackgroundWorker34.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker35.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker35")
                files = files.ToString
                myServerName = computer
                BackgroundWorker35.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker36.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker36")
                files = files.ToString
                myServerName = computer
                BackgroundWorker36.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker37.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker37")
                files = files.ToString
                myServerName = computer
                BackgroundWorker37.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker38.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker38")
                files = files.ToString
                myServerName = computer
                BackgroundWorker38.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker39.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker39")
                files = files.ToString
                myServerName = computer
                BackgroundWorker39.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker40.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker40")
                files = files.ToString
                myServerName = computer
                BackgroundWorker40.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker41.IsBusy Then
                ' Worked case for this branch: it runs only while workers 1 to 40 are all busy. If
                ' worker 12 then finishes, the next call stops at worker 12, and this branch is
                ' not reached again until 1 to 40 are all busy once more.
                RunningBackgroundslistview.Items.Add("BackgroundWorker41")
                files = files.ToString
                myServerName = computer
                BackgroundWorker41.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker42.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker42")
                files = files.ToString
                myServerName = computer
                BackgroundWorker42.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker43.IsBusy Then
                ' The chain is one If with ElseIf branches, so at most one branch runs per call.
                ' The list therefore grows by zero or one entry, and the test after End If can see
                ' only a count of listed or listed + 1.
                RunningBackgroundslistview.Items.Add("BackgroundWorker43")
                files = files.ToString
                myServerName = computer
                BackgroundWorker43.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker44.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker44")
                files = files.ToString
                myServerName = computer
                BackgroundWorker44.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker45.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker45")
                files = files.ToString
                myServerName = computer
                BackgroundWorker45.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker46.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker46")
                files = files.ToString
                myServerName = computer
                BackgroundWorker46.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker47.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker47")
                files = files.ToString
                myServerName = computer
                ' RunWorkerAsync takes an Object, so the String is passed as an Object reference,
                ' and DoWork receives it through e.Argument, whose declared type is Object.
                BackgroundWorker47.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker48.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker48")
                files = files.ToString
                myServerName = computer
                BackgroundWorker48.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker49.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker49")
                files = files.ToString
                myServerName = computer
                BackgroundWorker49.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker50.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker50")
                files = files.ToString
                myServerName = computer
                BackgroundWorker50.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker51.IsBusy Then
                ' Started workers run their DoWork on thread-pool threads. When many start within
                ' a short time, the pool can queue some of them until a thread is free, so a
                ' listed worker may not have begun its work yet.
                RunningBackgroundslistview.Items.Add("BackgroundWorker51")
                files = files.ToString
                myServerName = computer
                BackgroundWorker51.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker52.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker52")
                files = files.ToString
                myServerName = computer
                BackgroundWorker52.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker53.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker53")
                files = files.ToString
                myServerName = computer
                BackgroundWorker53.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker54.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker54")
                files = files.ToString
                myServerName = computer
                BackgroundWorker54.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker55.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker55")
                files = files.ToString
                myServerName = computer
                BackgroundWorker55.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker56.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker56")
                files = files.ToString
                myServerName = computer
                BackgroundWorker56.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker57.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker57")
                files = files.ToString
                myServerName = computer
                BackgroundWorker57.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker58.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker58")
                files = files.ToString
                myServerName = computer
                BackgroundWorker58.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker59.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker59")
                files = files.ToString
                myServerName = computer
                BackgroundWorker59.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker60.IsBusy Then
                ' Suppose all workers were idle at the start and one loop hands over 60 computers
                ' while no worker finishes. The 60th call is then the first to land here, after 59
                ' failed IsBusy tests, and the list holds 60 more entries than before the loop.
                RunningBackgroundslistview.Items.Add("BackgroundWorker60")
                files = files.ToString
                myServerName = computer
                BackgroundWorker60.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker61.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker61")
                files = files.ToString

                myServerName = computer
                BackgroundWorker61.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker62.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker62")
                files = files.ToString

                myServerName = computer
                BackgroundWorker62.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker63.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker63")
                files = files.ToString

                myServerName = computer
                BackgroundWorker63.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker64.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker64")
                files = files.ToString

                ' computer is stored exactly as given, with no trimming or change of case, so
                ' values that differ only in case or spacing are treated as different names here
                ' and in the argument.
                myServerName = computer
                BackgroundWorker64.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker65.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker65")
                files = files.ToString

                myServerName = computer
                BackgroundWorker65.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker66.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker66")
                files = files.ToString

                myServerName = computer
                BackgroundWorker66.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker67.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker67")
                files = files.ToString

                myServerName = computer
                BackgroundWorker67.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker68.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker68")
                files = files.ToString

                myServerName = computer
                BackgroundWorker68.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker69.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker69")
                files = files.ToString

                myServerName = computer
                ' Once this start succeeds, at least 69 workers are busy, since branch 69 is tried
                ' only after 1 to 68 all report busy. A call for another mode then has at most 81
                ' workers left, tried from 70 upward unless a lower one has finished.
                BackgroundWorker69.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker70.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker70")
                files = files.ToString

                myServerName = computer
                BackgroundWorker70.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker71.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker71")
                files = files.ToString

                myServerName = computer
                BackgroundWorker71.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker72.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker72")
                files = files.ToString

                myServerName = computer
                BackgroundWorker72.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker73.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker73")
                files = files.ToString

                myServerName = computer
                BackgroundWorker73.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker74.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker74")
                files = files.ToString

                myServerName = computer
                BackgroundWorker74.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker75.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker75")
                files = files.ToString

                myServerName = computer
                BackgroundWorker75.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker76.IsBusy Then
                ' Worked case: with 76 busy workers and worker 77 idle, this call makes 77 IsBusy
                ' tests and one Add, which brings the count to listed + 1. After End If the
                ' package is recorded under the text BackgroundWorker77.
                RunningBackgroundslistview.Items.Add("BackgroundWorker76")
                files = files.ToString

                myServerName = computer
                BackgroundWorker76.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker77.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker77")
                files = files.ToString

                myServerName = computer
                BackgroundWorker77.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker78.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker78")
                files = files.ToString

                myServerName = computer
                BackgroundWorker78.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker79.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker79")
                files = files.ToString

                myServerName = computer
                BackgroundWorker79.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker80.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker80")
                files = files.ToString

                myServerName = computer
                BackgroundWorker80.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker81.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker81")
                files = files.ToString

                myServerName = computer
                BackgroundWorker81.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker82.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker82")
                files = files.ToString

                myServerName = computer
                ' Which list receives this entry was fixed at the top of this call. Workers
                ' started in one call for install and in a later call for join therefore sit in
                ' different lists, even when they have neighbouring numbers such as 84 and 85.
                BackgroundWorker82.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker83.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker83")
                files = files.ToString

                myServerName = computer
                BackgroundWorker83.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker84.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker84")
                files = files.ToString

                myServerName = computer
                BackgroundWorker84.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker85.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker85")
                files = files.ToString

                myServerName = computer
                BackgroundWorker85.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker86.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker86")
                files = files.ToString

                myServerName = computer
                BackgroundWorker86.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker87.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker87")
                files = files.ToString

                myServerName = computer
                BackgroundWorker87.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker88.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker88")
                files = files.ToString

                myServerName = computer
                BackgroundWorker88.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker89.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker89")
                files = files.ToString

                myServerName = computer
                ' When this start succeeds, control leaves the chain and goes straight to the
                ' count test after End If, and none of the 61 later branches is tested in this
                ' call.
                BackgroundWorker89.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker90.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker90")
                files = files.ToString

                myServerName = computer
                BackgroundWorker90.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker91.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker91")
                files = files.ToString

                myServerName = computer
                BackgroundWorker91.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker92.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker92")
                files = files.ToString

                myServerName = computer
                BackgroundWorker92.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker93.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker93")
                files = files.ToString
                myServerName = computer
                BackgroundWorker93.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker94.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker94")
                files = files.ToString
                myServerName = computer
                BackgroundWorker94.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker95.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker95")
                files = files.ToString
                myServerName = computer
                ' A worker's number has no meaning beyond its place in the chain. Worker 95 is
                ' started only when 1 to 94 are busy, and it then gets the same steps, computer
                ' and files that worker 1 would have got.
                BackgroundWorker95.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker96.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker96")
                files = files.ToString
                myServerName = computer
                BackgroundWorker96.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker97.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker97")
                files = files.ToString
                myServerName = computer
                BackgroundWorker97.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker98.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker98")
                files = files.ToString
                myServerName = computer
                BackgroundWorker98.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker99.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker99")
                files = files.ToString
                myServerName = computer
                BackgroundWorker99.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker100.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker100")
                files = files.ToString
                myServerName = computer
                BackgroundWorker100.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker101.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker101")
                files = files.ToString
                myServerName = computer
                BackgroundWorker101.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker102.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker102")
                files = files.ToString
                myServerName = computer
                ' Low-numbered workers take most of the calls over a long run, because worker 1 is
                ' tried first on every call. Worker 102 is used only when workers 1 to 101 are all
                ' running at the same moment.
                BackgroundWorker102.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker103.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker103")
                files = files.ToString
                myServerName = computer
                BackgroundWorker103.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker104.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker104")
                files = files.ToString
                myServerName = computer
                BackgroundWorker104.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker105.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker105")
                files = files.ToString
                myServerName = computer
                BackgroundWorker105.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker106.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker106")
                files = files.ToString
                myServerName = computer
                BackgroundWorker106.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker107.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker107")
                files = files.ToString
                myServerName = computer
                BackgroundWorker107.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker108.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker108")
                files = files.ToString
                myServerName = computer
                BackgroundWorker108.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker109.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker109")
                files = files.ToString
                myServerName = computer
                BackgroundWorker109.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker110.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker110")
                files = files.ToString
                myServerName = computer
                ' The entry added in this branch is changed on the form's thread, and the form
                ' repaints only once this method and its caller give the thread back to the
                ' message loop. The new name therefore appears on screen after the call finishes,
                ' not at the Add.
                BackgroundWorker110.RunWorkerAsync(myServerName)

            ElseIf Not BackgroundWorker111.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker111")
                files = files.ToString
                myServerName = computer
                BackgroundWorker111.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker112.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker112")
                files = files.ToString
                myServerName = computer
                BackgroundWorker112.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker113.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker113")
                files = files.ToString
                myServerName = computer
                BackgroundWorker113.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker114.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker114")
                files = files.ToString
                myServerName = computer
                BackgroundWorker114.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker115.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker115")
                files = files.ToString
                myServerName = computer
                ' Whether a started worker reports progress or allows cancellation depends on its
                ' WorkerReportsProgress and WorkerSupportsCancellation properties, which this
                ' method does not set. It only starts the worker with its argument.
                BackgroundWorker115.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker116.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker116")
                files = files.ToString
                myServerName = computer
                BackgroundWorker116.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker117.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker117")
                files = files.ToString
                myServerName = computer
                BackgroundWorker117.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker118.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker118")
                files = files.ToString
                myServerName = computer
                BackgroundWorker118.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker119.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker119")
                files = files.ToString
                myServerName = computer
                BackgroundWorker119.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker120.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker120")
                files = files.ToString
                myServerName = computer
                BackgroundWorker120.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker121.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker121")
                files = files.ToString
                myServerName = computer
                BackgroundWorker121.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker122.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker122")
                files = files.ToString
                ' Worked case for a mode change: with 121 workers busy from a user-retrieval run
                ' and _join now True, this entry goes to runninJOinsListBox2, even though most of
                ' the running workers are listed in retriveusersProgressBox2.
                myServerName = computer
                BackgroundWorker122.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker123.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker123")
                files = files.ToString
                myServerName = computer
                BackgroundWorker123.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker124.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker124")
                files = files.ToString
                myServerName = computer
                BackgroundWorker124.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker125.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker125")
                files = files.ToString
                myServerName = computer
                BackgroundWorker125.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker126.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker126")
                files = files.ToString
                myServerName = computer
                BackgroundWorker126.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker127.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker127")
                files = files.ToString
                myServerName = computer
                BackgroundWorker127.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker128.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker128")
                files = files.ToString
                myServerName = computer
                BackgroundWorker128.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker129.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker129")
                files = files.ToString
                myServerName = computer
                ' If RunWorkerAsync throws here, the entry above and myServerName have already
                ' changed, but control jumps to the Catch. The count test after End If is skipped,
                ' so workerfiles gets no record for this worker from this call.
                BackgroundWorker129.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker130.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker130")
                files = files.ToString
                myServerName = computer
                BackgroundWorker130.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker131.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker131")
                files = files.ToString
                myServerName = computer
                BackgroundWorker131.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker132.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker132")
                files = files.ToString
                myServerName = computer
                BackgroundWorker132.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker133.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker133")
                files = files.ToString
                myServerName = computer
                BackgroundWorker133.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker134.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker134")
                files = files.ToString
                myServerName = computer
                BackgroundWorker134.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker135.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker135")
                files = files.ToString
                myServerName = computer
                BackgroundWorker135.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker136.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker136")
                files = files.ToString
                myServerName = computer
                ' Worked case: with 135 workers busy and none finishing in between, the next three
                ' calls go to 136, 137 and 138 in that order, and each makes one more failed test
                ' than the one before.
                BackgroundWorker136.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker137.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker137")
                files = files.ToString
                myServerName = computer
                BackgroundWorker137.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker138.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker138")
                files = files.ToString
                myServerName = computer
                BackgroundWorker138.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker139.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker139")
                files = files.ToString
                myServerName = computer
                BackgroundWorker139.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker140.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker140")
                files = files.ToString
                myServerName = computer
                BackgroundWorker140.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker141.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker141")
                files = files.ToString
                myServerName = computer
                BackgroundWorker141.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker142.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker142")
                files = files.ToString
                myServerName = computer
                BackgroundWorker142.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker143.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker143")
                files = files.ToString
                myServerName = computer
                ' After this start, only workers 144 to 150 can still take a call unless a lower
                ' one finishes. At most seven more computers can start before calls begin
                ' returning with nothing done.
                BackgroundWorker143.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker144.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker144")
                files = files.ToString
                myServerName = computer
                BackgroundWorker144.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker145.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker145")
                files = files.ToString
                myServerName = computer
                BackgroundWorker145.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker146.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker146")
                files = files.ToString
                myServerName = computer
                BackgroundWorker146.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker147.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker147")
                files = files.ToString
                myServerName = computer
                BackgroundWorker147.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker148.IsBusy Then
                ' Adding this entry grows this list by one, but the list's count does not show how
                ' many workers are busy in total, since workers started under other mode flags
                ' were listed in the other lists.
                RunningBackgroundslistview.Items.Add("BackgroundWorker148")
                files = files.ToString
                myServerName = computer
                BackgroundWorker148.RunWorkerAsync(myServerName)

            ElseIf Not BackgroundWorker149.IsBusy Then
                RunningBackgroundslistview.Items.Add("BackgroundWorker149")
                files = files.ToString
                myServerName = computer
                ' Worked case: after this start, 149 workers are busy, and worker 150 is the only
                ' one left for the next call.
                BackgroundWorker149.RunWorkerAsync(myServerName)
            ElseIf Not BackgroundWorker150.IsBusy Then
                ' BackgroundWorker150 is the last worker, and there is no Else after it. A call
                ' made while all 150 are busy returns without adding an entry, starting anything
                ' or telling the user, so that computer is not handled.
                RunningBackgroundslistview.Items.Add("BackgroundWorker150")
                ' This branch runs only while all 149 other workers are busy. Once it succeeds,
                ' every worker is busy, and no call adds anything until one has finished. listed
                ' is then the index of BackgroundWorker150's entry.
                files = files.ToString
                myServerName = computer
                ' This is the last start in the chain. Whichever branch ran, control goes on to
                ' the same count test after End If, so the recording step treats worker 150 the
                ' same way as worker 1.
                BackgroundWorker150.RunWorkerAsync(myServerName)
            End If
            ' The worker started above is the last one listed. It reads its package only after its
            ' first Invoke, which waits for this thread, so the entry is there by then.
            If RunningBackgroundslistview.Items.Count > listed Then workerfiles(RunningBackgroundslistview.Items(listed)) = files
        Catch ex As Exception
            ' Any exception from the list update, the ToString step or RunWorkerAsync ends up
            ' here. The computer is then not started and the caller gets no exception. The message
            ' box blocks the form's thread until dismissed, so a caller looping over many
            ' computers pauses at each failure. The text is "StartBackgroundworkers" followed
            ' directly by the exception message.
            MsgBox("StartBackgroundworkers" + ex.Message)
        End Try


    End Sub

End Class
