''' <summary>
''' Checks downloading from the local FTP server through the main window and its FTPDownload window.
''' Each test that transfers a file first copies a fresh sample straight into the server's root
''' folder. It then clicks the main window's Btn_Download through Click, and answers the download
''' window that opens with Download, which records what the main window passed over and starts the
''' transfer. Success is judged by comparing the downloaded copy's bytes with the server's copy.
''' </summary>
Public Class DownloadTests

    ' The name of a new file on the server, holding CR, LF and zero bytes.
    Private Shared Function ServerFile() As String
        ' Seed 2 gives contents different from the upload tests' samples, and the random name
        ' keeps runs from colliding in the shared server root.
        Dim local = Sample("down-" & Path.GetRandomFileName(), 2)
        File.Copy(local, Path.Combine(SiteRoot, Path.GetFileName(local)))
        Return Path.GetFileName(local)
    End Function

    ' Answers FTPDownload: names the remote file and clicks its "Download From FTP".
    Private Shared Function Download(name As String, handed As List(Of String)) As Action(Of Form)
        Return Sub(f)
                   Dim window = CType(f, FTPDownload)
                   ' Captured before anything is typed, so the list shows exactly what the main
                   ' window passed to the download window when it opened it.
                   handed.AddRange({window.TxtFTPSite.Text, window.TxtDownloadPath.Text})
                   window.TxtDownFileName.Text = name
                   window.Btn_Download.PerformClick()
               End Sub
    End Function

    <Fact>
    Sub Download_FromTheMainWindowCopiesTheServersBytesIntoItsFolder()
        Dim name = ServerFile()
        Dim folder = NewFolder()
        Dim handed As New List(Of String)
        Using main = ConnectedMain()
            main.TxtDownloadPath.Text = folder
            Assert.Equal({"Selected File Downloaded Succefully from FTP Site"}, Click(main.Btn_Download, Download(name, handed)))
            ' The download window must arrive pre-filled with the connected site and the main
            ' window's folder, in that order.
            Assert.Equal({Site, folder}, handed)
            ' Any FTPDownload still visible here would mean the window stayed open after a
            ' successful download.
            Assert.False(Application.OpenForms.OfType(Of FTPDownload)().Any(Function(f) f.Visible))
        End Using
        Assert.Equal(File.ReadAllBytes(Path.Combine(SiteRoot, name)), File.ReadAllBytes(Path.Combine(folder, name)))
    End Sub

    <Fact>
    Sub Download_WindowClosedWithoutADownloadGivesNoMessage()
        Using main = ConnectedMain()
            ' Closing the window without clicking its download button must produce no message box
            ' at all.
            Assert.Empty(Click(main.Btn_Download, Sub(f) f.Close()))
        End Using
    End Sub

    <Fact>
    Sub Download_LandsInTheFolderChosenWithEitherWindowsFolderDialog()
        Dim name = ServerFile()
        Dim mainFolder = NewFolder(), downloadFolder = NewFolder()
        Using main = ConnectedMain()
            ' Cleared so that the folder can only come from the download window's own Btn_Dir
            ' dialog.
            main.TxtDownloadPath.Text = ""
            Click(main.Btn_Download,
                  Sub(f)
                      ' The nested Click runs while the outer timer is stopped, because the outer
                      ' tick calls ticker.Stop() before handing the form to this answer.
                      Click(CType(f, FTPDownload).Btn_Dir, ChooseFolder(downloadFolder))
                      Download(name, New List(Of String))(f)
                  End Sub)
            Assert.Equal(File.ReadAllBytes(Path.Combine(SiteRoot, name)), File.ReadAllBytes(Path.Combine(downloadFolder, name)))

            Click(main.Btn_Dir, ChooseFolder(mainFolder))
            Assert.Equal(mainFolder, main.TxtDownloadPath.Text)
            Click(main.Btn_Download, Download(name, New List(Of String)))
            Assert.True(File.Exists(Path.Combine(mainFolder, name)))
        End Using
    End Sub

    <Fact>
    Sub Download_BackgroundWorkerReadsTheServerFileToItsEnd()
        Dim name = ServerFile()
        ' Starts as a failure so that, if RunWorkerCompleted never fires within the wait,
        ' Assert.Null still fails.
        Dim failure As Exception = New TimeoutException()
        Using main = ConnectedMain(), start As New Button()
            main.TxtUFTPPath.Text = Site & name
            AddHandler main.BackgroundWorker1.RunWorkerCompleted, Sub(s, e) failure = e.Error
            AddHandler start.Click,
                Sub()
                    ' The wait runs inside a button click so Click's timer keeps answering message
                    ' boxes; Application.DoEvents pumps them until the worker ends or 30 s pass.
                    main.BackgroundWorker1.RunWorkerAsync()
                    Dim clock = Stopwatch.StartNew()
                    Do While main.BackgroundWorker1.IsBusy AndAlso clock.Elapsed.TotalSeconds < 30
                        Application.DoEvents()
                    Loop
                End Sub
            ' The only message expected from the worker's run is the connection notice.
            Assert.Equal({"You are connected to FTP Server"}, Click(start))
        End Using
        Assert.Null(failure)
    End Sub
End Class
