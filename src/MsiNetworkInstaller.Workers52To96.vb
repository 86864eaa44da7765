Imports Microsoft.Win32
Imports System.Management
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Net.Mail

Partial Public Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RunWorkerCompleted is raised whether DoWork finished, threw or was cancelled. e.Error and
    ''' e.Cancelled are never read here, so a failed job is taken off the running list exactly like
    ''' a finished one.
    ''' </summary>
    Private Sub BackgroundWorker52_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker52.RunWorkerCompleted
        ' Whatever the list throws on removal is dropped here. An entry that stays listed keeps
        ' the count above 0, so BackgroundTimer1_Tick keeps polling every 4000 ms and never
        ' re-enables the four action buttons or shows its balloon tip.
        Try
            ' The literal must name this handler's own worker. If it names another worker, nothing
            ' reports it, because the Catch below swallows every exception.
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker52")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker runs this on a thread-pool thread once RunWorkerAsync is called on
    ''' BackgroundWorker53. The DoWorkEventArgs is passed on whole, so anything uppdateraInterface
    ''' stores in e.Result or e.Cancel reaches the completed handler, which reads neither.
    ''' </summary>
    Private Sub BackgroundWorker53_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker53.DoWork
        ' CheckForIllegalCrossThreadCalls is Shared, so this turns off the cross-thread check for
        ' every control in the process, not only this form. It also stays off after this worker
        ' ends. uppdateraInterface, run here on a thread-pool thread, changes the controls only
        ' through Invoke on the form's thread.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' The index passed is always one less than the worker's own number: BackgroundWorker53
        ' passes 52 and BackgroundWorker96 passes 95. Keep that pairing when adding or renumbering
        ' a worker, or two workers will share an index.
        uppdateraInterface(e, 52)
    End Sub
    ''' <summary>
    ''' Same as the BackgroundWorker52 handler: runs on success, failure or cancel. The empty Catch
    ''' means the handler never throws.
    ''' </summary>
    Private Sub BackgroundWorker53_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker53.RunWorkerCompleted
        ' The completed event fires once per RunWorkerAsync call, so each run of
        ' BackgroundWorker53 makes exactly one removal attempt for its name.
        Try
            ' Must stay "BackgroundWorker53" to match this handler.
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker53")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Apart from the index, this body is the same as BackgroundWorker53's. The index is the only
    ''' value that differs between the calls these workers make.
    ''' </summary>
    Private Sub BackgroundWorker54_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker54.DoWork
        ' The flag is Shared, so whichever worker starts first turns it off. This and every later
        ' assignment leave it False.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 53 for BackgroundWorker54.
        uppdateraInterface(e, 53)
    End Sub
    ''' <summary>
    ''' BackgroundWorker raises this through the SynchronizationContext captured when RunWorkerAsync
    ''' was called. If that call came from the form's thread, the list changes on that thread.
    ''' </summary>
    Private Sub BackgroundWorker54_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker54.RunWorkerCompleted
        Try
            ' This removal is one of many that BackgroundTimer1_Tick waits for. With 44 workers
            ' started, 44 removals must succeed before its Items.Count = 0 check passes.
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker54")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' If uppdateraInterface throws, BackgroundWorker catches the exception and hands it to
    ''' RunWorkerCompleted as e.Error. The application does not fail here, and the entry is still
    ''' removed.
    ''' </summary>
    Private Sub BackgroundWorker55_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker55.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 54 for BackgroundWorker55.
        uppdateraInterface(e, 54)
    End Sub
    ''' <summary>
    ''' Also runs when DoWork threw, because e.Error is ignored. A worker that failed therefore
    ''' counts as finished for the timer.
    ''' </summary>
    Private Sub BackgroundWorker55_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker55.RunWorkerCompleted
        Try
            ' The literal is compared with the stored entry, so a typo such as "BackgroundWorker
            ' 55" leaves that entry listed and the timer polling.
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker55")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' While a BackgroundWorker is busy, RunWorkerAsync throws InvalidOperationException, so each
    ''' worker handles one job at a time. A batch that needs more parallel jobs uses more workers,
    ''' each with its own index.
    ''' </summary>
    Private Sub BackgroundWorker56_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker56.DoWork
        ' Runs before the call so the flag is already off when uppdateraInterface starts, even if
        ' this is the first worker of the batch.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 55 for BackgroundWorker56.
        uppdateraInterface(e, 55)
    End Sub
    ''' <summary>
    ''' Nothing here tells the timer directly. BackgroundTimer1_Tick polls the list count, so the
    ''' batch end is seen on the next 4000 ms tick.
    ''' </summary>
    Private Sub BackgroundWorker56_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker56.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker56")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The index follows the worker's number minus one. Renaming this worker without changing 56
    ''' breaks that pairing.
    ''' </summary>
    Private Sub BackgroundWorker57_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker57.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 56 for BackgroundWorker57.
        uppdateraInterface(e, 56)
    End Sub
    ''' <summary>
    ''' The event arguments are not read, so neither the result nor the error of
    ''' BackgroundWorker57's run is shown anywhere by this handler.
    ''' </summary>
    Private Sub BackgroundWorker57_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker57.RunWorkerCompleted
        Try
            ' Once this entry and every other one have been removed, the timer resets
            ' retriveusers, rebootcheckValue, install and _join to False.
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker57")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' DoWork returns nothing itself. Any outcome of the job travels only in e, which
    ''' uppdateraInterface receives.
    ''' </summary>
    Private Sub BackgroundWorker58_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker58.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 57 for BackgroundWorker58.
        uppdateraInterface(e, 57)


    End Sub
    ''' <summary>
    ''' The blank lines before End Sub do not change behaviour; the handler only removes its own
    ''' name.
    ''' </summary>
    Private Sub BackgroundWorker58_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker58.RunWorkerCompleted
        Try
            ' After this removal, if it was the last entry, the next tick stops BackgroundTimer1
            ' so that it no longer fires.
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker58")
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Indices run one below the worker number across this whole range, so worker 59 and worker 60
    ''' pass 58 and 59 and never collide.
    ''' </summary>
    Private Sub BackgroundWorker59_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker59.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 58 for BackgroundWorker59.
        uppdateraInterface(e, 58)
    End Sub
    ''' <summary>
    ''' Raised once DoWork has returned for this run. Until then the name stays listed and the batch
    ''' counts as still running.
    ''' </summary>
    Private Sub BackgroundWorker59_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker59.RunWorkerCompleted
        Try
            ' Removal happens on completion only. A worker that was started but never finishes
            ' keeps its entry, so the timer does not stop.
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker59")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Worked example: worker 60 passes 59, and worker 61 passes 60. Each index belongs to exactly
    ''' one worker in this file.
    ''' </summary>
    Private Sub BackgroundWorker60_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker60.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 59 for BackgroundWorker60.
        uppdateraInterface(e, 59)
    End Sub
    ''' <summary>
    ''' Swallows any exception, like every other completed handler in this file, so the handler
    ''' never throws back into the event.
    ''' </summary>
    Private Sub BackgroundWorker60_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker60.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker60")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' uppdateraInterface gets the same e that BackgroundWorker later turns into the completed
    ''' arguments, so setting e.Result there makes the value available as the completed handler's
    ''' e.Result.
    ''' </summary>
    Private Sub BackgroundWorker61_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker61.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 60 for BackgroundWorker61.
        uppdateraInterface(e, 60)
    End Sub
    ''' <summary>
    ''' The handler does not check e.Cancelled, so a cancelled run of BackgroundWorker61 is removed
    ''' like a finished one.
    ''' </summary>
    Private Sub BackgroundWorker61_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker61.RunWorkerCompleted
        Try
            ' Must match the name stored when the job was listed; only then does the running list
            ' shrink by one.
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker61")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The call blocks this worker until uppdateraInterface returns; only then does the completed
    ''' event follow.
    ''' </summary>
    Private Sub BackgroundWorker62_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker62.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 61 for BackgroundWorker62.
        uppdateraInterface(e, 61)
    End Sub
    ''' <summary>
    ''' Errors from DoWork arrive here as e.Error and are ignored, so the entry is still removed.
    ''' </summary>
    Private Sub BackgroundWorker62_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker62.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker62")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker63 passes 62. The pattern continues up to BackgroundWorker96, which passes
    ''' 95.
    ''' </summary>
    Private Sub BackgroundWorker63_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker63.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 62 for BackgroundWorker63.
        uppdateraInterface(e, 62)
    End Sub
    ''' <summary>
    ''' Completion is reported per worker, so entries leave the list one at a time in the order the
    ''' jobs finish, not the order they started.
    ''' </summary>
    Private Sub BackgroundWorker63_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker63.RunWorkerCompleted
        Try
            ' If no entry with this name is listed, nothing else here reacts; the Catch drops any
            ' exception the list may raise.
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker63")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same shape as the other DoWork handlers. A new worker needs this body with its own index and
    ''' a matching completed handler.
    ''' </summary>
    Private Sub BackgroundWorker64_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker64.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 63 for BackgroundWorker64.
        uppdateraInterface(e, 63)
    End Sub
    ''' <summary>
    ''' Raised after the DoWork of BackgroundWorker64 ends, whatever the outcome of
    ''' uppdateraInterface.
    ''' </summary>
    Private Sub BackgroundWorker64_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker64.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker64")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' With 13 workers from 53 to 65 started at once, indices 52 to 64 are in use at the same time.
    ''' </summary>
    Private Sub BackgroundWorker65_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker65.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 64 for BackgroundWorker65.
        uppdateraInterface(e, 64)
    End Sub
    ''' <summary>
    ''' Completion is counted only by the list count the timer reads, so this handler and its twins
    ''' are the only place the count drops in this file.
    ''' </summary>
    Private Sub BackgroundWorker65_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker65.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker65")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A thread-pool thread runs this body, so a long call here does not block the form's message
    ''' loop.
    ''' </summary>
    Private Sub BackgroundWorker66_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker66.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 65 for BackgroundWorker66.
        uppdateraInterface(e, 65)
    End Sub
    ''' <summary>
    ''' The Try covers only the removal, which is the handler's only statement.
    ''' </summary>
    Private Sub BackgroundWorker66_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker66.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker66")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The blank lines inside the body have no effect; the flag is set before the call just as in
    ''' the other workers.
    ''' </summary>
    Private Sub BackgroundWorker67_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker67.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False

        ' Index 66 for BackgroundWorker67.
        uppdateraInterface(e, 66)

    End Sub
    ''' <summary>
    ''' Handles only BackgroundWorker67's completion. Each worker has its own pair of handlers
    ''' instead of one shared handler.
    ''' </summary>
    Private Sub BackgroundWorker67_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker67.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker67")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Worked example: BackgroundWorker68 passes 67, which is 68 minus one.
    ''' </summary>
    Private Sub BackgroundWorker68_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker68.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 67 for BackgroundWorker68.
        uppdateraInterface(e, 67)
    End Sub
    ''' <summary>
    ''' Ignores the completed arguments entirely, so the job's result is not shown by this handler.
    ''' </summary>
    Private Sub BackgroundWorker68_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker68.RunWorkerCompleted
        Try
            ' Leaves the other workers' entries untouched, so the list still shows every job that
            ' has not finished.
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker68")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Passing a literal instead of reading the worker number ties this index to this handler's
    ''' name.
    ''' </summary>
    Private Sub BackgroundWorker69_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker69.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 68 for BackgroundWorker69.
        uppdateraInterface(e, 68)
    End Sub
    ''' <summary>
    ''' Runs once per job, even if DoWork threw, so every started worker eventually removes its own
    ''' name if it ever ends.
    ''' </summary>
    Private Sub BackgroundWorker69_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker69.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker69")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker70 handles index 69; two workers never run the same index unless a literal
    ''' is copied wrongly.
    ''' </summary>
    Private Sub BackgroundWorker70_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker70.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 69 for BackgroundWorker70.
        uppdateraInterface(e, 69)
    End Sub
    ''' <summary>
    ''' Completion of BackgroundWorker70 makes no change to the buttons. Only the timer re-enables
    ''' them once the list is empty.
    ''' </summary>
    Private Sub BackgroundWorker70_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker70.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker70")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' uppdateraInterface decides what the job does. This handler only chooses the index and passes
    ''' e through.
    ''' </summary>
    Private Sub BackgroundWorker71_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker71.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 70 for BackgroundWorker71.
        uppdateraInterface(e, 70)
    End Sub
    ''' <summary>
    ''' Raised after the thread-pool work finishes. The handler leaves nothing behind except the
    ''' shorter list.
    ''' </summary>
    Private Sub BackgroundWorker71_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker71.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker71")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Worked example: with workers 53 to 72 running, index 71 is the highest index in use.
    ''' </summary>
    Private Sub BackgroundWorker72_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker72.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 71 for BackgroundWorker72.
        uppdateraInterface(e, 71)
    End Sub
    ''' <summary>
    ''' Swallows all errors, so a list that is already empty does not stop the completion event.
    ''' </summary>
    Private Sub BackgroundWorker72_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker72.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker72")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Turning the flag off is repeated in every worker, so the order in which workers start does
    ''' not matter.
    ''' </summary>
    Private Sub BackgroundWorker73_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker73.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 72 for BackgroundWorker73.
        uppdateraInterface(e, 72)
    End Sub
    ''' <summary>
    ''' e.Error is never read, so a failure in BackgroundWorker73's job leaves no trace once this
    ''' handler runs.
    ''' </summary>
    Private Sub BackgroundWorker73_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker73.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker73")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker74 passes 73 so that its index sits between BackgroundWorker73's 72 and
    ''' BackgroundWorker75's 74.
    ''' </summary>
    Private Sub BackgroundWorker74_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker74.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 73 for BackgroundWorker74.
        uppdateraInterface(e, 73)
    End Sub
    ''' <summary>
    ''' The running list is the only record that BackgroundWorker74 is still busy, and this handler
    ''' is what clears it.
    ''' </summary>
    Private Sub BackgroundWorker74_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker74.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker74")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Index 74 belongs only to this worker; reusing it in another DoWork would give two workers
    ''' the same index.
    ''' </summary>
    Private Sub BackgroundWorker75_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker75.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 74 for BackgroundWorker75.
        uppdateraInterface(e, 74)
    End Sub
    ''' <summary>
    ''' When the list count reaches 0, the next timer tick shows the "All processes finished"
    ''' balloon tip.
    ''' </summary>
    Private Sub BackgroundWorker75_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker75.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker75")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The whole job runs inside uppdateraInterface. DoWork ends as soon as that call returns or
    ''' throws.
    ''' </summary>
    Private Sub BackgroundWorker76_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker76.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 75 for BackgroundWorker76.
        uppdateraInterface(e, 75)
    End Sub
    ''' <summary>
    ''' Completed handlers run in whatever order the workers finish, so the list can empty from any
    ''' end.
    ''' </summary>
    Private Sub BackgroundWorker76_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker76.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker76")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker77 passes 76, keeping the offset of one used by every worker from 53 upward.
    ''' </summary>
    Private Sub BackgroundWorker77_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker77.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 76 for BackgroundWorker77.
        uppdateraInterface(e, 76)
    End Sub
    ''' <summary>
    ''' The name removed here must be the one added for BackgroundWorker77; any other spelling
    ''' leaves the timer polling.
    ''' </summary>
    Private Sub BackgroundWorker77_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker77.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker77")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' If uppdateraInterface sets e.Cancel, the completed handler still treats the run as finished,
    ''' because it reads neither flag.
    ''' </summary>
    Private Sub BackgroundWorker78_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker78.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 77 for BackgroundWorker78.
        uppdateraInterface(e, 77)
    End Sub
    ''' <summary>
    ''' Errors are not logged, so a failing list operation here is invisible to the user.
    ''' </summary>
    Private Sub BackgroundWorker78_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker78.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker78")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Worked example: BackgroundWorker79 passes 78, not 79.
    ''' </summary>
    Private Sub BackgroundWorker79_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker79.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 78 for BackgroundWorker79.
        uppdateraInterface(e, 78)
    End Sub
    ''' <summary>
    ''' Completion is seen by the timer only through this removal; BackgroundTimer1_Tick reads
    ''' nothing else about the worker.
    ''' </summary>
    Private Sub BackgroundWorker79_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker79.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker79")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Index 79 for worker 80 keeps the numbering one below the worker name, like all its
    ''' neighbours.
    ''' </summary>
    Private Sub BackgroundWorker80_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker80.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 79 for BackgroundWorker80.
        uppdateraInterface(e, 79)
    End Sub
    ''' <summary>
    ''' This handler removes only its own name and never touches the four action buttons;
    ''' BackgroundTimer1_Tick re-enables them.
    ''' </summary>
    Private Sub BackgroundWorker80_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker80.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker80")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs off the form's thread, so anything uppdateraInterface does to controls happens on this
    ''' worker's thread unless it marshals itself.
    ''' </summary>
    Private Sub BackgroundWorker81_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker81.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 80 for BackgroundWorker81.
        uppdateraInterface(e, 80)
    End Sub
    ''' <summary>
    ''' Raised once per run. A second run of BackgroundWorker81 needs its name listed again before
    ''' this removal has anything to remove.
    ''' </summary>
    Private Sub BackgroundWorker81_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker81.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker81")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Worked example: BackgroundWorker82 passes 81, and BackgroundWorker83 passes 82.
    ''' </summary>
    Private Sub BackgroundWorker82_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker82.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 81 for BackgroundWorker82.
        uppdateraInterface(e, 81)
    End Sub
    ''' <summary>
    ''' Completion also follows an exception in DoWork, so the batch can finish even when a job
    ''' failed.
    ''' </summary>
    Private Sub BackgroundWorker82_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker82.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker82")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The argument e is not read here before the call; uppdateraInterface gets it unchanged.
    ''' </summary>
    Private Sub BackgroundWorker83_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker83.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 82 for BackgroundWorker83.
        uppdateraInterface(e, 82)
    End Sub
    ''' <summary>
    ''' The Catch holds no code, so this handler reports nothing if removal fails.
    ''' </summary>
    Private Sub BackgroundWorker83_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker83.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker83")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker84 passes 83. Changing only one side of this pairing would make two workers
    ''' share an index.
    ''' </summary>
    Private Sub BackgroundWorker84_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker84.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 83 for BackgroundWorker84.
        uppdateraInterface(e, 83)
    End Sub
    ''' <summary>
    ''' Whatever remains listed after this removal keeps BackgroundTimer1 running on its 4000 ms
    ''' interval.
    ''' </summary>
    Private Sub BackgroundWorker84_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker84.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker84")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A thread-pool thread runs this, so several workers can be inside uppdateraInterface at the
    ''' same time, each with its own e and index.
    ''' </summary>
    Private Sub BackgroundWorker85_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker85.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 84 for BackgroundWorker85.
        uppdateraInterface(e, 84)
    End Sub
    ''' <summary>
    ''' Runs after DoWork ends, whether it succeeded, failed or was cancelled, and does the same
    ''' thing in each case.
    ''' </summary>
    Private Sub BackgroundWorker85_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker85.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker85")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Worked example: BackgroundWorker86 passes 85, one below its own number.
    ''' </summary>
    Private Sub BackgroundWorker86_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker86.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 85 for BackgroundWorker86.
        uppdateraInterface(e, 85)
    End Sub
    ''' <summary>
    ''' Removing this name is the only effect, so the batch's completion depends on it being listed
    ''' under exactly this text.
    ''' </summary>
    Private Sub BackgroundWorker86_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker86.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker86")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' DoWork for worker 87 uses index 86; keep that if the worker is renamed or reordered.
    ''' </summary>
    Private Sub BackgroundWorker87_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker87.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 86 for BackgroundWorker87.
        uppdateraInterface(e, 86)
    End Sub
    ''' <summary>
    ''' e.Error and e.Result from BackgroundWorker87's run are both dropped here.
    ''' </summary>
    Private Sub BackgroundWorker87_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker87.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker87")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' If this runs while the flag is already False, the assignment changes nothing.
    ''' </summary>
    Private Sub BackgroundWorker88_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker88.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 87 for BackgroundWorker88.
        uppdateraInterface(e, 87)
    End Sub
    ''' <summary>
    ''' Completion is independent of the other workers, so this entry can leave the list before or
    ''' after any other.
    ''' </summary>
    Private Sub BackgroundWorker88_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker88.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker88")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker89 passes 88, keeping the same offset as the workers before it.
    ''' </summary>
    Private Sub BackgroundWorker89_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker89.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 88 for BackgroundWorker89.
        uppdateraInterface(e, 88)
    End Sub
    ''' <summary>
    ''' After the last removal, BackgroundTimer1_Tick re-enables the four action buttons on its next
    ''' tick, not right away.
    ''' </summary>
    Private Sub BackgroundWorker89_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker89.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker89")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Index 89 for worker 90. The index, not the worker object, is what distinguishes this job
    ''' inside uppdateraInterface.
    ''' </summary>
    Private Sub BackgroundWorker90_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker90.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 89 for BackgroundWorker90.
        uppdateraInterface(e, 89)
    End Sub
    ''' <summary>
    ''' Any exception from the list is dropped, so this handler always returns normally to
    ''' BackgroundWorker.
    ''' </summary>
    Private Sub BackgroundWorker90_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker90.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker90")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Worked example: BackgroundWorker91 passes 90, and BackgroundWorker92 passes 91.
    ''' </summary>
    Private Sub BackgroundWorker91_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker91.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 90 for BackgroundWorker91.
        uppdateraInterface(e, 90)
    End Sub
    ''' <summary>
    ''' Even a failed or cancelled run removes this name, so BackgroundWorker91 never keeps the
    ''' batch open after it ends.
    ''' </summary>
    Private Sub BackgroundWorker91_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker91.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker91")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The job runs inside this call, and the completed handler is raised only after it returns.
    ''' </summary>
    Private Sub BackgroundWorker92_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker92.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 91 for BackgroundWorker92.
        uppdateraInterface(e, 91)
    End Sub
    ''' <summary>
    ''' The handler does not look at e, so the outcome of BackgroundWorker92's run is not recorded
    ''' here.
    ''' </summary>
    Private Sub BackgroundWorker92_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker92.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker92")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker93 passes 92, continuing the one-below pattern toward BackgroundWorker96.
    ''' </summary>
    Private Sub BackgroundWorker93_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker93.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 92 for BackgroundWorker93.
        uppdateraInterface(e, 92)
    End Sub
    ''' <summary>
    ''' Once this and every other name are gone, the timer resets the four run flags to False.
    ''' </summary>
    Private Sub BackgroundWorker93_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker93.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker93")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Index 93 for worker 94; BackgroundWorker95 uses 94, so no two indices overlap.
    ''' </summary>
    Private Sub BackgroundWorker94_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker94.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 93 for BackgroundWorker94.
        uppdateraInterface(e, 93)
    End Sub
    ''' <summary>
    ''' A completion that leaves the list empty lets the next tick stop BackgroundTimer1.
    ''' </summary>
    Private Sub BackgroundWorker94_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker94.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker94")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Worked example: BackgroundWorker95 passes 94, one below its own number.
    ''' </summary>
    Private Sub BackgroundWorker95_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker95.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 94 for BackgroundWorker95.
        uppdateraInterface(e, 94)
    End Sub
    ''' <summary>
    ''' Handles BackgroundWorker95's completion the same way whether the job succeeded, threw or was
    ''' cancelled.
    ''' </summary>
    Private Sub BackgroundWorker95_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker95.RunWorkerCompleted
        Try
            Me.RunningBackgroundslistview.Items.Remove("BackgroundWorker95")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker96 hands index 95 to uppdateraInterface on a thread-pool thread, the same
    ''' way as every other worker in this file.
    ''' </summary>
    Private Sub BackgroundWorker96_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker96.DoWork
        ' As in every worker, the Shared flag is set before the call, so it is off however many
        ' workers have already run.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Index 95 for BackgroundWorker96, the highest index passed in this file.
        uppdateraInterface(e, 95)
    End Sub
End Class
