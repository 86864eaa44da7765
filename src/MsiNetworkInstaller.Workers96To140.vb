Imports System.Management
Imports System.Security.Cryptography

Partial Public Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

    'backgroundworkers
    Private Sub BackgroundWorker96_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker96.RunWorkerCompleted
        ' Every exception from the removal is swallowed, so a completion whose list entry is
        ' absent or cannot be removed leaves no trace. It also never stops the completions of the
        ' other workers.
        Try
            ' The literal names this handler's own worker because the handler ignores sender. When
            ' a handler is copied for a new worker, this text must change together with the
            ' Handles clause, or the wrong entry is targeted.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker96")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handles binds only when BackgroundWorker97 is declared WithEvents. DoWork is raised on a
    ''' thread-pool thread, not on the thread that owns the form's controls.
    ''' </summary>
    Private Sub BackgroundWorker97_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker97.DoWork
        ' CheckForIllegalCrossThreadCalls is Shared on Control, so this assignment switches off
        ' the cross-thread check for every control in the process, not just for this worker.
        ' uppdateraInterface reaches the controls from this background thread only through Invoke.
        Control.CheckForIllegalCrossThreadCalls = False
        ' The index passed is always one less than the worker's number: BackgroundWorker97 passes
        ' 96. A worker added later has to keep this offset, or it will share an index with its
        ' neighbour.
        uppdateraInterface(e, 96)
    End Sub
    ''' <summary>
    ''' RunWorkerCompleted is raised through the synchronization context captured when
    ''' RunWorkerAsync was called. When the worker is started from the form's thread, this removal
    ''' therefore runs on that thread. The event fires whether DoWork returned, threw or was
    ''' cancelled, and the entry is removed in every case. A failure thrown inside DoWork arrives in
    ''' e.Error, which is not read here.
    ''' </summary>
    Private Sub BackgroundWorker97_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker97.RunWorkerCompleted
        ' Only the single Remove call sits inside the Try, so the Catch can absorb nothing but a
        ' failure of that call, and the form's thread then carries on with its next message.
        Try
            ' The number in this literal must equal the worker number in the Handles clause, 97
            ' here. A copy made for a BackgroundWorker141 would need "BackgroundWorker141" here
            ' and index 140 in its DoWork.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker97")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A BackgroundWorker throws InvalidOperationException when RunWorkerAsync is called while it
    ''' is busy. BackgroundWorker98 therefore never runs this handler twice at once, and this worker
    ''' never enters index 97 from two threads together.
    ''' </summary>
    Private Sub BackgroundWorker98_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker98.DoWork
        ' The flag is written before the call, so it is already False for the whole of the
        ' uppdateraInterface run that follows on this thread.
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker98 passes 97.
        uppdateraInterface(e, 97)
    End Sub
    ''' <summary>
    ''' This event is raised only after BackgroundWorker98_DoWork has returned or thrown, so the
    ''' entry leaves the list only once the uppdateraInterface(e, 97) call has ended.
    ''' </summary>
    Private Sub BackgroundWorker98_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker98.RunWorkerCompleted
        ' Completions raised on the form's thread run one at a time, so two workers finishing
        ' together do not remove entries from the list view concurrently.
        Try
            ' A failure here is caught inside this handler. The worker is no longer busy by the
            ' time this event is raised, so a swallowed failure does not block the next start of
            ' BackgroundWorker98.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker98")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' For this worker, 99 in the Handles clause minus one gives the index 98 passed below.
    ''' </summary>
    Private Sub BackgroundWorker99_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker99.DoWork
        ' The flag is set again on every run even though one assignment already affects all
        ' controls. The assignment is repeated in each DoWork, so none of them depends on another
        ' worker having started first.
        Control.CheckForIllegalCrossThreadCalls = False
        ' An exception that escapes uppdateraInterface does not end the process from this
        ' thread-pool thread. BackgroundWorker catches it and still raises
        ' BackgroundWorker99_RunWorkerCompleted afterwards.
        uppdateraInterface(e, 98)
    End Sub
    ''' <summary>
    ''' Handles ties this method to BackgroundWorker99 alone, and the method name plays no part in
    ''' the binding. Renaming the method keeps the wiring, while changing the worker in the clause
    ''' moves it to another worker.
    ''' </summary>
    Private Sub BackgroundWorker99_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker99.RunWorkerCompleted
        Try
            ' The literal ends in 99, the same number as this handler's worker and one more than
            ' the index its DoWork passes.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker99")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' e is handed on unchanged. A value that uppdateraInterface stores in e.Result, or a True it
    ''' sets in e.Cancel, is therefore what BackgroundWorker100's completion event receives.
    ''' </summary>
    Private Sub BackgroundWorker100_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker100.DoWork
        ' The same process-wide switch is written again here, so this run behaves the same whether
        ' or not any lower-numbered worker has started before it.
        Control.CheckForIllegalCrossThreadCalls = False
        ' The worker number reaches three digits here while the index stays at number minus one:
        ' 100 passes 99.
        uppdateraInterface(e, 99)
    End Sub
    ''' <summary>
    ''' Whatever DoWork left in e.Result arrives in e here, but this handler reads neither e nor
    ''' sender, so only the literal below decides its effect.
    ''' </summary>
    Private Sub BackgroundWorker100_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker100.RunWorkerCompleted
        Try
            ' The removal key grows to three digits from this worker on, "BackgroundWorker100", so
            ' the entry it targets must carry exactly this text.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker100")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Every handler here passes its worker number minus one, so a worker's number and its index
    ''' never coincide. Index 100 belongs to BackgroundWorker101, while BackgroundWorker100 uses 99.
    ''' </summary>
    Private Sub BackgroundWorker101_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker101.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker101 passes 100, so the first three-digit index belongs to this worker.
        uppdateraInterface(e, 100)
    End Sub
    ''' <summary>
    ''' The completion for 101 is raised once per run. Restarting the worker later raises it again
    ''' and repeats the same removal.
    ''' </summary>
    Private Sub BackgroundWorker101_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker101.RunWorkerCompleted
        Try
            ' "BackgroundWorker101" here pairs with index 100 in the DoWork just above, and both
            ' have to change together if this worker is renumbered.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker101")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Worker 102 runs apart from worker 101: it has separate handlers, a separate index (101
    ''' against 100) and a separate removal literal.
    ''' </summary>
    Private Sub BackgroundWorker102_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker102.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker102 passes 101.
        uppdateraInterface(e, 101)
    End Sub
    ''' <summary>
    ''' The form's thread raises this handler only after worker 102's DoWork has left
    ''' uppdateraInterface, whatever the result of that call.
    ''' </summary>
    Private Sub BackgroundWorker102_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker102.RunWorkerCompleted
        Try
            ' A removal for an entry that is absent or already gone, for instance after a second
            ' completion, goes through the same Try and cannot raise past the Catch.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker102")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' For BackgroundWorker103, 103 − 1 = 102.
    ''' </summary>
    Private Sub BackgroundWorker103_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker103.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' Across the file, the DoWork handlers pass every index from 96 to 139 exactly once, 44
        ' calls in all, so no two workers here share an index.
        uppdateraInterface(e, 102)
    End Sub
    ''' <summary>
    ''' Nothing here depends on the completions of workers 102 or 104, because each handler touches
    ''' only its own literal.
    ''' </summary>
    Private Sub BackgroundWorker103_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker103.RunWorkerCompleted
        Try
            ' The completion literals likewise run from "BackgroundWorker96" to
            ' "BackgroundWorker139", one per handler with none repeated.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker103")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Take 104 from the Handles clause and subtract one to get the 103 passed below.
    ''' </summary>
    Private Sub BackgroundWorker104_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker104.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 103)
    End Sub
    ''' <summary>
    ''' This handler runs after a cancelled run as well as after a finished or failed one, because
    ''' RunWorkerCompleted is raised for every outcome of DoWork.
    ''' </summary>
    Private Sub BackgroundWorker104_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker104.RunWorkerCompleted
        Try
            ' If this entry was never added, the Catch still contains the outcome and the handler
            ' returns normally.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker104")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker105 passes 104.
    ''' </summary>
    Private Sub BackgroundWorker105_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker105.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 104)
    End Sub
    Private Sub BackgroundWorker105_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker105.RunWorkerCompleted
        Try
            ' The literal must read "BackgroundWorker105", matching the worker whose DoWork passes
            ' 104.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker105")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker106 passes 105, keeping the number-minus-one rule.
    ''' </summary>
    Private Sub BackgroundWorker106_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker106.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 105)
    End Sub
    Private Sub BackgroundWorker106_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker106.RunWorkerCompleted
        Try
            ' The literal "BackgroundWorker106" and the index 105 are the only two values that tie
            ' this pair of handlers to its worker.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker106")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker107 passes 106, since 107 − 1 = 106.
    ''' </summary>
    Private Sub BackgroundWorker107_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker107.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 106)
    End Sub
    Private Sub BackgroundWorker107_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker107.RunWorkerCompleted
        Try
            ' Exceptions are swallowed here as in every completion handler, so nothing is reported
            ' for worker 107 whether its removal succeeds or not.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker107")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker108_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker108.DoWork
        ' BackgroundWorker108 passes 107. Any two workers running at once reach uppdateraInterface
        ' in parallel, each on its own thread-pool thread, separated only by the index.
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 107)
    End Sub
    ''' <summary>
    ''' Only completions share the form's thread, so the completion for 108 can run while the DoWork
    ''' handlers of other workers are still busy on the thread pool.
    ''' </summary>
    Private Sub BackgroundWorker108_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker108.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker108")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker109 passes 108.
    ''' </summary>
    Private Sub BackgroundWorker109_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker109.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 108)
    End Sub
    ''' <summary>
    ''' The key "BackgroundWorker109" matches the worker in this handler's own Handles clause, not
    ''' the index 108 that its DoWork passes.
    ''' </summary>
    Private Sub BackgroundWorker109_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker109.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker109")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BackgroundWorker110_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker110.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker110 passes 109.
        uppdateraInterface(e, 109)
    End Sub
    ''' <summary>
    ''' The literal "BackgroundWorker110" pairs with index 109 in the DoWork above.
    ''' </summary>
    Private Sub BackgroundWorker110_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker110.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker110")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker111_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker111.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker111 passes 110.
        uppdateraInterface(e, 110)
    End Sub
    ''' <summary>
    ''' The completion for 111 runs only after uppdateraInterface(e, 110) has returned or thrown on
    ''' its pool thread.
    ''' </summary>
    Private Sub BackgroundWorker111_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker111.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker111")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker112 passes 111.
    ''' </summary>
    Private Sub BackgroundWorker112_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker112.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 111)
    End Sub
    Private Sub BackgroundWorker112_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker112.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker112")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker113 passes 112.
    ''' </summary>
    Private Sub BackgroundWorker113_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker113.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 112)
    End Sub
    Private Sub BackgroundWorker113_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker113.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker113")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' 114 in the Handles clause gives index 113.
    ''' </summary>
    Private Sub BackgroundWorker114_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker114.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 113)
    End Sub
    Private Sub BackgroundWorker114_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker114.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker114")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker115 passes 114.
    ''' </summary>
    Private Sub BackgroundWorker115_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker115.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 114)
    End Sub
    Private Sub BackgroundWorker115_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker115.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker115")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker116 passes 115.
    ''' </summary>
    Private Sub BackgroundWorker116_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker116.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 115)
    End Sub
    Private Sub BackgroundWorker116_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker116.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker116")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker117 passes 116.
    ''' </summary>
    Private Sub BackgroundWorker117_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker117.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 116)
    End Sub
    Private Sub BackgroundWorker117_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker117.RunWorkerCompleted
        Try
            ' A mismatch between this literal and the worker number would make this handler aim at
            ' another worker's entry and leave its own in place.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker117")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker118 passes 117.
    ''' </summary>
    Private Sub BackgroundWorker118_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker118.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 117)
    End Sub
    Private Sub BackgroundWorker118_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker118.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker118")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker119 passes 118.
    ''' </summary>
    Private Sub BackgroundWorker119_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker119.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 118)
    End Sub
    Private Sub BackgroundWorker119_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker119.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker119")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker120_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker120.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker120 passes 119.
        uppdateraInterface(e, 119)
    End Sub
    Private Sub BackgroundWorker120_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker120.RunWorkerCompleted
        ' As with every completion handler here, nothing is rethrown, so a failed removal leaves
        ' the list view showing this worker as still running.
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker120")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The index reaches 120 with BackgroundWorker121, again one below the worker number.
    ''' </summary>
    Private Sub BackgroundWorker121_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker121.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 120)
    End Sub
    Private Sub BackgroundWorker121_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker121.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker121")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker122 passes 121.
    ''' </summary>
    Private Sub BackgroundWorker122_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker122.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 121)
    End Sub
    Private Sub BackgroundWorker122_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker122.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker122")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker123 passes 122.
    ''' </summary>
    Private Sub BackgroundWorker123_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker123.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 122)
    End Sub
    Private Sub BackgroundWorker123_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker123.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker123")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker124 passes 123.
    ''' </summary>
    Private Sub BackgroundWorker124_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker124.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 123)
    End Sub
    Private Sub BackgroundWorker124_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker124.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker124")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' For BackgroundWorker125, 125 − 1 = 124.
    ''' </summary>
    Private Sub BackgroundWorker125_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker125.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 124)
    End Sub
    Private Sub BackgroundWorker125_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker125.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker125")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker126 passes 125.
    ''' </summary>
    Private Sub BackgroundWorker126_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker126.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 125)
    End Sub
    Private Sub BackgroundWorker126_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker126.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker126")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker127_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker127.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker127 passes 126.
        uppdateraInterface(e, 126)
    End Sub
    Private Sub BackgroundWorker127_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker127.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker127")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker128_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker128.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker128 passes 127.
        uppdateraInterface(e, 127)
    End Sub
    Private Sub BackgroundWorker128_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker128.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker128")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker129_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker129.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker129 passes 128.
        uppdateraInterface(e, 128)
    End Sub
    Private Sub BackgroundWorker129_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker129.RunWorkerCompleted
        Try
            ' The entry for worker 129 is removed through the same swallowed-exception path as the
            ' others, so an absent entry causes no error.
            RunningBackgroundslistview.Items.Remove("BackgroundWorker129")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker130_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker130.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker130 passes 129.
        uppdateraInterface(e, 129)
    End Sub
    Private Sub BackgroundWorker130_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker130.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker130")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker131_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker131.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker131 passes 130.
        uppdateraInterface(e, 130)
    End Sub

    ''' <summary>
    ''' The handler runs even if DoWork stopped because of an exception. Removal is the only action
    ''' taken on completion, so the outcome is not reported here.
    ''' </summary>
    Private Sub BackgroundWorker131_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker131.RunWorkerCompleted
        ' Only the removal is attempted, and the handler returns normally whether it succeeds or
        ' fails.
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker131")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BackgroundWorker132_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker132.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker132 passes 131.
        uppdateraInterface(e, 131)
    End Sub

    Private Sub BackgroundWorker132_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker132.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker132")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' BackgroundWorker133 passes 132.
    ''' </summary>
    Private Sub BackgroundWorker133_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker133.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 132)
    End Sub

    Private Sub BackgroundWorker133_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker133.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker133")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' BackgroundWorker134 passes 133.
    ''' </summary>
    Private Sub BackgroundWorker134_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker134.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 133)
    End Sub

    Private Sub BackgroundWorker134_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker134.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker134")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BackgroundWorker135_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker135.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker135 passes 134.
        uppdateraInterface(e, 134)
    End Sub

    Private Sub BackgroundWorker135_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker135.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker135")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker136_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker136.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker136 passes 135.
        uppdateraInterface(e, 135)
    End Sub
    Private Sub BackgroundWorker136_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker136.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker136")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' BackgroundWorker137 passes 136.
    ''' </summary>
    Private Sub BackgroundWorker137_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker137.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 136)
    End Sub
    Private Sub BackgroundWorker137_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker137.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker137")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker138_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker138.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker138 passes 137.
        uppdateraInterface(e, 137)
    End Sub
    Private Sub BackgroundWorker138_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker138.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker138")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker139_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker139.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker139 passes 138.
        uppdateraInterface(e, 138)
    End Sub
    Private Sub BackgroundWorker139_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker139.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker139")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This is the highest-numbered worker in the file.
    ''' </summary>
    Private Sub BackgroundWorker140_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker140.DoWork
        ' In this file BackgroundWorker140 has only this DoWork handler, just as
        ' BackgroundWorker96 has only a completion handler, while each worker from 97 to 139 has
        ' both.
        Control.CheckForIllegalCrossThreadCalls = False
        ' BackgroundWorker140 passes 139, the largest index used by any handler here.
        uppdateraInterface(e, 139)
    End Sub
End Class
