' Downloads one file from an FTP server into a local folder. The folder button fills the path box
' from a folder browser. The download handler then joins the site and file name boxes into a URI
' and streams the file to disk. On success it closes the form with OK.
Imports System.Net
Imports System.IO

Public Class FTPDownload
    ''' <summary>
    ''' Holds the folder last chosen in the browser dialog.
    ''' </summary>
    Private PvCS_FoldName As String
    Private Sub Btn_Dir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Dir.Click
        Dim FBD_New As New FolderBrowserDialog
        FBD_New.ShowNewFolderButton = True
        If FBD_New.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            TxtDownloadPath.Text = FBD_New.SelectedPath
            PvCS_FoldName = TxtDownloadPath.Text
        End If
    End Sub

    Private Sub Btn_Download_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Download.Click
        ' The folder typed or handed into TxtDownloadPath, or picked with Btn_Dir.
        Dim LocalFileName As String = TxtDownloadPath.Text + "\" + TxtDownFileName.Text
        Dim FTPFilePath As String = "/" + TxtDownFileName.Text
        Dim FTPFolderName As String = TxtFTPSite.Text
        Dim FTPUriPath As String = FTPFolderName + FTPFilePath
        Dim Request As FtpWebRequest = DirectCast(WebRequest.Create(FTPUriPath), FtpWebRequest)
        Request.Credentials = New NetworkCredential("", "")
        Request.KeepAlive = False
        Request.UseBinary = True
        Request.Method = WebRequestMethods.Ftp.DownloadFile
        Using response As FtpWebResponse = DirectCast(Request.GetResponse(), FtpWebResponse)
            Using responseStream As Stream = response.GetResponseStream()
                ' FileMode.Create overwrites any existing file of that name.
                Using fs As New FileStream(LocalFileName, FileMode.Create)
                    Dim buffer As Byte() = New [Byte](2047) {}
                    Dim read As Integer = 0
                    Do
                        ' Read returns 0 only at end of stream, which ends the loop after a
                        ' harmless zero-byte write.
                        read = responseStream.Read(buffer, 0, buffer.Length)
                        fs.Write(buffer, 0, read)
                    Loop While read <> 0
                    responseStream.Close()
                    fs.Flush()
                    fs.Close()
                End Using
                responseStream.Close()
            End Using
            response.Close()
        End Using
        ' Any exception above skips this line, so OK is reported only after the download
        ' completes.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
