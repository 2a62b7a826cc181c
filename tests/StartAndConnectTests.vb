Imports System.Threading

Public Class StartAndConnectTests

    <Fact>
    Sub Start_OpensTheMainWindowAndKeepsRunning()
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FTPLoadUpDown.exe") & """") With {.UseShellExecute = False}
        ' Lets Mono map Windows-style paths, such as backslashes and differing case, onto the file
        ' system.
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using program = Process.Start(info)
            Try
                Dim clock = Stopwatch.StartNew()
                ' xwininfo prints each window's name in double quotes, so the quoted title matches
                ' a whole name rather than part of a longer one.
                Do Until WindowTitles().Contains("""FTP Upload and Download""") OrElse program.HasExited OrElse clock.Elapsed.TotalSeconds > 60
                    Thread.Sleep(500)
                Loop
                Assert.Contains("""FTP Upload and Download""", WindowTitles())
                ' The 2 s pause makes a program that shows its window and then quits fail the
                ' following check.
                Thread.Sleep(2000)
                Assert.False(program.HasExited)
            Finally
                ' Runs on success and on failure, so no program outlives the test.
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

    Private Function WindowTitles() As String
        Using lister = Process.Start(New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return lister.StandardOutput.ReadToEnd()
        End Using
    End Function

    <Fact>
    Sub Connect_RefusesABadPathOrAMissingUserOrPassword()
        Using main As New FTPUpDownMain()
            main.Show()
            main.TxtUFTPPath.Text = "http://127.0.0.1/"
            main.TxtUsername.Text = "ftpuser"
            main.TXTpwd.Text = "ftppass"
            ' An http address is refused before any sign-in checks, and both action groups stay
            ' disabled.
            Assert.Equal({"Please insert valid FTP URL for download"}, Click(main.Button1))
            Assert.False(main.GroupBox1.Enabled OrElse main.GroupBox2.Enabled)

            main.TxtUFTPPath.Text = Site
            ' A user of one space counts as missing, just like an empty password.
            For Each signIn In {({" ", "ftppass"}), ({"ftpuser", ""})}
                main.TxtUsername.Text = signIn(0)
                main.TXTpwd.Text = signIn(1)
                Assert.Equal({"Please provide the user name and password!"}, Click(main.Button1))
                Assert.False(main.GroupBox1.Enabled OrElse main.GroupBox2.Enabled)
            Next
        End Using
    End Sub

    <Fact>
    Sub Connect_StoresTheTrimmedSignInAndEnablesBothGroups()
        ' Spaces around both values must be trimmed before they are stored in credientials.
        Using main = ConnectedMain(" ftpuser ", "ftppass ")
            Assert.True(main.GroupBox1.Enabled AndAlso main.GroupBox2.Enabled)
            Assert.Equal("ftpuser", main.credientials.UserName)
            Assert.Equal("ftppass", main.credientials.Password)
        End Using
    End Sub
End Class
