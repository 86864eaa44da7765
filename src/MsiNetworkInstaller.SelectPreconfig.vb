Imports System.IO.File
Imports System.Resources
Imports System.Runtime.InteropServices
Imports System.Management 'Gestion WMI
Imports Microsoft.Win32

Partial Public Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the five preset boxes from whichever of the ten stored presets, PreconfigAppa through
    ''' PreconfigAppj, has the selected name. The ten blocks run in turn with no early return, so if
    ''' two presets share a name, the later block's values are the ones left in the boxes and
    ''' labels. SelectedItem must be set before this runs, since every block calls ToString on it.
    ''' </summary>
    Private Sub PreconfigComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreconfigComboBox1.SelectedIndexChanged

        ' Only element 0 of PreconfigAppa is ever looked at, because the Exit For at the end of
        ' the body leaves after one pass. An empty collection, such as one cleared by
        ' DeleteConfigButton2_Click, runs no pass at all. It can never match and does not touch
        ' the button.
        For Each selectList In My.Settings.PreconfigAppa
            ' The name test sees element 0 only. For a stored preset {"Viewer", "/qn", "", "", "",
            ' ""}, choosing "Viewer" matches. A combo item whose text is "/qn" does not, because
            ' the loop has already exited before entry 1 is reached.
            If selectList = PreconfigComboBox1.SelectedItem.ToString Then
                ' Records the matched name in the form field. Every later matching block writes
                ' the same text again, since a match requires equality with the selected item. If
                ' no block matches, the field keeps the name from an earlier selection.
                PreconfigComboBox1SelectedItem = selectList
                ' Items 1 through 5 of each preset hold the parameter values, so a preset needs at
                ' least six entries for Item(5) to exist. Item(0) is never copied into a box.
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppa.Item(1).ToString
                ' Each entry goes through ToString, so a Nothing entry throws
                ' NullReferenceException. Nothing in this handler catches it. The remaining blocks
                ' are skipped, and boxes already assigned keep their new values while the rest
                ' keep the old ones.
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppa.Item(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppa.Item(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppa.Item(4).ToString
                ' With a preset of only five entries, Item(5) throws ArgumentOutOfRangeException
                ' here after boxes 1 to 4 have been updated. Box 5 then still shows the value of
                ' the previously loaded preset.
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppa.Item(5).ToString
                ' The boxes are filled whether or not presets are in use. The checkbox only
                ' decides whether the labels and lists show the preset.
                If UsepreconfigCheckBox1.Checked = True Then
                    ' Values are joined with single spaces and no quoting. For example, items "A",
                    ' "", "C", "D", "E" give "A  C D E", with a double space where the empty value
                    ' was.
                    Parameters = My.Settings.PreconfigAppa.Item(1).ToString & " " & My.Settings.PreconfigAppa.Item(2).ToString & " " & My.Settings.PreconfigAppa.Item(3).ToString & " " & My.Settings.PreconfigAppa.Item(4).ToString & " " & My.Settings.PreconfigAppa.Item(5).ToString
                    ' The selected name carries a trailing space here and in the list view entry.
                    InstallingWithAppLabel.Text = PreconfigComboBox1.SelectedItem.ToString & " "
                    ' The label shows the same joined string now held in Parameters, so entries
                    ' "A", "B", "C", "D", "E" display as "A B C D E".
                    InstallingWithLabel.Text = Parameters
                    ' Rows are appended, not replaced, and nothing in this method clears
                    ' MSIFilesListView1 or ParametersListBox1. Choosing a preset again adds
                    ' another row here and five more parameters below.
                    MSIFilesListView1.Items.Add(PreconfigComboBox1.SelectedItem.ToString & " ")
                    ' The five values go in one per row, in the same order as the boxes, so each
                    ' group of five rows lines up with PreconfigSavesTextBox1 through
                    ' PreconfigSavesTextBox5.
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppa.Item(1).ToString))
                    ' These rows are read from the settings again rather than from the boxes. The
                    ' boxes hold identical text at this point because they were filled from the
                    ' same entries a few steps earlier.
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppa.Item(2).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppa.Item(3).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppa.Item(4).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppa.Item(5).ToString))
                Else
                    ' Unchecking clears only the labels. The five boxes and the Parameters field
                    ' keep what was loaded.
                    InstallingWithAppLabel.Text = ""
                    ' Blanking the labels leaves in place any rows that an earlier checked
                    ' selection added to MSIFilesListView1 and ParametersListBox1.
                    InstallingWithLabel.Text = ""
                End If
            End If
            ' This sits outside the name test, so it runs for any non-empty PreconfigAppa whether
            ' or not element 0 matched. Selecting a name found in no preset still enables the
            ' button as long as this collection has an entry.
            AddComputerButton1.Enabled = True
            ' Leaves after the first element, whether or not it matched.
            Exit For
        Next

        ' Same steps for PreconfigAppb, including the list entries. A match here overwrites the
        ' boxes, labels and Parameters set by the first preset.
        For Each selectList In My.Settings.PreconfigAppb
            ' This block runs even when PreconfigAppa already matched. If the same name is first
            ' in both collections and the checkbox is ticked, one selection adds two rows to
            ' MSIFilesListView1 and ten entries to ParametersListBox1.
            If selectList = PreconfigComboBox1.SelectedItem.ToString Then
                PreconfigComboBox1SelectedItem = selectList
                ' Values are read straight from My.Settings. Anything SaveConfigsButton1_Click
                ' wrote into this collection therefore shows up the next time the name is
                ' selected.
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppb.Item(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppb.Item(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppb.Item(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppb.Item(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppb.Item(5).ToString
                ' The checkbox is read again in every block, but nothing in this method changes
                ' it. All matching blocks in one call therefore take the same branch.
                If UsepreconfigCheckBox1.Checked = True Then
                    Parameters = My.Settings.PreconfigAppb.Item(1).ToString & " " & My.Settings.PreconfigAppb.Item(2).ToString & " " & My.Settings.PreconfigAppb.Item(3).ToString & " " & My.Settings.PreconfigAppb.Item(4).ToString & " " & My.Settings.PreconfigAppb.Item(5).ToString
                    InstallingWithAppLabel.Text = PreconfigComboBox1.SelectedItem.ToString & " "
                    InstallingWithLabel.Text = Parameters
                    ' The row text comes from the combo box rather than from selectList. Both are
                    ' equal here, because the If above only passes on equality.
                    MSIFilesListView1.Items.Add(PreconfigComboBox1.SelectedItem.ToString & " ")
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppb.Item(1).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppb.Item(2).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppb.Item(3).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppb.Item(4).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppb.Item(5).ToString))
                Else
                    InstallingWithAppLabel.Text = ""
                    InstallingWithLabel.Text = ""
                End If
            End If
            ' As in the first block, a non-empty PreconfigAppb enables the button even when
            ' nothing matched.
            AddComputerButton1.Enabled = True
            Exit For
        Next

        ' PreconfigAppc to PreconfigAppj follow the same steps, list entries included.
        For Each selectList In My.Settings.PreconfigAppc
            ' A failure in any earlier block, such as a short preset, ends the handler before this
            ' point. Later collections are then not searched at all.
            If selectList = PreconfigComboBox1.SelectedItem.ToString Then
                PreconfigComboBox1SelectedItem = selectList
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppc.Item(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppc.Item(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppc.Item(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppc.Item(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppc.Item(5).ToString
                If UsepreconfigCheckBox1.Checked = True Then
                    ' Overwrites any string built by an earlier matching preset, with the same
                    ' single-space joining as above.
                    Parameters = My.Settings.PreconfigAppc.Item(1).ToString & " " & My.Settings.PreconfigAppc.Item(2).ToString & " " & My.Settings.PreconfigAppc.Item(3).ToString & " " & My.Settings.PreconfigAppc.Item(4).ToString & " " & My.Settings.PreconfigAppc.Item(5).ToString
                    InstallingWithAppLabel.Text = PreconfigComboBox1.SelectedItem.ToString & " "
                    InstallingWithLabel.Text = Parameters
                    MSIFilesListView1.Items.Add(PreconfigComboBox1.SelectedItem.ToString & " ")
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppc.Item(1).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppc.Item(2).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppc.Item(3).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppc.Item(4).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppc.Item(5).ToString))
                Else
                    InstallingWithAppLabel.Text = ""
                    InstallingWithLabel.Text = ""
                End If
            End If
            ' Nothing in this method sets AddComputerButton1.Enabled back to False, so once
            ' enabled it stays enabled across later selections.
            AddComputerButton1.Enabled = True
            Exit For
        Next

        ' Same lookup against PreconfigAppd. Only its first entry can match the selected name, and
        ' an emptied collection is passed over.
        For Each selectList In My.Settings.PreconfigAppd
            If selectList = PreconfigComboBox1.SelectedItem.ToString Then
                PreconfigComboBox1SelectedItem = selectList
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppd.Item(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppd.Item(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppd.Item(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppd.Item(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppd.Item(5).ToString
                If UsepreconfigCheckBox1.Checked = True Then
                    ' Empty entries still contribute their separating spaces. A preset whose five
                    ' value entries are all empty yields a Parameters value of four spaces.
                    Parameters = My.Settings.PreconfigAppd.Item(1).ToString & " " & My.Settings.PreconfigAppd.Item(2).ToString & " " & My.Settings.PreconfigAppd.Item(3).ToString & " " & My.Settings.PreconfigAppd.Item(4).ToString & " " & My.Settings.PreconfigAppd.Item(5).ToString
                    InstallingWithAppLabel.Text = PreconfigComboBox1.SelectedItem.ToString & " "
                    InstallingWithLabel.Text = Parameters
                    ' The row is appended after any rows from earlier matches in this call or from
                    ' earlier selections. The list grows by one row for each matching collection
                    ' on each ticked selection.
                    MSIFilesListView1.Items.Add(PreconfigComboBox1.SelectedItem.ToString & " ")
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppd.Item(1).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppd.Item(2).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppd.Item(3).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppd.Item(4).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppd.Item(5).ToString))
                Else
                    InstallingWithAppLabel.Text = ""
                    InstallingWithLabel.Text = ""
                End If
            End If
            AddComputerButton1.Enabled = True
            Exit For
        Next

        ' Collections are searched in the fixed order PreconfigAppa to PreconfigAppj, and each
        ' match overwrites the boxes, labels and Parameters. The last matching collection in that
        ' order decides what is left on screen.
        For Each selectList In My.Settings.PreconfigAppe
            If selectList = PreconfigComboBox1.SelectedItem.ToString Then
                PreconfigComboBox1SelectedItem = selectList
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppe.Item(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppe.Item(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppe.Item(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppe.Item(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppe.Item(5).ToString
                If UsepreconfigCheckBox1.Checked = True Then
                    Parameters = My.Settings.PreconfigAppe.Item(1).ToString & " " & My.Settings.PreconfigAppe.Item(2).ToString & " " & My.Settings.PreconfigAppe.Item(3).ToString & " " & My.Settings.PreconfigAppe.Item(4).ToString & " " & My.Settings.PreconfigAppe.Item(5).ToString
                    InstallingWithAppLabel.Text = PreconfigComboBox1.SelectedItem.ToString & " "
                    InstallingWithLabel.Text = Parameters
                    MSIFilesListView1.Items.Add(PreconfigComboBox1.SelectedItem.ToString & " ")
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppe.Item(1).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppe.Item(2).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppe.Item(3).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppe.Item(4).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppe.Item(5).ToString))
                Else
                    InstallingWithAppLabel.Text = ""
                    InstallingWithLabel.Text = ""
                End If
            End If
            AddComputerButton1.Enabled = True
            Exit For
        Next

        ' PreconfigAppf is checked whether or not an earlier collection matched, since there is no
        ' return between blocks.
        For Each selectList In My.Settings.PreconfigAppf
            If selectList = PreconfigComboBox1.SelectedItem.ToString Then
                PreconfigComboBox1SelectedItem = selectList
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppf.Item(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppf.Item(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppf.Item(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppf.Item(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppf.Item(5).ToString
                If UsepreconfigCheckBox1.Checked = True Then
                    Parameters = My.Settings.PreconfigAppf.Item(1).ToString & " " & My.Settings.PreconfigAppf.Item(2).ToString & " " & My.Settings.PreconfigAppf.Item(3).ToString & " " & My.Settings.PreconfigAppf.Item(4).ToString & " " & My.Settings.PreconfigAppf.Item(5).ToString
                    InstallingWithAppLabel.Text = PreconfigComboBox1.SelectedItem.ToString & " "
                    InstallingWithLabel.Text = Parameters
                    MSIFilesListView1.Items.Add(PreconfigComboBox1.SelectedItem.ToString & " ")
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppf.Item(1).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppf.Item(2).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppf.Item(3).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppf.Item(4).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppf.Item(5).ToString))
                Else
                    InstallingWithAppLabel.Text = ""
                    InstallingWithLabel.Text = ""
                End If
            End If
            AddComputerButton1.Enabled = True
            Exit For
        Next

        ' Same steps for PreconfigAppg, with the same requirement of at least six entries once the
        ' name matches.
        For Each selectList In My.Settings.PreconfigAppg
            If selectList = PreconfigComboBox1.SelectedItem.ToString Then
                PreconfigComboBox1SelectedItem = selectList
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppg.Item(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppg.Item(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppg.Item(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppg.Item(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppg.Item(5).ToString
                If UsepreconfigCheckBox1.Checked = True Then
                    Parameters = My.Settings.PreconfigAppg.Item(1).ToString & " " & My.Settings.PreconfigAppg.Item(2).ToString & " " & My.Settings.PreconfigAppg.Item(3).ToString & " " & My.Settings.PreconfigAppg.Item(4).ToString & " " & My.Settings.PreconfigAppg.Item(5).ToString
                    InstallingWithAppLabel.Text = PreconfigComboBox1.SelectedItem.ToString & " "
                    InstallingWithLabel.Text = Parameters
                    MSIFilesListView1.Items.Add(PreconfigComboBox1.SelectedItem.ToString & " ")
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppg.Item(1).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppg.Item(2).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppg.Item(3).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppg.Item(4).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppg.Item(5).ToString))
                Else
                    InstallingWithAppLabel.Text = ""
                    InstallingWithLabel.Text = ""
                End If
            End If
            AddComputerButton1.Enabled = True
            Exit For
        Next

        ' Each slot is addressed by its own setting name, and the save and delete handlers also
        ' list the same ten slots. Adding a slot means adding a block here as well as changing
        ' both of those handlers.
        For Each selectList In My.Settings.PreconfigApph
            If selectList = PreconfigComboBox1.SelectedItem.ToString Then
                PreconfigComboBox1SelectedItem = selectList
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigApph.Item(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigApph.Item(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigApph.Item(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigApph.Item(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigApph.Item(5).ToString
                If UsepreconfigCheckBox1.Checked = True Then
                    Parameters = My.Settings.PreconfigApph.Item(1).ToString & " " & My.Settings.PreconfigApph.Item(2).ToString & " " & My.Settings.PreconfigApph.Item(3).ToString & " " & My.Settings.PreconfigApph.Item(4).ToString & " " & My.Settings.PreconfigApph.Item(5).ToString
                    InstallingWithAppLabel.Text = PreconfigComboBox1.SelectedItem.ToString & " "
                    InstallingWithLabel.Text = Parameters
                    MSIFilesListView1.Items.Add(PreconfigComboBox1.SelectedItem.ToString & " ")
                    ParametersListBox1.Items.Add((My.Settings.PreconfigApph.Item(1).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigApph.Item(2).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigApph.Item(3).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigApph.Item(4).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigApph.Item(5).ToString))
                Else
                    InstallingWithAppLabel.Text = ""
                    InstallingWithLabel.Text = ""
                End If
            End If
            AddComputerButton1.Enabled = True
            Exit For
        Next

        ' With the checkbox cleared, a match here still refills the five boxes. Editing them and
        ' pressing SaveConfigsButton1 then writes the edits back into every collection whose first
        ' entry is this name.
        For Each selectList In My.Settings.PreconfigAppi
            If selectList = PreconfigComboBox1.SelectedItem.ToString Then
                PreconfigComboBox1SelectedItem = selectList
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppi.Item(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppi.Item(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppi.Item(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppi.Item(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppi.Item(5).ToString
                If UsepreconfigCheckBox1.Checked = True Then
                    Parameters = My.Settings.PreconfigAppi.Item(1).ToString & " " & My.Settings.PreconfigAppi.Item(2).ToString & " " & My.Settings.PreconfigAppi.Item(3).ToString & " " & My.Settings.PreconfigAppi.Item(4).ToString & " " & My.Settings.PreconfigAppi.Item(5).ToString
                    InstallingWithAppLabel.Text = PreconfigComboBox1.SelectedItem.ToString & " "
                    InstallingWithLabel.Text = Parameters
                    MSIFilesListView1.Items.Add(PreconfigComboBox1.SelectedItem.ToString & " ")
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppi.Item(1).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppi.Item(2).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppi.Item(3).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppi.Item(4).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppi.Item(5).ToString))
                Else
                    InstallingWithAppLabel.Text = ""
                    InstallingWithLabel.Text = ""
                End If
            End If
            AddComputerButton1.Enabled = True
            Exit For
        Next

        ' This is the last block, so for a name stored first in several collections,
        ' PreconfigAppj's values win when it matches. DeleteConfigButton2_Click instead clears the
        ' earliest matching collection in the same order. If the name is still offered after a
        ' delete, selecting it loads a later copy.
        For Each selectList In My.Settings.PreconfigAppj
            If selectList = PreconfigComboBox1.SelectedItem.ToString Then
                PreconfigComboBox1SelectedItem = selectList
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppj.Item(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppj.Item(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppj.Item(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppj.Item(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppj.Item(5).ToString
                If UsepreconfigCheckBox1.Checked = True Then
                    ' This is the last write to Parameters in the method. After a ticked match
                    ' here, Parameters holds PreconfigAppj's five entries joined by spaces.
                    Parameters = My.Settings.PreconfigAppj.Item(1).ToString & " " & My.Settings.PreconfigAppj.Item(2).ToString & " " & My.Settings.PreconfigAppj.Item(3).ToString & " " & My.Settings.PreconfigAppj.Item(4).ToString & " " & My.Settings.PreconfigAppj.Item(5).ToString
                    InstallingWithAppLabel.Text = PreconfigComboBox1.SelectedItem.ToString & " "
                    InstallingWithLabel.Text = Parameters
                    MSIFilesListView1.Items.Add(PreconfigComboBox1.SelectedItem.ToString & " ")
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppj.Item(1).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppj.Item(2).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppj.Item(3).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppj.Item(4).ToString))
                    ParametersListBox1.Items.Add((My.Settings.PreconfigAppj.Item(5).ToString))
                Else
                    InstallingWithAppLabel.Text = ""
                    InstallingWithLabel.Text = ""
                End If
            End If
            ' If all ten collections are empty, no loop body runs and the button keeps whatever
            ' enabled state it had before.
            AddComputerButton1.Enabled = True
            ' Leaves after element 0 of PreconfigAppj. The handler then returns with whatever the
            ' last matching block set.
            Exit For
        Next

    End Sub

End Class
