' Rebuilds the preset list on the installer form from ten saved settings collections,
' PreconfigAppa to PreconfigAppj, whose first six elements are a preset name followed by five
' values. loadMyconfigs empties the list and the five PreconfigSavesTextBox fields, then reads the
' collections in order from a to j. For each non-empty one it adds the name to the list and copies
' the five values into the boxes. It then selects the preset named by its argument if that name is
' listed, and otherwise the last one loaded. Any exception ends the rebuild part way and is shown
' in a message box.
Imports System.Net.Mail
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports System.Math
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Management
Imports Microsoft.Win32
Imports System.Net.NetworkInformation
Imports System.Xml.Serialization
Imports System.Security
Imports System.Web
Imports System.Windows.Forms


Partial Public Class MsiNetworkInstaller
    Inherits Form

    ''' <summary>
    ''' PreconfigComboBox1selected may be Nothing, and then only the fallback selection applies. The
    ''' method reads My.Settings but never writes it, so calling it again simply refreshes the form
    ''' from the stored values.
    ''' </summary>
    Private Sub loadMyconfigs(ByVal PreconfigComboBox1selected As String)
        Dim lastconfig As String = Nothing
        ' Items.Add below only appends, so without this Clear a second call would list every
        ' preset twice.
        PreconfigComboBox1.Items.Clear()
        ' Blanking the boxes first means that when every collection is empty, the form shows no
        ' values instead of the ones from the previously loaded preset.
        PreconfigSavesTextBox1.Text = ""
        PreconfigSavesTextBox2.Text = ""
        PreconfigSavesTextBox3.Text = ""
        PreconfigSavesTextBox4.Text = ""
        PreconfigSavesTextBox5.Text = ""


        Try
            ' Each loop reads at most one pass because of Exit For, so only element 0 is ever
            ' compared. An empty collection adds nothing and leaves the boxes and lastconfig
            ' unchanged.
            For Each datacount In My.Settings.PreconfigAppa
                ' Holds element 0, the preset's name. This is the same value that is added to the
                ' list and later recorded as lastconfig.
                Dim stringForMyconfig As Object = datacount
                ' This compares against PreconfigComboBox1SelectedItem, not the method's
                ' parameter, and sets only the combo box's SelectedText. The item that ends up
                ' selected is decided once, after all ten collections are read.
                If stringForMyconfig = PreconfigComboBox1SelectedItem Then PreconfigComboBox1.SelectedText = PreconfigComboBox1SelectedItem
                ' Index 0 is the name shown in the list, and indexes 1 to 5 fill the five boxes in
                ' order. A collection therefore needs at least six elements; a shorter one throws
                ' on one of the box lines, which jumps to the Catch and leaves every later
                ' collection unloaded.
                PreconfigComboBox1.Items.Add(My.Settings.PreconfigAppa(0).ToString)
                ' Every non-empty collection overwrites the boxes, so they end up showing the last
                ' one loaded. For example, if only PreconfigAppa and PreconfigAppc hold entries,
                ' the list shows both names and the boxes show PreconfigAppc(1) to
                ' PreconfigAppc(5).
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppa(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppa(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppa(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppa(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppa(5).ToString
                ' This is the fallback selection. Each later non-empty collection replaces it, so
                ' it always names the same preset whose values are left in the boxes.
                lastconfig = stringForMyconfig
                Exit For
            Next
            ' The loops from here repeat the steps above for PreconfigAppb to PreconfigAppj. List
            ' order follows the letter order of the collections, and any change to how a preset is
            ' read has to be made in all ten loops.
            For Each datacount In My.Settings.PreconfigAppb
                Dim stringForMyconfig As String = datacount
                If stringForMyconfig = PreconfigComboBox1SelectedItem Then PreconfigComboBox1.SelectedText = PreconfigComboBox1SelectedItem
                PreconfigComboBox1.Items.Add(My.Settings.PreconfigAppb(0).ToString)
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppb(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppb(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppb(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppb(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppb(5).ToString
                lastconfig = stringForMyconfig
                Exit For
            Next
            For Each datacount In My.Settings.PreconfigAppc
                Dim stringForMyconfig As String = datacount
                If stringForMyconfig = PreconfigComboBox1SelectedItem Then PreconfigComboBox1.SelectedText = PreconfigComboBox1SelectedItem
                PreconfigComboBox1.Items.Add(My.Settings.PreconfigAppc(0).ToString)
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppc(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppc(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppc(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppc(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppc(5).ToString
                lastconfig = stringForMyconfig
                Exit For
            Next
            For Each datacount In My.Settings.PreconfigAppd
                Dim stringForMyconfig As String = datacount
                If stringForMyconfig = PreconfigComboBox1SelectedItem Then PreconfigComboBox1.SelectedText = PreconfigComboBox1SelectedItem
                PreconfigComboBox1.Items.Add(My.Settings.PreconfigAppd(0).ToString)
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppd(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppd(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppd(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppd(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppd(5).ToString
                lastconfig = stringForMyconfig
                Exit For
            Next
            For Each datacount In My.Settings.PreconfigAppe
                Dim stringForMyconfig As String = datacount
                If stringForMyconfig = PreconfigComboBox1SelectedItem Then PreconfigComboBox1.SelectedText = PreconfigComboBox1SelectedItem
                PreconfigComboBox1.Items.Add(My.Settings.PreconfigAppe(0).ToString)
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppe(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppe(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppe(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppe(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppe(5).ToString
                lastconfig = stringForMyconfig
                Exit For
            Next
            For Each datacount In My.Settings.PreconfigAppf
                Dim stringForMyconfig As String = datacount
                If stringForMyconfig = PreconfigComboBox1SelectedItem Then PreconfigComboBox1.SelectedText = PreconfigComboBox1SelectedItem
                PreconfigComboBox1.Items.Add(My.Settings.PreconfigAppf(0).ToString)
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppf(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppf(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppf(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppf(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppf(5).ToString
                lastconfig = stringForMyconfig
                Exit For
            Next
            For Each datacount In My.Settings.PreconfigAppg
                Dim stringForMyconfig As String = datacount
                If stringForMyconfig = PreconfigComboBox1SelectedItem Then PreconfigComboBox1.SelectedText = PreconfigComboBox1SelectedItem
                PreconfigComboBox1.Items.Add(My.Settings.PreconfigAppg(0).ToString)
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppg(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppg(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppg(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppg(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppg(5).ToString
                lastconfig = stringForMyconfig
                Exit For
            Next
            For Each datacount In My.Settings.PreconfigApph
                Dim stringForMyconfig As String = datacount
                If stringForMyconfig = PreconfigComboBox1SelectedItem Then PreconfigComboBox1.SelectedText = PreconfigComboBox1SelectedItem
                PreconfigComboBox1.Items.Add(My.Settings.PreconfigApph(0).ToString)
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigApph(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigApph(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigApph(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigApph(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigApph(5).ToString
                lastconfig = stringForMyconfig
                Exit For
            Next
            For Each datacount In My.Settings.PreconfigAppi
                Dim stringForMyconfig As String = datacount
                If stringForMyconfig = PreconfigComboBox1SelectedItem Then PreconfigComboBox1.SelectedText = PreconfigComboBox1SelectedItem
                PreconfigComboBox1.Items.Add(My.Settings.PreconfigAppi(0).ToString)
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppi(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppi(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppi(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppi(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppi(5).ToString
                lastconfig = stringForMyconfig
                Exit For
            Next
            ' PreconfigAppj is read last. When it holds a preset, its name becomes the fallback
            ' selection and its values are the ones left in the boxes.
            For Each datacount In My.Settings.PreconfigAppj
                Dim stringForMyconfig As String = datacount
                If stringForMyconfig = PreconfigComboBox1SelectedItem Then PreconfigComboBox1.SelectedText = PreconfigComboBox1SelectedItem
                PreconfigComboBox1.Items.Add(My.Settings.PreconfigAppj(0).ToString)
                PreconfigSavesTextBox1.Text = My.Settings.PreconfigAppj(1).ToString
                PreconfigSavesTextBox2.Text = My.Settings.PreconfigAppj(2).ToString
                PreconfigSavesTextBox3.Text = My.Settings.PreconfigAppj(3).ToString
                PreconfigSavesTextBox4.Text = My.Settings.PreconfigAppj(4).ToString
                PreconfigSavesTextBox5.Text = My.Settings.PreconfigAppj(5).ToString
                lastconfig = stringForMyconfig
                Exit For
            Next
            ' The preset passed in is selected when it is listed, such as the one just saved.
            ' Otherwise lastconfig, the last one added above, is; if every collection was empty, it
            ' is still Nothing and no preset is selected.
            If PreconfigComboBox1selected IsNot Nothing AndAlso PreconfigComboBox1.Items.Contains(PreconfigComboBox1selected) Then lastconfig = PreconfigComboBox1selected
            ' A non-Nothing lastconfig is always in the list, because it is either a name added
            ' above or an argument confirmed by Contains. Assigning Nothing clears the selection.
            ' When the index changes, any SelectedIndexChanged handler runs with the boxes already
            ' filled.
            PreconfigComboBox1.SelectedItem = lastconfig
        Catch ex As Exception
            ' The method name is joined to the exception text with no separator. Because the Catch
            ' sits outside the loops, one short or Nothing collection stops loading for all
            ' collections after it and skips the selection step. The list and the boxes are then
            ' left only partly filled.
            MsgBox("loadMyconfigs" + ex.Message)
        End Try
        
    End Sub

End Class
