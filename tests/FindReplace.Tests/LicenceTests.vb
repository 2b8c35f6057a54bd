Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Public Class LicenceTests

    ''' <summary>Starts the licence-server stand-in on a free port of this machine.</summary>
    Private Shared Function StartStandIn(ByRef port As Integer) As Process
        ' Binding to port 0 lets the system choose a free loopback port. The listener is stopped
        ' straight away so the Python script can bind that same port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim folder As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' The search starts at the test output folder and climbs parent folders until one holds
        ' stubs/license_server.py.
        Do Until File.Exists(Path.Combine(folder.FullName, "stubs", "license_server.py"))
            folder = folder.Parent
        Loop
        Dim server = Process.Start(New ProcessStartInfo("python3", """" & Path.Combine(folder.FullName, "stubs", "license_server.py") & """ " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Reading the script's first output line blocks until it prints, so the server is
        ' listening before the test sends any request.
        server.StandardOutput.ReadLine()
        Return server
    End Function

    <Fact>
    Public Sub ActivationIsRefusedByTheStandInAndChangesNothing()
        Dim port As Integer
        Dim server = StartStandIn(port)
        Try
            Ui.Run(Sub()
                       Ui.NewMainForm()
                       ' aik gets the local server's host and port, and aju starts empty. The
                       ' checks below can then show that a refusal leaves aju untouched.
                       FindReplace.AppState.aik = "localhost:" & port
                       FindReplace.AppState.aju = ""
                       Dim answer As String
                       Using dialog As New FindReplace.VerificationForm
                           answer = dialog.Activate("user@example.org", "ABCD-1234")
                       End Using
                       ' The answer from Activate is expected to carry the server's refusal, while
                       ' LicenseDisabled and aju both keep their earlier values.
                       Assert.Contains("refused", answer)
                       Assert.False(FindReplace.AppState.LicenseDisabled)
                       Assert.Equal("", FindReplace.AppState.aju)
                   End Sub)
        Finally
            ' The Kill sits in Finally, and Ui.Run rethrows a failed assertion here, so the Python
            ' process ends even when the test fails.
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub AnEmptyEmailOrKeyIsRefusedBeforeAnyRequest()
        Ui.Run(Sub()
                   ' Nothing listens at this address, so a request would come back as PostJson's error.
                   FindReplace.AppState.aik = "localhost:1"
                   Using answer As New ModalAnswer(DialogResult.OK), dialog As New FindReplace.VerificationForm
                       dialog.Show()
                       dialog.EmailTextBox.Text = ""
                       dialog.KeyTextBox.Text = "ABCD-1234"
                       ' Each click with one empty field should raise one message, which the OK
                       ' answer dismisses. Two clicks give a count of 2.
                       dialog.ActivateButton.PerformClick()
                       dialog.EmailTextBox.Text = "user@example.org"
                       dialog.KeyTextBox.Text = ""
                       dialog.ActivateButton.PerformClick()
                       Assert.Equal(2, answer.Count)
                       ' An AnswerLabel free of exception text shows that neither click reached
                       ' the network call.
                       Assert.DoesNotContain("Exception", dialog.AnswerLabel.Text)
                   End Using
                   Assert.False(FindReplace.AppState.LicenseDisabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub DecodeTextReversesEncodeTextForIdentityStrings()
        Dim encoder As New FindReplace.TextEncoder
        For Each identity As String In {"WD-WCC4N0123456", "00:1A:2B:3C:4D:5E", "BFEBFBFF000906EA"}
            Dim encoded = encoder.EncodeText(identity)
            ' Each sample must first come out changed, then return unchanged through DecodeText,
            ' so a decode that simply returned its input would fail.
            Assert.NotEqual(identity, encoded)
            Assert.Equal(identity, encoder.DecodeText(encoded))
        Next
    End Sub

End Class
