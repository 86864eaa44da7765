' Saves one preconfigured install set from the form into the first empty slot among ten string
' collection settings, PreconfigAppa through PreconfigAppj, tested in that order. A set is the
' package paths from PreconfigListView1 followed by the values of PreconfigTextBox1 to
' PreconfigTextBox5. Once the set is stored, loadMyconfigs is called with the last path added. An
' empty list view ends the click with a red status message before any setting is touched.
Partial Public Class MsiNetworkInstaller
    Inherits System.Windows.Forms.Form

#Region "Private Members"
#End Region
    ''' <summary>
    ''' Picks a slot by testing Count = 0 on each setting in turn. A slot that already holds entries
    ''' is skipped, so the new set lands in the lowest-lettered empty one; with PreconfigAppa and
    ''' PreconfigAppb filled, it goes into PreconfigAppc.
    ''' </summary>
    Private Sub AddmypreconfigButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddmypreconfigButton1.Click
        ' Holds the path of the item being copied; after a loop it keeps only the last item's
        ' path, which is what loadMyconfigs receives.
        Dim apptoinstall As String = Nothing
        ' This guard runs before any slot is chosen, so an empty list leaves all ten settings
        ' unchanged; past this point the loop runs at least once and apptoinstall is never Nothing
        ' when it is passed on.
        If PreconfigListView1.Items.Count = 0 Then
            NewpreconfigstatusLabel40.Text = "You havent added an install file"
            NewpreconfigstatusLabel40.ForeColor = Color.Red
            Exit Sub
        End If
        If My.Settings.PreconfigAppa.Count = 0 Then
            For Each item As ListViewItem In PreconfigListView1.Items
                ' SubItems(0).Text is the package path (Mono's ListViewSubItem.ToString does not
                ' hold it); the replacement and Trim below leave it as it is, braces included, but
                ' for outer spaces. Every slot branch below repeats these same steps.
                apptoinstall = item.SubItems(0).Text
                apptoinstall = apptoinstall.Replace("ListViewSubItem:", "")
                apptoinstall = Trim(apptoinstall)
                ' Paths are added in list view order, so the slot's first entries match the rows
                ' from top to bottom.
                My.Settings.PreconfigAppa.Add(apptoinstall.ToString)
            Next
            ' The five text box values always follow the paths, so a slot's last five entries are
            ' these fields and the rest are paths; two packages give seven entries, with paths at
            ' indexes 0 and 1 and text box values at 2 to 6. An empty text box still adds an
            ' entry, which keeps that count fixed.
            My.Settings.PreconfigAppa.Add(PreconfigTextBox1.Text)
            My.Settings.PreconfigAppa.Add(PreconfigTextBox2.Text)
            My.Settings.PreconfigAppa.Add(PreconfigTextBox3.Text)
            My.Settings.PreconfigAppa.Add(PreconfigTextBox4.Text)
            My.Settings.PreconfigAppa.Add(PreconfigTextBox5.Text)
            ' Called only after the slot holds all its entries; with rows A then B it receives B,
            ' not the whole set.
            loadMyconfigs(apptoinstall)
        ElseIf My.Settings.PreconfigAppb.Count = 0 Then
            ' Reached only when PreconfigAppa already has entries; this branch writes to
            ' PreconfigAppb with the same layout of paths followed by fields.
            For Each item As ListViewItem In PreconfigListView1.Items
                apptoinstall = item.SubItems(0).Text
                apptoinstall = apptoinstall.Replace("ListViewSubItem:", "")
                apptoinstall = Trim(apptoinstall)
                My.Settings.PreconfigAppb.Add(apptoinstall.ToString)
            Next
            My.Settings.PreconfigAppb.Add(PreconfigTextBox1.Text)
            My.Settings.PreconfigAppb.Add(PreconfigTextBox2.Text)
            My.Settings.PreconfigAppb.Add(PreconfigTextBox3.Text)
            My.Settings.PreconfigAppb.Add(PreconfigTextBox4.Text)
            My.Settings.PreconfigAppb.Add(PreconfigTextBox5.Text)
            loadMyconfigs(apptoinstall)
        ElseIf My.Settings.PreconfigAppc.Count = 0 Then
            For Each item As ListViewItem In PreconfigListView1.Items
                apptoinstall = item.SubItems(0).Text
                apptoinstall = apptoinstall.Replace("ListViewSubItem:", "")
                apptoinstall = Trim(apptoinstall)
                My.Settings.PreconfigAppc.Add(apptoinstall.ToString)
            Next
            My.Settings.PreconfigAppc.Add(PreconfigTextBox1.Text)
            My.Settings.PreconfigAppc.Add(PreconfigTextBox2.Text)
            My.Settings.PreconfigAppc.Add(PreconfigTextBox3.Text)
            My.Settings.PreconfigAppc.Add(PreconfigTextBox4.Text)
            My.Settings.PreconfigAppc.Add(PreconfigTextBox5.Text)
            loadMyconfigs(apptoinstall)
        ElseIf My.Settings.PreconfigAppd.Count = 0 Then
            For Each item As ListViewItem In PreconfigListView1.Items
                apptoinstall = item.SubItems(0).Text
                apptoinstall = apptoinstall.Replace("ListViewSubItem:", "")
                apptoinstall = Trim(apptoinstall)
                My.Settings.PreconfigAppd.Add(apptoinstall.ToString)
            Next
            My.Settings.PreconfigAppd.Add(PreconfigTextBox1.Text)
            My.Settings.PreconfigAppd.Add(PreconfigTextBox2.Text)
            My.Settings.PreconfigAppd.Add(PreconfigTextBox3.Text)
            My.Settings.PreconfigAppd.Add(PreconfigTextBox4.Text)
            My.Settings.PreconfigAppd.Add(PreconfigTextBox5.Text)
            loadMyconfigs(apptoinstall)
        ElseIf My.Settings.PreconfigAppe.Count = 0 Then
            For Each item As ListViewItem In PreconfigListView1.Items
                apptoinstall = item.SubItems(0).Text
                apptoinstall = apptoinstall.Replace("ListViewSubItem:", "")
                apptoinstall = Trim(apptoinstall)
                My.Settings.PreconfigAppe.Add(apptoinstall.ToString)
            Next
            My.Settings.PreconfigAppe.Add(PreconfigTextBox1.Text)
            My.Settings.PreconfigAppe.Add(PreconfigTextBox2.Text)
            My.Settings.PreconfigAppe.Add(PreconfigTextBox3.Text)
            My.Settings.PreconfigAppe.Add(PreconfigTextBox4.Text)
            My.Settings.PreconfigAppe.Add(PreconfigTextBox5.Text)
            loadMyconfigs(apptoinstall)
        ElseIf My.Settings.PreconfigAppf.Count = 0 Then
            For Each item As ListViewItem In PreconfigListView1.Items
                apptoinstall = item.SubItems(0).Text
                apptoinstall = apptoinstall.Replace("ListViewSubItem:", "")
                apptoinstall = Trim(apptoinstall)
                My.Settings.PreconfigAppf.Add(apptoinstall.ToString)
            Next
            My.Settings.PreconfigAppf.Add(PreconfigTextBox1.Text)
            My.Settings.PreconfigAppf.Add(PreconfigTextBox2.Text)
            My.Settings.PreconfigAppf.Add(PreconfigTextBox3.Text)
            My.Settings.PreconfigAppf.Add(PreconfigTextBox4.Text)
            My.Settings.PreconfigAppf.Add(PreconfigTextBox5.Text)
            loadMyconfigs(apptoinstall)
        ElseIf My.Settings.PreconfigAppg.Count = 0 Then
            For Each item As ListViewItem In PreconfigListView1.Items
                apptoinstall = item.SubItems(0).Text
                apptoinstall = apptoinstall.Replace("ListViewSubItem:", "")
                apptoinstall = Trim(apptoinstall)
                My.Settings.PreconfigAppg.Add(apptoinstall.ToString)
            Next
            My.Settings.PreconfigAppg.Add(PreconfigTextBox1.Text)
            My.Settings.PreconfigAppg.Add(PreconfigTextBox2.Text)
            My.Settings.PreconfigAppg.Add(PreconfigTextBox3.Text)
            My.Settings.PreconfigAppg.Add(PreconfigTextBox4.Text)
            My.Settings.PreconfigAppg.Add(PreconfigTextBox5.Text)
            loadMyconfigs(apptoinstall)
        ElseIf My.Settings.PreconfigApph.Count = 0 Then
            For Each item As ListViewItem In PreconfigListView1.Items
                apptoinstall = item.SubItems(0).Text
                apptoinstall = apptoinstall.Replace("ListViewSubItem:", "")
                apptoinstall = Trim(apptoinstall)
                My.Settings.PreconfigApph.Add(apptoinstall.ToString)
            Next
            My.Settings.PreconfigApph.Add(PreconfigTextBox1.Text)
            My.Settings.PreconfigApph.Add(PreconfigTextBox2.Text)
            My.Settings.PreconfigApph.Add(PreconfigTextBox3.Text)
            My.Settings.PreconfigApph.Add(PreconfigTextBox4.Text)
            My.Settings.PreconfigApph.Add(PreconfigTextBox5.Text)
            loadMyconfigs(apptoinstall)
        ElseIf My.Settings.PreconfigAppi.Count = 0 Then
            For Each item As ListViewItem In PreconfigListView1.Items
                apptoinstall = item.SubItems(0).Text
                apptoinstall = apptoinstall.Replace("ListViewSubItem:", "")
                apptoinstall = Trim(apptoinstall)
                My.Settings.PreconfigAppi.Add(apptoinstall.ToString)
            Next
            My.Settings.PreconfigAppi.Add(PreconfigTextBox1.Text)
            My.Settings.PreconfigAppi.Add(PreconfigTextBox2.Text)
            My.Settings.PreconfigAppi.Add(PreconfigTextBox3.Text)
            My.Settings.PreconfigAppi.Add(PreconfigTextBox4.Text)
            My.Settings.PreconfigAppi.Add(PreconfigTextBox5.Text)
            loadMyconfigs(apptoinstall)
        ElseIf My.Settings.PreconfigAppj.Count = 0 Then
            ' This is the last slot tested; when PreconfigAppj also has entries no branch runs, so
            ' the click stores nothing, calls nothing and shows no status message.
            For Each item As ListViewItem In PreconfigListView1.Items
                apptoinstall = item.SubItems(0).Text
                apptoinstall = apptoinstall.Replace("ListViewSubItem:", "")
                apptoinstall = Trim(apptoinstall)
                My.Settings.PreconfigAppj.Add(apptoinstall.ToString)
            Next
            My.Settings.PreconfigAppj.Add(PreconfigTextBox1.Text)
            My.Settings.PreconfigAppj.Add(PreconfigTextBox2.Text)
            My.Settings.PreconfigAppj.Add(PreconfigTextBox3.Text)
            My.Settings.PreconfigAppj.Add(PreconfigTextBox4.Text)
            My.Settings.PreconfigAppj.Add(PreconfigTextBox5.Text)
            ' As in every branch, the list and text boxes keep their contents after saving, so a
            ' second click with the same input stores a copy in the next empty slot.
            loadMyconfigs(apptoinstall)
        End If
    End Sub
End Class
