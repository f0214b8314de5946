<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpenFileDlg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelTitleBar = New System.Windows.Forms.Label
        Me.LabelTitleText = New System.Windows.Forms.Label
        Me.ButtonClose = New System.Windows.Forms.Label
        Me.LabelDriveBox = New System.Windows.Forms.Label
        Me.ComboBoxDrives = New FlatDriveBox.FlatDriveBox
        Me.LabelDirListBox = New System.Windows.Forms.Label
        Me.DirListBoxMain = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.LabelFileListBox = New System.Windows.Forms.Label
        Me.FileListBoxMain = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.SuspendLayout()
        '
        'LabelTitleBar
        '
        Me.LabelTitleBar.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelTitleBar.Location = New System.Drawing.Point(0, 0)
        Me.LabelTitleBar.Name = "LabelTitleBar"
        Me.LabelTitleBar.Size = New System.Drawing.Size(416, 24)
        Me.LabelTitleBar.TabIndex = 0
        '
        'LabelTitleText
        '
        Me.LabelTitleText.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelTitleText.Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelTitleText.ForeColor = System.Drawing.Color.White
        Me.LabelTitleText.Location = New System.Drawing.Point(8, 4)
        Me.LabelTitleText.Name = "LabelTitleText"
        Me.LabelTitleText.Size = New System.Drawing.Size(300, 16)
        Me.LabelTitleText.TabIndex = 1
        Me.LabelTitleText.Text = "Open a level data file"
        '
        'ButtonClose
        '
        Me.ButtonClose.BackColor = System.Drawing.Color.Black
        Me.ButtonClose.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.ButtonClose.ForeColor = System.Drawing.Color.SteelBlue
        Me.ButtonClose.Location = New System.Drawing.Point(396, 5)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(14, 14)
        Me.ButtonClose.TabIndex = 2
        Me.ButtonClose.Text = "X"
        '
        'LabelDriveBox
        '
        Me.LabelDriveBox.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelDriveBox.ForeColor = System.Drawing.Color.White
        Me.LabelDriveBox.Location = New System.Drawing.Point(8, 32)
        Me.LabelDriveBox.Name = "LabelDriveBox"
        Me.LabelDriveBox.Size = New System.Drawing.Size(192, 16)
        Me.LabelDriveBox.TabIndex = 3
        Me.LabelDriveBox.Text = "Select a Drive"
        '
        'ComboBoxDrives
        '
        Me.ComboBoxDrives.BackColor = System.Drawing.Color.Black
        Me.ComboBoxDrives.ForeColor = System.Drawing.Color.White
        Me.ComboBoxDrives.Location = New System.Drawing.Point(8, 48)
        Me.ComboBoxDrives.Name = "ComboBoxDrives"
        Me.ComboBoxDrives.Size = New System.Drawing.Size(192, 21)
        Me.ComboBoxDrives.TabIndex = 4
        '
        'LabelDirListBox
        '
        Me.LabelDirListBox.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelDirListBox.ForeColor = System.Drawing.Color.White
        Me.LabelDirListBox.Location = New System.Drawing.Point(8, 80)
        Me.LabelDirListBox.Name = "LabelDirListBox"
        Me.LabelDirListBox.Size = New System.Drawing.Size(192, 16)
        Me.LabelDirListBox.TabIndex = 5
        Me.LabelDirListBox.Text = "Folders"
        '
        'DirListBoxMain
        '
        Me.DirListBoxMain.BackColor = System.Drawing.Color.Black
        Me.DirListBoxMain.ForeColor = System.Drawing.Color.SteelBlue
        Me.DirListBoxMain.Location = New System.Drawing.Point(8, 96)
        Me.DirListBoxMain.Name = "DirListBoxMain"
        Me.DirListBoxMain.Size = New System.Drawing.Size(192, 238)
        Me.DirListBoxMain.TabIndex = 6
        '
        'LabelFileListBox
        '
        Me.LabelFileListBox.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelFileListBox.ForeColor = System.Drawing.Color.White
        Me.LabelFileListBox.Location = New System.Drawing.Point(216, 80)
        Me.LabelFileListBox.Name = "LabelFileListBox"
        Me.LabelFileListBox.Size = New System.Drawing.Size(192, 16)
        Me.LabelFileListBox.TabIndex = 7
        Me.LabelFileListBox.Text = "Files (double-click to open)"
        '
        'FileListBoxMain
        '
        Me.FileListBoxMain.BackColor = System.Drawing.Color.Black
        Me.FileListBoxMain.ForeColor = System.Drawing.Color.SteelBlue
        Me.FileListBoxMain.Location = New System.Drawing.Point(216, 96)
        Me.FileListBoxMain.Name = "FileListBoxMain"
        Me.FileListBoxMain.Size = New System.Drawing.Size(192, 238)
        Me.FileListBoxMain.TabIndex = 8
        '
        'OpenFileDlg
        '
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(416, 344)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.LabelTitleText)
        Me.Controls.Add(Me.LabelTitleBar)
        Me.Controls.Add(Me.LabelDriveBox)
        Me.Controls.Add(Me.ComboBoxDrives)
        Me.Controls.Add(Me.LabelDirListBox)
        Me.Controls.Add(Me.DirListBoxMain)
        Me.Controls.Add(Me.LabelFileListBox)
        Me.Controls.Add(Me.FileListBoxMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "OpenFileDlg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OpenFileDlg"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FileListBoxMain As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents LabelTitleBar As System.Windows.Forms.Label
    Friend WithEvents ButtonClose As System.Windows.Forms.Label
    Friend WithEvents LabelDriveBox As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDrives As FlatDriveBox.FlatDriveBox
    Friend WithEvents LabelTitleText As System.Windows.Forms.Label
    Friend WithEvents LabelDirListBox As System.Windows.Forms.Label
    Friend WithEvents DirListBoxMain As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Friend WithEvents LabelFileListBox As System.Windows.Forms.Label
End Class
