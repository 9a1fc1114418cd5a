' Drives the built program as a user starts it, through stubs/start.sh, in a fresh working folder each time.
' Run under xvfb-run -a, after building src and stubs/Install (see the README).
Public Class InstaladorTests
    Private Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "../../../.."))
    Private ReadOnly Folder As String = Directory.CreateTempSubdirectory().FullName

    Private Function Start(program As String, arguments As String) As Process
        Return Process.Start(New ProcessStartInfo(program, arguments) With {.WorkingDirectory = Folder, .RedirectStandardOutput = True})
    End Function

    ' Waits a minute at most, then ends the process and all it started; returns what it printed.
    Private Shared Function Finish(p As Process) As String
        Dim output = p.StandardOutput.ReadToEndAsync()
        If Not p.WaitForExit(60000) Then p.Kill(True)
        Return output.Result
    End Function

    <Fact>
    Sub DownloadsTheInstallerAndStartsIt()
        Dim p = Start("bash", Root & "/stubs/start.sh 2.5")
        Dim output = Finish(p)
        Assert.Equal(0, p.ExitCode)
        Assert.Equal(File.ReadAllBytes(Folder & "/served/http:/www.updates-host.example/upd/2.5/Install_2.5.exe"),
                     File.ReadAllBytes(Folder & "/c:\windows\temp\install_2.5.exe"))
        Assert.Contains("Install stand-in ran from " & Folder & "/c:\windows\temp\install_2.5.exe", output)
    End Sub

    ' Closes the message box with Return; the program must then end by itself.
    Private Function RefuseWithMessage(program As String, arguments As String) As String
        Dim p = Start(program, arguments)
        Dim keys = Start("timeout", "60 xdotool search --sync --name ^Instalador$ key --window %1 Return")
        Finish(keys)
        Dim output = Finish(p)
        Assert.Equal(0, keys.ExitCode)
        Assert.Equal(0, p.ExitCode)
        Return output
    End Function

    <Fact>
    Sub RefusesAFileUnderTenThousandBytesOrAFailedDownload()
        Assert.DoesNotContain("Install stand-in ran", RefuseWithMessage("bash", Root & "/stubs/start.sh 2.5 0"))
        ' Again with the update server down: nothing listens on the port.
        RefuseWithMessage("env", "http_proxy=http://127.0.0.1:9 mono Instalador_2.5.exe")
    End Sub
End Class
