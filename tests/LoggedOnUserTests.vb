Imports System.IO

''' <summary>J13 the logged-on-user command-line program, run as its users run it.</summary>
Public Class LoggedOnUserTests

    ''' <summary>
    ''' Runs LoggedOnUser.exe from the test output folder under mono, its path quoted; output is
    ''' read to the end before waiting, so a full pipe cannot block the child.
    ''' </summary>
    Private Shared Function Run(ByVal arguments As String) As String
        Dim program As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LoggedOnUser.exe")
        Dim start As New ProcessStartInfo("mono", """" & program & """ " & arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using process As Process = Process.Start(start)
            Dim output As String = process.StandardOutput.ReadToEnd
            process.WaitForExit()
            Return output.Trim
        End Using
    End Function

    <Fact>
    Public Sub PrintsTheUserOrNotLoggedInOrTheException()
        ' PCB has no UserName line, and an empty argument makes the program print an exception.
        Computers({"PCA", "UserName=LAB\alice"}, {"PCB"})
        Assert.Equal("LAB\alice", Run("PCA"))
        Assert.Equal("Not logged in", Run("PCB"))
        Assert.StartsWith("System.ArgumentOutOfRangeException", Run(""))
    End Sub
End Class
