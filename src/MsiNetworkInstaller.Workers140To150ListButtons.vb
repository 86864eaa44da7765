' Handles the finish of background workers 140 to 150 and several button, timer and column-click
' events of the installer form. Each worker's DoWork hands its DoWorkEventArgs and an index to
' uppdateraInterface. Each RunWorkerCompleted removes that worker's entry from
' RunningBackgroundslistview. BackgroundTimer1 polls that list and, once it is empty, re-enables
' the action buttons and clears the mode flags. The clear and generate handlers are shared by
' several buttons and pick their target controls from the clicked button's Tag. The column-click
' handlers share one sortColumn field, and the uninstall handler copies the selected application's
' fields into form-level variables.
Imports System
Imports System.Management
Imports System.Xml.Linq
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Threading

Partial Public Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the entry named after this worker from RunningBackgroundslistview, which
    ''' BackgroundTimer1_Tick watches to learn when every listed worker has finished; any exception
    ''' from the removal is discarded by the empty Catch.
    ''' </summary>
    Private Sub BackgroundWorker140_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker140.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker140")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Turning off the cross-thread check lets uppdateraInterface touch form controls from the
    ''' worker thread without an InvalidOperationException. The index passed is one below the
    ''' worker's number, so worker 141 passes 140.
    ''' </summary>
    Private Sub BackgroundWorker141_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker141.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 140)
    End Sub
    ''' <summary>
    ''' Same completion pattern as worker 140: only the entry keyed by this worker's own name is
    ''' removed, and errors are ignored.
    ''' </summary>
    Private Sub BackgroundWorker141_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker141.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker141")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker142_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker142.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 141)
    End Sub
    Private Sub BackgroundWorker142_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker142.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker142")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker143_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker143.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 142)
    End Sub
    Private Sub BackgroundWorker143_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker143.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker143")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Worker 144 passes index 143, keeping the same offset of one as the other workers.
    ''' </summary>
    Private Sub BackgroundWorker144_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker144.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 143)
    End Sub
    Private Sub BackgroundWorker144_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker144.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker144")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker145_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker145.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 144)
    End Sub
    Private Sub BackgroundWorker145_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker145.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker145")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker146_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker146.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 145)
    End Sub
    Private Sub BackgroundWorker146_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker146.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker146")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker147_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker147.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 146)
    End Sub
    Private Sub BackgroundWorker147_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker147.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker147")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker148_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker148.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 147)
    End Sub
    Private Sub BackgroundWorker148_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker148.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker148")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker149_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker149.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 148)
    End Sub
    Private Sub BackgroundWorker149_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker149.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker149")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Worker 150 closes the range and passes index 149, the highest index sent from these
    ''' handlers.
    ''' </summary>
    Private Sub BackgroundWorker150_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker150.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        uppdateraInterface(e, 149)
    End Sub
    Private Sub BackgroundWorker150_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker150.RunWorkerCompleted
        Try
            RunningBackgroundslistview.Items.Remove("BackgroundWorker150")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves five clear buttons. The Tag string picks the list to empty: Uninstall,
    ''' Install, ClearApplications, retriveusers or join. Any other Tag does nothing.
    ''' </summary>
    Private Sub RensaButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RensaButton1.Click, UninstallRensaButton1.Click, ClearApplications.Click, retriveusersClearComp.Click, ClearjoinButton7.Click
        ' The Tag must be set on every wired button, because this late-bound ToString call sits
        ' outside any Try and would throw on a missing Tag.
        Dim guiclear As String = sender.tag.ToString
        If guiclear = "Uninstall" Then
            Try

                UninstallcomputerListBox2ListBox1.Items.Clear()

            Catch ex As Exception

            End Try
        ElseIf guiclear = "Install" Then
            Try

                computerListBox2.Items.Clear()

            Catch ex As Exception

            End Try
        ElseIf guiclear = "ClearApplications" Then
            Try

                InstalledAppsListView1.Items.Clear()

            Catch ex As Exception

            End Try
        ElseIf guiclear = "retriveusers" Then
            Try

                retriveusersListBox1.Items.Clear()

            Catch ex As Exception

            End Try
        ElseIf guiclear = "join" Then
            Try

                joincompomterListBox1.Items.Clear()

            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Clears the log list view chosen by the button's Tag. The four tags match those of the clear
    ''' handler above, except that ClearApplications has no log here.
    ''' </summary>
    Private Sub ClearINstalllogButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearINstalllogButton1.Click, ClearUninstalllogButton1Button1.Click, retriveusersCLEARLOGButton4.Click, clerjoinlogButton6.Click
        Try

        Catch ex As Exception

        End Try
        ' As in the clear handler, the Tag is read outside any Try, so each wired button needs
        ' one.
        Dim guiclearlog As String = sender.tag.ToString
        If guiclearlog = "Uninstall" Then
            Try

                UninstallListView1.Items.Clear()

            Catch ex As Exception

            End Try
        ElseIf guiclearlog = "Install" Then
            Try

                ProgressListView1.Items.Clear()

            Catch ex As Exception

            End Try
        ElseIf guiclearlog = "retriveusers" Then
            Try

                retriveusersListView1.Items.Clear()

            Catch ex As Exception

            End Try
        ElseIf guiclearlog = "join" Then
            Try

                JoinListView1.Items.Clear()

            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Adds the typed text both to the parameter list and to the label, with a leading space. For
    ''' example, an empty label followed by "A" and then "B" reads " A B".
    ''' </summary>
    Private Sub AddparametersButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddparametersButton1.Click
        Try 'Add parameter to the listbox for the Commandline
            If Not parametersTextBox1.Text.ToString = "" Then
                ParametersListBox1.Items.Add(parametersTextBox1.Text)
                InstallingWithLabel.Text = InstallingWithLabel.Text & " " & parametersTextBox1.Text
            Else
                ' Empty text adds nothing and only prompts, so the list and the label never gain
                ' blank entries.
                MsgBox("Type a parameter")
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Resets the whole install selection, not only the parameters. The chosen MSI files, both
    ''' labels and the parameter list are emptied together, so the label text never refers to items
    ''' that are gone.
    ''' </summary>
    Private Sub ClearSelectedparametersButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearSelectedparametersButton1.Click
        Try 'Clear parameter listbox
            MSIFilesListView1.Items.Clear()
            InstallingWithAppLabel.Text = ""
            InstallingWithLabel.Text = ""
            ParametersListBox1.Items.Clear()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each pass overwrites the label, so it ends up showing only the last name in
    ''' MSIOpenFileDialog2.FileNames; with no files selected it keeps its old text.
    ''' </summary>
    Private Sub AddtoInstallparameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each Str As String In MSIOpenFileDialog2.FileNames
            InstallingWithAppLabel.Text = Str
            Str = Str
        Next
        ' The parameter label is rebuilt from ParametersListBox1 with a space after each item, so
        ' items A and B give "A B ".
        InstallingWithLabel.Text = ""
        For Each itm In ParametersListBox1.Items
            InstallingWithLabel.Text += itm & " "
        Next
    End Sub
    ''' <summary>
    ''' The interval is set to 4000 ms on every tick, so any interval the timer was started with
    ''' applies only to its first tick.
    ''' </summary>
    Private Sub BackgroundTimer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackgroundTimer1.Tick
        Try
            BackgroundTimer1.Interval = 4000
            ' An empty list means every worker's completion handler has removed its entry. Only
            ' then are the four action buttons re-enabled, the four mode flags cleared and the
            ' timer stopped, so the balloon shows once per batch.
            If RunningBackgroundslistview.Items.Count = 0 Then
                retriveusersButton1.Enabled = True
                InstallButton2.Enabled = True
                UninstallButton3.Enabled = True
                JoinButton3.Enabled = True

                retriveusers = False
                rebootcheckValue = False
                install = False
                _join = False

                BackgroundTimer1.Stop()

                NotifyIcon1.BalloonTipTitle = "MSI Network Installer Joiner"
                NotifyIcon1.BalloonTipText = "All processes finished"
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.ShowBalloonTip(333333333)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' sortColumn is shared with InstalledAppsListView1_ColumnClick, so clicking column 1 here
    ''' after column 1 there toggles the order instead of starting ascending. Sort runs with
    ''' whatever comparer is already attached, and the new ListViewItemComparer for this column and
    ''' order is attached afterwards.
    ''' </summary>
    Private Sub ProgressListView1_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ProgressListView1.ColumnClick
        ' Determine whether the column is the same as the last column clicked. 
        If e.Column <> sortColumn Then
            ' Set the sort column to the new column.
            sortColumn = e.Column
            ' Set the sort order to ascending by default.
            ProgressListView1.Sorting = SortOrder.Ascending
        Else
            ' Determine what the last sort order was and change it. 
            If ProgressListView1.Sorting = SortOrder.Ascending Then
                ProgressListView1.Sorting = SortOrder.Descending
            Else
                ProgressListView1.Sorting = SortOrder.Ascending
            End If
        End If
        ' Call the sort method to manually sort. 
        ProgressListView1.Sort()
        ' Set the ListViewItemSorter property to a new ListViewItemComparer 
        ' object. 
        ProgressListView1.ListViewItemSorter = New ListViewItemComparer(e.Column,
           ProgressListView1.Sorting)
    End Sub
    Private Sub addcomputerTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addcomputerTextBox1.TextChanged

    End Sub
    ''' <summary>
    ''' Same toggle rule as ProgressListView1: the first click on a new column sorts ascending, the
    ''' next click on it flips to descending, and the one after that flips back.
    ''' </summary>
    Private Sub InstalledAppsListView1_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles InstalledAppsListView1.ColumnClick
        ' Determine whether the column is the same as the last column clicked. 
        If e.Column <> sortColumn Then
            ' Set the sort column to the new column.
            sortColumn = e.Column
            ' Set the sort order to ascending by default.
            InstalledAppsListView1.Sorting = SortOrder.Ascending
        Else
            ' Determine what the last sort order was and change it. 
            If InstalledAppsListView1.Sorting = SortOrder.Ascending Then
                InstalledAppsListView1.Sorting = SortOrder.Descending
            Else
                InstalledAppsListView1.Sorting = SortOrder.Ascending
            End If
        End If
        ' Call the sort method to manually sort. 
        InstalledAppsListView1.Sort()
        ' Set the ListViewItemSorter property to a new ListViewItemComparer 
        ' object. 
        InstalledAppsListView1.ListViewItemSorter = New ListViewItemComparer(e.Column,
           InstalledAppsListView1.Sorting)
    End Sub
    ''' <summary>
    ''' Copies the first four sub-items of the selected row into AppToRemove, version_, removestring
    ''' and packagepath. With several rows selected, the last one wins. With none selected, the
    ''' fields keep whatever they held before.
    ''' </summary>
    Private Sub UninstallButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UninstallButton1.Click
        For Each item As ListViewItem In InstalledAppsListView1.SelectedItems

            ' The sub-items' Text is read, as Mono's ListViewSubItem.ToString does not hold the text.
            ' Removing all braces also removes any braces that were inside the text.
            AppToRemove = item.SubItems(0).Text
            AppToRemove = AppToRemove.Replace("ListViewSubItem:", "")
            AppToRemove = AppToRemove.Replace("{", "")
            AppToRemove = AppToRemove.Replace("}", "")
            AppToRemove = Trim(AppToRemove)

            ' The version goes through the same prefix, brace and trim cleanup as the name.
            version_ = item.SubItems(1).Text
            version_ = version_.Replace("ListViewSubItem:", "")
            version_ = version_.Replace("{", "")
            version_ = version_.Replace("}", "")
            version_ = Trim(version_)

            ' Braces are kept here, so "{ABC}" stays "{ABC}". Any "[" or "]" in the text turns into
            ' a brace.
            removestring = item.SubItems(2).Text
            ' Example: "ListViewSubItem: {{ABC}}" becomes " {{ABC}}", then " [ABC]", then "
            ' {ABC}", and the trim leaves "{ABC}".
            removestring = removestring.Replace("ListViewSubItem:", "")
            removestring = removestring.Replace("{{", "[")
            removestring = removestring.Replace("}}", "]")
            removestring = removestring.Replace("[", "{")
            removestring = removestring.Replace("]", "}")
            removestring = Trim(removestring)

            ' The package path gets the same cleanup as the name, so the four fields are stored
            ' without the "ListViewSubItem:" prefix or surrounding spaces.
            packagepath = item.SubItems(3).Text
            packagepath = packagepath.Replace("ListViewSubItem:", "")
            packagepath = packagepath.Replace("{", "")
            packagepath = packagepath.Replace("}", "")
            packagepath = Trim(packagepath)
        Next
        ' An empty name means no application has been picked, now or earlier. The
        ' uninstall-computers button is enabled only when a name exists.
        If AppToRemove = "" Then
            SelectedAppLabel8.Text = "Select a application on " & vbNewLine & " Installed Application´s tab"
        Else
            addUninstallComputersButton2.Enabled = True
            SelectedAppLabel8.Text = AppToRemove

        End If
        ' The computer list typed on the retrieve tab is carried over, and the third tab (index 2)
        ' is shown whether or not an application was found.
        addUninstallcomputerTextBox1.Text = RetreiveTextBox1.Text

        TabControl1.SelectedIndex = 2
    End Sub
    ''' <summary>
    ''' Appends numbered computer names to the text box chosen by the button's Tag. Each name is the
    ''' prefix text joined to a number from the matching combo box.
    ''' </summary>
    Private Sub GenerateButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateButton1.Click, addUninstallGenerateButton1.Click, GenerateUsercomputersButton3.Click, JoinGenerateButton4.Click
        Dim GenerateButtonList As String = sender.tag.ToString
        If GenerateButtonList = "Uninstall" Then
            ' A newline is added first only when the box already holds text, so the generated
            ' names start on their own line.
            If Not addUninstallcomputerTextBox1.Text = "" Then
                addUninstallcomputerTextBox1.AppendText(vbNewLine)
            End If
            ' Items are read as Integer in list order. Each number below the selected one is
            ' appended, and the selected number is appended just before returning. With items 1 to
            ' 5, prefix "PC" and 3 selected, the lines PC1, PC2 and PC3 are added.
            For Each comp As Integer In addUninstallComboBox1.Items
                If comp < addUninstallComboBox1.SelectedItem Then
                    addUninstallcomputerTextBox1.AppendText(addUninstallTextBox1.Text & comp & vbNewLine)
                ElseIf comp = addUninstallComboBox1.SelectedItem Then
                    addUninstallcomputerTextBox1.AppendText(addUninstallTextBox1.Text & comp & vbNewLine)
                    Exit Sub
                End If
            Next
        ElseIf GenerateButtonList = "Install" Then
            If Not addcomputerTextBox1.Text = "" Then
                addcomputerTextBox1.AppendText(vbNewLine)
            End If
            ' The install list uses GenerateComputersTextBox1 as the prefix and stops at the
            ' number selected in GenerateComboBox1.
            For Each comp As Integer In GenerateComboBox1.Items
                If comp < GenerateComboBox1.SelectedItem Then
                    addcomputerTextBox1.AppendText(GenerateComputersTextBox1.Text & comp & vbNewLine)
                ElseIf comp = GenerateComboBox1.SelectedItem Then
                    addcomputerTextBox1.AppendText(GenerateComputersTextBox1.Text & comp & vbNewLine)
                    Exit Sub
                End If
            Next

        ElseIf GenerateButtonList = "retriveusers" Then
            If Not addcomputersTextBox1.Text = "" Then
                addcomputersTextBox1.AppendText(vbNewLine)
            End If
            ' The retrieve-users list takes its prefix from GenerateComputersUSERSTextBox1 and its
            ' range from GenerateUsersComboBox1.
            For Each comp As Integer In GenerateUsersComboBox1.Items
                If comp < GenerateUsersComboBox1.SelectedItem Then
                    addcomputersTextBox1.AppendText(GenerateComputersUSERSTextBox1.Text & comp & vbNewLine)
                ElseIf comp = GenerateUsersComboBox1.SelectedItem Then
                    addcomputersTextBox1.AppendText(GenerateComputersUSERSTextBox1.Text & comp & vbNewLine)
                    Exit Sub
                End If
            Next
        ElseIf GenerateButtonList = "join" Then
            If Not JoinTextBox1.Text = "" Then
                JoinTextBox1.AppendText(vbNewLine)
            End If
            ' The join list takes its prefix from JoinEntercmpnamesTextBox2 and stops after the
            ' number selected in GenerateCompsComboBox1.
            For Each comp As Integer In GenerateCompsComboBox1.Items
                If comp < GenerateCompsComboBox1.SelectedItem Then
                    JoinTextBox1.AppendText(JoinEntercmpnamesTextBox2.Text & comp & vbNewLine)
                ElseIf comp = GenerateCompsComboBox1.SelectedItem Then
                    JoinTextBox1.AppendText(JoinEntercmpnamesTextBox2.Text & comp & vbNewLine)
                    Exit Sub
                End If
            Next
        End If
    End Sub
End Class
