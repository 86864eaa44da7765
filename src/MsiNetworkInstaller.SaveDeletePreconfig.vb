' Writes back and removes saved preconfigurations, which are kept as ten settings lists,
' PreconfigAppa through PreconfigAppj. In each list, entry 0 is the name matched against the
' dropdown selection, and entries 1 to 5 pair with PreconfigSavesTextBox1 to
' PreconfigSavesTextBox5. Saving checks every list on its own and copies changed box text into
' each list whose name matches. Deleting empties only the first matching list in a to j order,
' then saves and calls loadMyconfigs. Both handlers need a dropdown selection and report any
' failure with the same message box.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Management

Partial Public Class MsiNetworkInstaller
	Inherits System.Windows.Forms.Form

#Region "OptionsStartupEtc"

	''''''Savecommand for preconfig one line created preconfigs DUE TO NEW VERSION ONLY RUNS IN FIRST IMPLEMENTATIOns
	Private Sub SaveConfigsButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveConfigsButton1.Click

		Dim selectconfig As String = Nothing
		'save function
		For Each itemapp In My.Settings.PreconfigAppa
			' The Try catches two cases: a missing selection, where SelectedItem is Nothing and
			' ToString throws, and a list with fewer than six entries, where indexes 1 to 5 throw.
			' Both end in the same message box.
			Try
				' Example: PreconfigAppa holds {"Base", "a", "b", "c", "d", "e"}, "Base" is
				' selected and PreconfigSavesTextBox2 holds "x". The list ends as {"Base", "a",
				' "x", "c", "d", "e"} and the other entries are untouched.
				If itemapp = PreconfigComboBox1.SelectedItem.ToString Then
					' Each entry is rewritten only when the box text differs from its ToString, so
					' unchanged entries keep the objects already stored there.
					If Not PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppa(1).ToString Then
						My.Settings.PreconfigAppa(1) = PreconfigSavesTextBox1.Text
					End If
					If Not PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppa(2).ToString Then
						My.Settings.PreconfigAppa(2) = PreconfigSavesTextBox2.Text
					End If
					If Not PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppa(3).ToString Then
						My.Settings.PreconfigAppa(3) = PreconfigSavesTextBox3.Text
					End If
					If Not PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppa(4).ToString Then
						My.Settings.PreconfigAppa(4) = PreconfigSavesTextBox4.Text
					End If
					If Not PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppa(5).ToString Then
						My.Settings.PreconfigAppa(5) = PreconfigSavesTextBox5.Text
					End If

					' Save runs once for each matching list. If an index throws partway through,
					' the earlier assignments stay in memory but this Save is skipped.
					My.Settings.Save()

				End If
			Catch ex As Exception
				' With no selection, this message can appear once for every non-empty list, up to
				' ten times in one click, because each loop repeats the same lookup.
				MsgBox("No selected item in dropdownbox")
			End Try
			' Placed after End Try, so it runs even after a caught exception, which limits every
			' loop to entry 0.
			Exit For
		Next
		' The loops do not stop the handler after a match. If two lists share the same first
		' entry, both receive the text box values.
		For Each itemapp1 In My.Settings.PreconfigAppb
			Try
				If itemapp1 = PreconfigComboBox1.SelectedItem.ToString Then
					If Not PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppb(1).ToString Then
						My.Settings.PreconfigAppb(1) = PreconfigSavesTextBox1.Text
					End If
					If Not PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppb(2).ToString Then
						My.Settings.PreconfigAppb(2) = PreconfigSavesTextBox2.Text
					End If
					If Not PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppb(3).ToString Then
						My.Settings.PreconfigAppb(3) = PreconfigSavesTextBox3.Text
					End If
					If Not PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppb(4).ToString Then
						My.Settings.PreconfigAppb(4) = PreconfigSavesTextBox4.Text
					End If
					If Not PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppb(5).ToString Then
						My.Settings.PreconfigAppb(5) = PreconfigSavesTextBox5.Text
					End If

					My.Settings.Save()
				End If
			Catch ex As Exception
				MsgBox("No selected item in dropdownbox")
			End Try
			Exit For
		Next
		' Same pattern for PreconfigAppc. The lists are visited a to j in order, which sets the
		' order of any message boxes and saves.
		For Each itemapp2 In My.Settings.PreconfigAppc
			Try
				If itemapp2 = PreconfigComboBox1.SelectedItem.ToString Then
					If Not PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppc(1).ToString Then
						My.Settings.PreconfigAppc(1) = PreconfigSavesTextBox1.Text
					End If
					If Not PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppc(2).ToString Then
						My.Settings.PreconfigAppc(2) = PreconfigSavesTextBox2.Text
					End If
					If Not PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppc(3).ToString Then
						My.Settings.PreconfigAppc(3) = PreconfigSavesTextBox3.Text
					End If
					If Not PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppc(4).ToString Then
						My.Settings.PreconfigAppc(4) = PreconfigSavesTextBox4.Text
					End If
					If Not PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppc(5).ToString Then
						My.Settings.PreconfigAppc(5) = PreconfigSavesTextBox5.Text
					End If

					My.Settings.Save()
				End If
			Catch ex As Exception
				MsgBox("No selected item in dropdownbox")
			End Try
			Exit For
		Next
		For Each itemapp3 In My.Settings.PreconfigAppd
			Try
				If itemapp3 = PreconfigComboBox1.SelectedItem.ToString Then
					If Not PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppd(1).ToString Then
						My.Settings.PreconfigAppd(1) = PreconfigSavesTextBox1.Text
					End If
					If Not PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppd(2).ToString Then
						My.Settings.PreconfigAppd(2) = PreconfigSavesTextBox2.Text
					End If
					If Not PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppd(3).ToString Then
						My.Settings.PreconfigAppd(3) = PreconfigSavesTextBox3.Text
					End If
					If Not PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppd(4).ToString Then
						My.Settings.PreconfigAppd(4) = PreconfigSavesTextBox4.Text
					End If
					If Not PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppd(5).ToString Then
						My.Settings.PreconfigAppd(5) = PreconfigSavesTextBox5.Text
					End If

					My.Settings.Save()
				End If
			Catch ex As Exception
				MsgBox("No selected item in dropdownbox")
			End Try
			Exit For
		Next
		' PreconfigAppe follows the same rules: only entry 0 is compared, and entries 1 to 5 are
		' the ones written.
		For Each itemapp4 In My.Settings.PreconfigAppe
			Try
				If itemapp4 = PreconfigComboBox1.SelectedItem.ToString Then
					If Not PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppe(1).ToString Then
						My.Settings.PreconfigAppe(1) = PreconfigSavesTextBox1.Text
					End If
					If Not PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppe(2).ToString Then
						My.Settings.PreconfigAppe(2) = PreconfigSavesTextBox2.Text
					End If
					If Not PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppe(3).ToString Then
						My.Settings.PreconfigAppe(3) = PreconfigSavesTextBox3.Text
					End If
					If Not PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppe(4).ToString Then
						My.Settings.PreconfigAppe(4) = PreconfigSavesTextBox4.Text
					End If
					If Not PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppe(5).ToString Then
						My.Settings.PreconfigAppe(5) = PreconfigSavesTextBox5.Text
					End If

					My.Settings.Save()
				End If
			Catch ex As Exception
				MsgBox("No selected item in dropdownbox")
			End Try
			Exit For
		Next
		For Each itemapp5 In My.Settings.PreconfigAppf
			Try
				If itemapp5 = PreconfigComboBox1.SelectedItem.ToString Then
					If Not PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppf(1).ToString Then
						My.Settings.PreconfigAppf(1) = PreconfigSavesTextBox1.Text
					End If
					If Not PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppf(2).ToString Then
						My.Settings.PreconfigAppf(2) = PreconfigSavesTextBox2.Text
					End If
					If Not PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppf(3).ToString Then
						My.Settings.PreconfigAppf(3) = PreconfigSavesTextBox3.Text
					End If
					If Not PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppf(4).ToString Then
						My.Settings.PreconfigAppf(4) = PreconfigSavesTextBox4.Text
					End If
					If Not PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppf(5).ToString Then
						My.Settings.PreconfigAppf(5) = PreconfigSavesTextBox5.Text
					End If

					My.Settings.Save()
				End If
			Catch ex As Exception
				MsgBox("No selected item in dropdownbox")
			End Try
			Exit For
		Next
		' PreconfigAppg, like the others, is saved only when its name matches. A non-matching list
		' is neither written nor saved.
		For Each itemapp6 In My.Settings.PreconfigAppg
			Try
				If itemapp6 = PreconfigComboBox1.SelectedItem.ToString Then
					If Not PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppg(1).ToString Then
						My.Settings.PreconfigAppg(1) = PreconfigSavesTextBox1.Text
					End If
					If Not PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppg(2).ToString Then
						My.Settings.PreconfigAppg(2) = PreconfigSavesTextBox2.Text
					End If
					If Not PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppg(3).ToString Then
						My.Settings.PreconfigAppg(3) = PreconfigSavesTextBox3.Text
					End If
					If Not PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppg(4).ToString Then
						My.Settings.PreconfigAppg(4) = PreconfigSavesTextBox4.Text
					End If
					If Not PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppg(5).ToString Then
						My.Settings.PreconfigAppg(5) = PreconfigSavesTextBox5.Text
					End If

					My.Settings.Save()
				End If
			Catch ex As Exception
				MsgBox("No selected item in dropdownbox")
			End Try
			Exit For
		Next
		' PreconfigApph is checked here even if an earlier list already matched the same name.
		For Each itemapp62 In My.Settings.PreconfigApph
			Try
				If itemapp62 = PreconfigComboBox1.SelectedItem.ToString Then
					If Not PreconfigSavesTextBox1.Text = My.Settings.PreconfigApph(1).ToString Then
						My.Settings.PreconfigApph(1) = PreconfigSavesTextBox1.Text
					End If
					If Not PreconfigSavesTextBox2.Text = My.Settings.PreconfigApph(2).ToString Then
						My.Settings.PreconfigApph(2) = PreconfigSavesTextBox2.Text
					End If
					If Not PreconfigSavesTextBox3.Text = My.Settings.PreconfigApph(3).ToString Then
						My.Settings.PreconfigApph(3) = PreconfigSavesTextBox3.Text
					End If
					If Not PreconfigSavesTextBox4.Text = My.Settings.PreconfigApph(4).ToString Then
						My.Settings.PreconfigApph(4) = PreconfigSavesTextBox4.Text
					End If
					If Not PreconfigSavesTextBox5.Text = My.Settings.PreconfigApph(5).ToString Then
						My.Settings.PreconfigApph(5) = PreconfigSavesTextBox5.Text
					End If

					My.Settings.Save()
				End If
			Catch ex As Exception
				MsgBox("No selected item in dropdownbox")
			End Try
			Exit For
		Next
		For Each itemapp7 In My.Settings.PreconfigAppi
			Try
				If itemapp7 = PreconfigComboBox1.SelectedItem.ToString Then
					If Not PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppi(1).ToString Then
						My.Settings.PreconfigAppi(1) = PreconfigSavesTextBox1.Text
					End If
					If Not PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppi(2).ToString Then
						My.Settings.PreconfigAppi(2) = PreconfigSavesTextBox2.Text
					End If
					If Not PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppi(3).ToString Then
						My.Settings.PreconfigAppi(3) = PreconfigSavesTextBox3.Text
					End If
					If Not PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppi(4).ToString Then
						My.Settings.PreconfigAppi(4) = PreconfigSavesTextBox4.Text
					End If
					If Not PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppi(5).ToString Then
						My.Settings.PreconfigAppi(5) = PreconfigSavesTextBox5.Text
					End If

					My.Settings.Save()
				End If
			Catch ex As Exception
				MsgBox("No selected item in dropdownbox")
			End Try
			Exit For
		Next
		' PreconfigAppj is the last list. No reload follows, because entry 0, the name shown in
		' the dropdown, is never written by this handler.
		For Each itemapp9 In My.Settings.PreconfigAppj
			Try
				If itemapp9 = PreconfigComboBox1.SelectedItem.ToString Then
					If Not PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppj(1).ToString Then
						My.Settings.PreconfigAppj(1) = PreconfigSavesTextBox1.Text
					End If
					If Not PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppj(2).ToString Then
						My.Settings.PreconfigAppj(2) = PreconfigSavesTextBox2.Text
					End If
					If Not PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppj(3).ToString Then
						My.Settings.PreconfigAppj(3) = PreconfigSavesTextBox3.Text
					End If
					If Not PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppj(4).ToString Then
						My.Settings.PreconfigAppj(4) = PreconfigSavesTextBox4.Text
					End If
					If Not PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppj(5).ToString Then
						My.Settings.PreconfigAppj(5) = PreconfigSavesTextBox5.Text
					End If

					My.Settings.Save()
				End If
			Catch ex As Exception
				MsgBox("No selected item in dropdownbox")
			End Try
			Exit For
		Next
	End Sub

	''' <summary>
	''' Empties the saved preconfig whose first entry is the selected one, so that
	''' AddmypreconfigButton1_Click reuses its slot, then saves and reloads the list.
	''' </summary>
	Private Sub DeleteConfigButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteConfigButton2.Click
		Try
			' Reading the selection first means a missing selection throws before any list is
			' touched or saved, and goes straight to the message box.
			Dim selectconfig As String = PreconfigComboBox1.SelectedItem.ToString
			' The array literal gathers the same ten settings lists the save handler walks, in the
			' same a to j order, so the first list with a matching name is the one cleared.
			For Each config As System.Collections.ArrayList In {My.Settings.PreconfigAppa, My.Settings.PreconfigAppb, My.Settings.PreconfigAppc, My.Settings.PreconfigAppd, My.Settings.PreconfigAppe, My.Settings.PreconfigAppf, My.Settings.PreconfigAppg, My.Settings.PreconfigApph, My.Settings.PreconfigAppi, My.Settings.PreconfigAppj}
				' The Count check skips lists emptied by an earlier delete, which would otherwise
				' throw on entry 0. Comparing ToString results makes this a string match against
				' the dropdown text.
				If config.Count > 0 AndAlso config(0).ToString = selectconfig Then
					config.Clear()
					' Exit For stops after one clear. When two lists share a name, only the
					' earlier one in a to j order is emptied and the other stays.
					Exit For
				End If
			Next
			' Save runs even when no list matched, which then writes the lists as they were.
			My.Settings.Save()
			' The reload runs after the clear and the Save, so the dropdown is rebuilt once the
			' list is already empty.
			loadMyconfigs(Nothing)
		Catch ex As Exception
			' Any other exception in this block, such as one from Save or from the reload, also
			' shows this dropdown message.
			MsgBox("No selected item in dropdownbox")
		End Try
	End Sub

#End Region
End Class
