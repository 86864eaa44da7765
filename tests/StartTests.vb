Imports System.IO

''' <summary>J1 start and run counter, J12 HowTo, Updates and About tabs.</summary>
Public Class StartTests

    <Fact>
    Public Sub Start_OpensMainWindowWithTenTabsAndVersion()
        OnUi(Sub()
                 Dim temp As String = NewFolder()
                 Dim form = Start(temp)
                 Dim version As String = Mid(Application.ProductVersion, 1, 3)
                 Assert.Equal(10, form.TabControl1.TabPages.Count)
                 Assert.EndsWith("Version " & version, form.Text)
                 Assert.Equal(version, form.infoLabel5.Text)
                 Assert.True(form.Enabled)
                 Assert.Equal("1", File.ReadAllText(Path.Combine(temp, "f68dff3r3")))
             End Sub)
    End Sub

    ''' <summary>
    ''' Eleven starts share one temp folder: start n writes n, and from the second on reggad reads n
    ''' - 1 started and 11 - n to go (start 3: 2 times, 8 to go) with tab 9 selected.
    ''' </summary>
    <Fact>
    Public Sub RunCounter_CountsStartsAndExpiresPastTen()
        OnUi(Sub()
                 Dim temp As String = NewFolder()
                 For count As Integer = 1 To 11
                     Dim form = Start(temp)
                     Assert.True(form.Enabled)
                     Assert.Equal(CStr(count), File.ReadAllText(Path.Combine(temp, "f68dff3r3")))
                     If count > 1 Then
                         Assert.StartsWith("Application started " & (count - 1) & " times, " & (11 - count) & " to go.", form.reggad.Text)
                         Assert.Equal(9, form.TabControl1.SelectedIndex)
                     End If
                     form.Close()
                     Assert.Null(OpenForm(Of MsiNetworkInstaller_.Expired))
                 Next
                 ' The twelfth start disables the main window and shows Expired.
                 Dim expiredForm = Start(temp)
                 Assert.False(expiredForm.Enabled)
                 Assert.True(OpenForm(Of MsiNetworkInstaller_.Expired).Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub HowToUpdatesAbout_ShowTheirTextsAndPictures()
        OnUi(Sub()
                 Dim form = Start()
                 ' Checks the HowTo text, that both pictures loaded and that the two version
                 ' labels agree.
                 Assert.Contains("firewall", form.Label47.Text)
                 Assert.NotNull(form.PictureBox1.Image)
                 Assert.NotNull(form.donatePictureBox1.Image)
                 Assert.Equal(form.infoLabel5.Text, form.infoLabel55.Text)
             End Sub)
    End Sub
End Class
