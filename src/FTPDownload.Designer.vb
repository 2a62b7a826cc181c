<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTPDownload
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Btn_Download = New System.Windows.Forms.Button()
        Me.TxtFTPSite = New System.Windows.Forms.TextBox()
        Me.TxtDownloadPath = New System.Windows.Forms.TextBox()
        Me.Btn_Dir = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FBD_Folder = New System.Windows.Forms.FolderBrowserDialog()
        Me.TxtDownFileName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Btn_Download
        '
        Me.Btn_Download.Location = New System.Drawing.Point(151, 120)
        Me.Btn_Download.Name = "Btn_Download"
        Me.Btn_Download.Size = New System.Drawing.Size(202, 23)
        Me.Btn_Download.TabIndex = 0
        Me.Btn_Download.Text = "Download From FTP"
        Me.Btn_Download.UseVisualStyleBackColor = True
        '
        'TxtFTPSite
        '
        Me.TxtFTPSite.Location = New System.Drawing.Point(120, 28)
        Me.TxtFTPSite.Name = "TxtFTPSite"
        Me.TxtFTPSite.Size = New System.Drawing.Size(342, 20)
        Me.TxtFTPSite.TabIndex = 1
        Me.TxtFTPSite.Text = "ftp://ftpserver.example/"
        '
        'TxtDownloadPath
        '
        Me.TxtDownloadPath.Location = New System.Drawing.Point(120, 91)
        Me.TxtDownloadPath.Name = "TxtDownloadPath"
        Me.TxtDownloadPath.Size = New System.Drawing.Size(342, 20)
        Me.TxtDownloadPath.TabIndex = 2
        '
        'Btn_Dir
        '
        Me.Btn_Dir.Location = New System.Drawing.Point(387, 91)
        Me.Btn_Dir.Name = "Btn_Dir"
        Me.Btn_Dir.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Dir.TabIndex = 3
        Me.Btn_Dir.Text = "::::"
        Me.Btn_Dir.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "FTP Path"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Download Directory"
        '
        'TxtDownFileName
        '
        Me.TxtDownFileName.Location = New System.Drawing.Point(120, 54)
        Me.TxtDownFileName.Name = "TxtDownFileName"
        Me.TxtDownFileName.Size = New System.Drawing.Size(342, 20)
        Me.TxtDownFileName.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "FTP Path"
        '
        'FTPDownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(474, 176)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtDownFileName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Dir)
        Me.Controls.Add(Me.TxtDownloadPath)
        Me.Controls.Add(Me.TxtFTPSite)
        Me.Controls.Add(Me.Btn_Download)
        Me.Name = "FTPDownload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FTP Download"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Download As System.Windows.Forms.Button
    Friend WithEvents TxtFTPSite As System.Windows.Forms.TextBox
    Friend WithEvents TxtDownloadPath As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Dir As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FBD_Folder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TxtDownFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
