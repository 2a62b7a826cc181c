Imports System.Net
Imports System.Threading
Imports System.Net.FtpWebRequest
Imports System.ComponentModel
Imports System.IO

Public Class FTPUpDownMain

    ''' <summary>
    ''' Assigned only in Button1_Click, and only when both login fields are filled, so it is Nothing
    ''' until then; each upload request uses it.
    ''' </summary>
    Public credientials As System.Net.NetworkCredential
    ''' <summary>
    ''' Starts empty so the upload's length check blocks uploading before any file has been picked.
    ''' </summary>
    Dim PvS_FileName As String = ""
    ''' <summary>
    ''' Holds the last folder picked in Btn_Dir_Click.
    ''' </summary>
    Dim PvCS_FoldName As String

    Public m_CountTo As Integer = 0

    ''' <summary>
    ''' Makes Timer1 tick every 250 ms and attaches ProgressBar1_Validating to Tick, so that handler
    ''' runs alongside Timer1_Tick on each tick.
    ''' </summary>
    Public Sub Increment(ByVal value As Integer)
        Timer1.Interval = 250
        AddHandler Timer1.Tick, AddressOf ProgressBar1_Validating

        Timer1.Start()
    End Sub

    Private Sub Btn_SelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SelectFile.Click

        Dim Open As System.Windows.Forms.OpenFileDialog
        Open = New System.Windows.Forms.OpenFileDialog

        Open.Title = "Open File Dialog"  ' the title of the opend dialogbox 
        Open.InitialDirectory = "C:\"  ' the initail directory
        Open.Filter = "All files (*.*)|*.*|All files (*.*)|*.*" 'the filetypes
        ' FilterIndex counts from 1, so 2 selects the second filter entry.
        Open.FilterIndex = 2
        Open.RestoreDirectory = True
        If Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TxtPath.Text = Open.FileName        'getting the entire address of the file
            ' Name without its folder; the upload checks that a file was chosen.
            PvS_FileName = Open.SafeFileName          'only filename

        End If

        Return

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Either an empty path box or no dialog pick stops the upload here.
        If (TxtPath.Text.Length = 0 Or PvS_FileName.Length = 0) Then
            'If the user hasnot selected a file"

            MessageBox.Show("Please Select the File to Upload")
            Return
        End If


        ' Checks the path in the box; its file name becomes the remote file name.
        If System.IO.File.Exists(TxtPath.Text) = False Then
            MessageBox.Show("Selected file doesn't exists") 'Warns the user
            Return
        End If

        'Create FTP Request.
        Dim request As FtpWebRequest
        request = DirectCast(WebRequest.Create(TxtUFTPPath.Text & Path.GetFileName(TxtPath.Text)), FtpWebRequest)

        'Set Credentials.
        request.Credentials = credientials
        'Which type of method will be used.
        request.Method = WebRequestMethods.Ftp.UploadFile

        'Read bytes from selected file.
        Dim bytes() As Byte = File.ReadAllBytes(TxtPath.Text)

        'Send bytes.
        Using requestStrem As Stream = request.GetRequestStream()

            ' Walks the file in 1024-byte blocks; for 2500 bytes counter takes 0, 1024 and 2048.
            For counter As Integer = 0 To bytes.Length Step 1024

                ' Scales the offset to the bar's range; with Maximum 100, offset 1024 of 2500 bytes
                ' gives 40.96, stored as 41. An empty file divides by 1 and stays at 0.
                Me.ProgressBar1.Value = ((CLng(counter) * Me.ProgressBar1.Maximum) / Math.Max(bytes.Length, 1))

                ' Remaining bytes, capped at one block: at counter 2048 of 2500 it is 452, so the
                ' last write sends 452 bytes.
                Dim number As Double = bytes.Length - counter
                If (number > 1024) Then

                    number = 1024

                End If
                requestStrem.Write(bytes, counter, number)
                Me.ProgressBar1.Value = Me.ProgressBar1.Maximum

            Next
            'Close opened and created streams.
            requestStrem.Close()
            requestStrem.Dispose()
        End Using

        'Show successfull upload message to user.
        MsgBox("File uploaded to FTP", MsgBoxStyle.OkOnly, "Upload Complete")
        ' WebBrowser1 shows the FTP URL set in Button1_Click, so reloading lists the new file.
        WebBrowser1.Refresh()
    End Sub

    Private Sub Btn_Dir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Dir.Click

        ' Only a box holding a single space triggers this message, and the method goes on to the
        ' dialog either way.
        If TxtDownloadPath.Text = " " Then
            MsgBox("Please select the Directory ")
        End If
        Dim FB As System.Windows.Forms.FolderBrowserDialog

        ' Show the FolderBrowserDialog.

        FB = New System.Windows.Forms.FolderBrowserDialog
        ' Lets the user create a new folder from inside the dialog.
        FB.ShowNewFolderButton = True

        If (FB.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            TxtDownloadPath.Text = FB.SelectedPath

            PvCS_FoldName = TxtDownloadPath.Text 'can be manippulated furthe to use as string
        End If
    End Sub
    Private Sub Btn_Download_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Download.Click

        ' The download runs in FTPDownload, handed this window's FTP path and folder.
        FTPDownload.TxtFTPSite.Text = TxtUFTPPath.Text
        FTPDownload.TxtDownloadPath.Text = TxtDownloadPath.Text
        ' Any result other than OK, such as closing the dialog, returns without a message.
        If FTPDownload.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Return
        End If

        MessageBox.Show("Selected File Downloaded Succefully from FTP Site")
        ' The folder path is turned into a local file URI, so WebBrowser2 shows the folder's
        ' contents.
        WebBrowser2.Url = New Uri(FTPDownload.TxtDownloadPath.Text)

    End Sub

    Private Sub FTPUpDownMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both boxes stay disabled until Button1_Click accepts a URL and login, so upload and
        ' download can't start without credentials.
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If TxtUFTPPath.Text <> "" AndAlso TxtUFTPPath.Text.StartsWith("ftp://") Then
            ' Navigation happens before the login fields are checked, so the listing loads even
            ' when they are empty.
            WebBrowser1.Url = New Uri(TxtUFTPPath.Text)
            ' The user name is trimmed for this check; the password is not.
            If TxtUsername.Text.Trim() = "" Or TXTpwd.Text = "" Then

                GroupBox1.Enabled = False
                GroupBox2.Enabled = False
                MessageBox.Show("Please provide the user name and password!")
            ElseIf TxtUsername.Text <> " " Or TXTpwd.Text <> "" Then

                GroupBox1.Enabled = True
                GroupBox2.Enabled = True
                ' Both values are trimmed, so spaces around the password are dropped.
                credientials = New System.Net.NetworkCredential(Me.TxtUsername.Text.Trim, Me.TXTpwd.Text.Trim)
                MessageBox.Show("You are connected to FTP Server")
            End If
        ElseIf (Not TxtUFTPPath.Text.StartsWith("ftp://")) Then
            MessageBox.Show("Please insert valid FTP URL for download", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' FileLen gives the file size in bytes; the timer stops once the bar value reaches it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgressBar1.Value += 1
        If ProgressBar1.Value >= FileLen(TxtPath.Text) Then
            Timer1.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Also attached to Timer1.Tick by Increment; ProgressBar.Increment clamps at Maximum, and
    ''' reaching Maximum stops the timer.
    ''' </summary>
    Private Sub ProgressBar1_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ProgressBar1.Validating
        ProgressBar1.Increment(1)
        If ProgressBar1.Value = ProgressBar1.Maximum Then
            Timer1.Stop()
        End If
    End Sub


    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where attached to a ProgressChanged event; the
    ''' percentage must lie within the bar's range.
    ''' </summary>
    Protected Sub ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        ProgressBar1.Value = e.ProgressPercentage
    End Sub


    Private Sub TxtUFTPPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUFTPPath.TextChanged

    End Sub

    ''' <summary>
    ''' Runs on the worker's thread with a new request for the URL text.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim webResponse As WebResponse

        Try

            Dim webRequest As WebRequest = WebRequest.Create(TxtUFTPPath.Text)
            webResponse = webRequest.GetResponse()

        Catch ex As Exception
            MessageBox.Show("An error occurred while downloading file. Possibe causes:" + ControlChars.CrLf + _
                            "1) File doesn't exist" + ControlChars.CrLf + _
                            "2) Remote server error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
        MessageBox.Show("You are connected to FTP Server")
        ' ContentLength is -1 when the server does not report a size.
        Dim fileSize As Long = webResponse.ContentLength

        Dim totalBytesRead As Integer
        Dim downloadRate As Double = -1.0
        Dim sw As New Stopwatch()
        Dim secondCounter As Integer = 0

        ' download file
        While (True)

            ' check if user wants to abort our thread
            If (BackgroundWorker1.CancellationPending) Then
                Exit While
            End If

            ' start stopwatch for calculating download rate
            sw.Start()

            ' read bytes from stream
            Dim data(4095) As Byte
            ' Read returns 0 only at the end of the stream, which ends the loop.
            Dim readBytes As Integer = webResponse.GetResponseStream().Read(data, 0, data.Length)
            If readBytes = 0 Then Exit While

            ' update total read bytes
            totalBytesRead += readBytes

            ' ContentLength is -1 when the server does not tell the size.
            Dim percentage As Int16 = If(fileSize > 0, CShort((CLng(totalBytesRead) * 100) / fileSize), -1)

            ' calculate download rate
            sw.Stop()
            ' Counts reads, not seconds; every fifth read a rate is computed.
            secondCounter += 1

            If (secondCounter >= 5) Then
                ' Assumes five full 4096-byte reads: 20480 bytes over 2000 ms of stopwatch time
                ' gives 10240 bytes per second. At 0 ms the Double division yields Infinity rather
                ' than throwing.
                downloadRate = ((4096 * 5) / (sw.ElapsedMilliseconds / 1000))
                ' reset variables
                sw.Reset()
                ' Clearing the stopwatch and count makes each rate cover only the latest five
                ' reads.
                secondCounter = 0

            End If
        End While

        ' Closes the response stream once the loop ends by end of data or by cancellation.
        webResponse.GetResponseStream().Close()
    End Sub


    ''' <summary>
    ''' Nothing happens when the FTP listing finishes loading.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

    Private Sub WebBrowser1_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles WebBrowser1.PreviewKeyDown

    End Sub
End Class
