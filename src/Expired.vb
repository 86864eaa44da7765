''' <summary>
''' Shows a donation button whose click handler opens a web donation page in the default browser,
''' then exits the whole application.
''' </summary>
Public Class Expired

    Private Sub donatepaypal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles donatepaypal.Click
        Try
            Dim paypalsidan As New Diagnostics.Process
            Dim paypallänk As New Diagnostics.ProcessStartInfo("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
            paypalsidan.StartInfo = paypallänk
            paypallänk.WindowStyle = ProcessWindowStyle.Normal
            paypalsidan.Start()
            ' Exit runs only if Start succeeded; on failure the error is shown and the program
            ' keeps running.
            Application.Exit()

        Catch ex As Exception
            MsgBox("Could not start a webbrowser " & ex.Message)
        End Try
    End Sub

End Class
