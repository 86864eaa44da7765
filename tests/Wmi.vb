Imports System.IO
Imports System.Reflection

''' <summary>
''' The remote computers of the WMI stand-in for a test (files in a new folder named by
''' WMI_COMPUTERS), the sample package, and the file dialogs answered as a user does.
''' </summary>
Public Module Wmi
    Private folder As String
    Private package As String

    ''' <summary>Starts a new set of computers, each "NAME" followed by its Key=Value lines.</summary>
    Public Sub Computers(ParamArray computer As String()())
        folder = NewFolder()
        Environment.SetEnvironmentVariable("WMI_COMPUTERS", folder)
        For Each lines As String() In computer
            File.WriteAllLines(Path.Combine(folder, lines(0) & ".txt"), lines.Skip(1))
        Next
    End Sub

    Public Function Computer(ByVal name As String) As String()
        Return File.ReadAllLines(Path.Combine(folder, name & ".txt"))
    End Function

    ''' <summary>A copy of the package built from Sample.wxs with wixl, in a folder of its own.</summary>
    Public Function SamplePackage() As String
        If package Is Nothing Then
            package = Path.Combine(NewFolder(), "Sample.msi")
            Build("Sample.wxs", package)
        End If
        Dim copy As String = Path.Combine(NewFolder(), "Sample.msi")
        File.Copy(package, copy)
        Return copy
    End Function

    ''' <summary>Other Tool, Sample.wxs with a product code of its own, built into the folder.</summary>
    Public Function OtherPackage(ByVal folder As String) As String
        Dim source As String = Path.Combine(folder, "Other.wxs")
        File.WriteAllText(source, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sample.wxs")).Replace("7C11}", "7C22}").Replace("Sample Tool", "Other Tool"))
        Build(source, Path.Combine(folder, "Other.msi"))
        Return Path.Combine(folder, "Other.msi")
    End Function

    Private Sub Build(ByVal source As String, ByVal msi As String)
        Dim wixl As New ProcessStartInfo("wixl", "-o """ & msi & """ """ & source & """") With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        Using build As Process = Process.Start(wixl)
            build.WaitForExit()
            Assert.Equal(0, build.ExitCode)
        End Using
    End Sub

    ''' <summary>Answers the file dialog with the file name, as typed in its box before OK.</summary>
    Public Function ChooseFile(ByVal dialog As FileDialog, ByVal fileName As String) As Func(Of Form, Boolean)
        Dim hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Return Function(form)
                   Dim nameBox As ComboBox = CType(GetType(FileDialog).GetField("fileNameComboBox", hidden).GetValue(dialog), ComboBox)
                   If nameBox Is Nothing OrElse nameBox.FindForm IsNot form Then Return False
                   nameBox.Text = fileName
                   CType(GetType(FileDialog).GetField("openSaveButton", hidden).GetValue(dialog), Button).PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>Clicks one of the four action buttons and waits until the timer says all finished.</summary>
    Public Function RunJob(ByVal form As MsiNetworkInstaller_.MsiNetworkInstaller, ByVal button As Button) As String
        Dim message As String = Answer(Sub() Press(button))
        If message Is Nothing Then Pump(Function() form.JoinButton3.Enabled)
        Return message
    End Function

    ''' <summary>The texts of a row's columns.</summary>
    Public Function Row(ByVal list As ListView, ByVal computerName As String) As String()
        Return list.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = computerName).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray
    End Function
End Module
