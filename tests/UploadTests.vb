''' <summary>
''' Checks uploading from the main window to the local FTP server. Each test picks a sample file
''' through Mono's Open File dialog, driven by Click with ChooseFile, then clicks Button2 and
''' compares the messages shown. OnServer then waits for the server's copy to reach the expected
''' length and returns its bytes for comparison.
''' </summary>
Public Class UploadTests

    ' The bytes the server holds under that name, once its upload has ended.
    Private Shared Function OnServer(name As String, length As Integer) As Byte()
        Dim file = Path.Combine(SiteRoot, name)
        Dim clock = Stopwatch.StartNew()
        ' The wait is needed because the server may still be writing the file after the message
        ' appears. With length 0 the check reduces to whether the file exists; after 10 s the file
        ' is read in whatever state it is in.
        Do Until (IO.File.Exists(file) AndAlso New FileInfo(file).Length >= length) OrElse clock.Elapsed.TotalSeconds > 10
            Threading.Thread.Sleep(100)
        Loop
        Return IO.File.ReadAllBytes(file)
    End Function

    <Fact>
    Sub Upload_SendsTheChosenFileUnderItsNameByteForByte()
        Dim local = Sample("up-" & Path.GetRandomFileName(), 0)
        Using main = ConnectedMain()
            Assert.Empty(Click(main.Btn_SelectFile, ChooseFile(local)))
            Assert.Equal(local, main.TxtPath.Text)
            Assert.Equal({"File uploaded to FTP"}, Click(main.Button2))
            ' A full progress bar shows the upload reported progress right to the end.
            Assert.Equal(main.ProgressBar1.Maximum, main.ProgressBar1.Value)
        End Using
        Assert.Equal(File.ReadAllBytes(local), OnServer(Path.GetFileName(local), 3000))
    End Sub

    <Fact>
    Sub Upload_SendsAPathEditedAfterChoosingUnderItsOwnName()
        Dim chosen = Sample("chosen-" & Path.GetRandomFileName(), 0)
        Dim edited = Sample("edited-" & Path.GetRandomFileName(), 1)
        Using main = ConnectedMain()
            Click(main.Btn_SelectFile, ChooseFile(chosen))
            main.TxtPath.Text = edited
            Assert.Equal({"File uploaded to FTP"}, Click(main.Button2))
        End Using
        Assert.Equal(File.ReadAllBytes(edited), OnServer(Path.GetFileName(edited), 3000))
        ' Only the edited path counts, so the first chosen file's name must never reach the
        ' server.
        Assert.False(File.Exists(Path.Combine(SiteRoot, Path.GetFileName(chosen))))
    End Sub

    <Fact>
    Sub Upload_SendsAnEmptyFileAndOneOverTwentyOneMegabytes()
        ' 0 bytes and 22 × 1024 × 1024 = 23,068,672 bytes test both edges of the file size.
        For Each length In {0, 22 * 1024 * 1024}
            Dim local = Path.Combine(NewFolder(), "size-" & Path.GetRandomFileName())
            ' For length 0, New Byte(-1) {} is an empty array, so an empty file is written.
            File.WriteAllBytes(local, New Byte(length - 1) {})
            Using main = ConnectedMain()
                Click(main.Btn_SelectFile, ChooseFile(local))
                Assert.Equal({"File uploaded to FTP"}, Click(main.Button2))
            End Using
            Assert.Equal(length, OnServer(Path.GetFileName(local), length).Length)
        Next
    End Sub

    <Fact>
    Sub Upload_SendsNothingWithoutAChosenFileOrForAMissingOne()
        Dim local = Sample("refused-" & Path.GetRandomFileName(), 0)
        Using main = ConnectedMain()
            main.TxtPath.Text = local
            ' Typing a path is not enough: without a file picked through the dialog, the upload is
            ' refused.
            Assert.Equal({"Please Select the File to Upload"}, Click(main.Button2))

            Click(main.Btn_SelectFile, ChooseFile(local))
            main.TxtPath.Text = local & ".missing"
            Assert.Equal({"Selected file doesn't exists"}, Click(main.Button2))
        End Using
        ' Neither refusal may leave a file on the server.
        Assert.Empty(Directory.GetFiles(SiteRoot, "refused-*"))
    End Sub
End Class
