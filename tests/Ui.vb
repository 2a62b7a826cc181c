' Test helpers: the local FTP server that .ci/run starts (FTP_TEST_PORT, FTP_TEST_ROOT), and a
' driver that answers the messages and dialogs a click opens: under Mono they are Forms in
' Application.OpenForms, found by a timer that ticks in their modal loop.
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Ui
    Public ReadOnly Site As String = "ftp://127.0.0.1:" & Environment.GetEnvironmentVariable("FTP_TEST_PORT") & "/"
    Public ReadOnly SiteRoot As String = Environment.GetEnvironmentVariable("FTP_TEST_ROOT")

    ' Clicks the button; each new dialog gets the next answer, each message is read and closed.
    ' A window still open after 30 s is closed, so that a test fails instead of hanging.
    Function Click(button As Button, ParamArray answers() As Action(Of Form)) As String()
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim messages As New List(Of String)
        Dim before = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToArray()
        Dim seen As New HashSet(Of Form)(before)
        Dim clock = Stopwatch.StartNew()
        Using ticker As New Timer With {.Interval = 100}
            AddHandler ticker.Tick,
                Sub()
                    ticker.Stop()
                    If clock.Elapsed.TotalSeconds > 30 Then seen.ExceptWith(seen.Except(before).ToArray())
                    For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Visible AndAlso seen.Add(o)).ToArray()
                        Dim text = Field(f, "msgbox_text")
                        If text IsNot Nothing Then messages.Add(CStr(text))
                        If text Is Nothing AndAlso pending.Count > 0 Then pending.Dequeue()(f) Else f.Close()
                    Next
                    ticker.Start()
                End Sub
            ticker.Start()
            button.PerformClick()
        End Using
        Return messages.ToArray()
    End Function

    ' Fills in Mono's Open File dialog and clicks Open.
    Function ChooseFile(path As String) As Action(Of Form)
        Return Sub(f)
                   Dim dialog = Field(f, "owner")
                   CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = path
                   CType(Field(dialog, "openSaveButton"), Button).PerformClick()
               End Sub
    End Function

    ' Fills in Mono's folder dialog and clicks OK.
    Function ChooseFolder(path As String) As Action(Of Form)
        Return Sub(f)
                   Dim dialog = CType(Field(f, "owner"), FolderBrowserDialog)
                   dialog.SelectedPath = path
                   CType(Field(dialog, "okButton"), Button).PerformClick()
               End Sub
    End Function

    Function Field(target As Object, name As String) As Object
        Dim type = target.GetType()
        Do While type IsNot Nothing
            Dim found = type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic)
            If found IsNot Nothing Then Return found.GetValue(target)
            type = type.BaseType
        Loop
        Return Nothing
    End Function

    Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    ' A file of a few KB in a folder of its own, holding CR, LF and zero bytes.
    Function Sample(name As String, seed As Integer) As String
        Dim file = Path.Combine(NewFolder(), name)
        IO.File.WriteAllBytes(file, Enumerable.Range(seed, 3000).Select(Function(i) CByte({13, 10, 0, i Mod 256}(i Mod 4))).ToArray())
        Return file
    End Function

    ' The main window, shown and connected to the local server with the launcher's user.
    Function ConnectedMain(Optional user As String = "ftpuser", Optional password As String = "ftppass") As FTPUpDownMain
        Dim main As New FTPUpDownMain()
        main.Show()
        main.TxtUFTPPath.Text = Site
        main.TxtUsername.Text = user
        main.TXTpwd.Text = password
        Assert.Equal({"You are connected to FTP Server"}, Click(main.Button1))
        Return main
    End Function
End Module
