<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ExportFileDlg
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Friend WithEvents ButtonClose As System.Windows.Forms.Label
	Friend WithEvents LabelTitleBar As System.Windows.Forms.Label
	Friend WithEvents ComboBoxDrives As FlatDriveBox.FlatDriveBox
	Friend WithEvents TextBoxFileName As System.Windows.Forms.TextBox
	Friend WithEvents LabelTitleText As System.Windows.Forms.Label
	Friend WithEvents DirListBoxMain As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
	Friend WithEvents ButtonCancel As System.Windows.Forms.Label
	Friend WithEvents LabelDirListBox As System.Windows.Forms.Label
	Friend WithEvents LabelDriveBox As System.Windows.Forms.Label
	Friend WithEvents ButtonExport As System.Windows.Forms.Label
	Friend WithEvents LabelTextBox As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ExportFileDlg))
        Me.ButtonClose = New System.Windows.Forms.Label
        Me.LabelTitleBar = New System.Windows.Forms.Label
        Me.ComboBoxDrives = New FlatDriveBox.FlatDriveBox
        Me.TextBoxFileName = New System.Windows.Forms.TextBox
        Me.LabelTitleText = New System.Windows.Forms.Label
        Me.DirListBoxMain = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.ButtonCancel = New System.Windows.Forms.Label
        Me.LabelDirListBox = New System.Windows.Forms.Label
        Me.LabelDriveBox = New System.Windows.Forms.Label
        Me.ButtonExport = New System.Windows.Forms.Label
        Me.LabelTextBox = New System.Windows.Forms.Label
        '
        'ButtonClose
        '
        Me.ButtonClose.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.ButtonClose.ForeColor = System.Drawing.Color.SteelBlue
        Me.ButtonClose.Location = New System.Drawing.Point(200, 3)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(14, 14)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "X"
        '
        'LabelTitleBar
        '
        Me.LabelTitleBar.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelTitleBar.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelTitleBar.Image = CType(resources.GetObject("LabelTitleBar.Image"), System.Drawing.Image)
        Me.LabelTitleBar.Location = New System.Drawing.Point(0, 0)
        Me.LabelTitleBar.Name = "LabelTitleBar"
        Me.LabelTitleBar.Size = New System.Drawing.Size(218, 24)
        Me.LabelTitleBar.TabIndex = 1
        '
        'ComboBoxDrives
        '
        Me.ComboBoxDrives.BackColor = System.Drawing.Color.Black
        Me.ComboBoxDrives.Drive = Nothing
        Me.ComboBoxDrives.ForeColor = System.Drawing.Color.White
        Me.ComboBoxDrives.Location = New System.Drawing.Point(8, 136)
        Me.ComboBoxDrives.Name = "ComboBoxDrives"
        Me.ComboBoxDrives.Size = New System.Drawing.Size(120, 21)
        Me.ComboBoxDrives.TabIndex = 2
        Me.ComboBoxDrives.Text = "[a-z]"
        '
        'TextBoxFileName
        '
        Me.TextBoxFileName.BackColor = System.Drawing.Color.Black
        Me.TextBoxFileName.ForeColor = System.Drawing.Color.SteelBlue
        Me.TextBoxFileName.Location = New System.Drawing.Point(14, 63)
        Me.TextBoxFileName.Name = "TextBoxFileName"
        Me.TextBoxFileName.Size = New System.Drawing.Size(192, 14)
        Me.TextBoxFileName.TabIndex = 3
        '
        'LabelTitleText
        '
        Me.LabelTitleText.Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelTitleText.ForeColor = System.Drawing.Color.White
        Me.LabelTitleText.Location = New System.Drawing.Point(48, 3)
        Me.LabelTitleText.Name = "LabelTitleText"
        Me.LabelTitleText.Size = New System.Drawing.Size(112, 16)
        Me.LabelTitleText.TabIndex = 4
        Me.LabelTitleText.Text = "Export main appdow"
        '
        'DirListBoxMain
        '
        Me.DirListBoxMain.BackColor = System.Drawing.Color.Black
        Me.DirListBoxMain.ForeColor = System.Drawing.Color.SteelBlue
        Me.DirListBoxMain.Location = New System.Drawing.Point(8, 168)
        Me.DirListBoxMain.Name = "DirListBoxMain"
        Me.DirListBoxMain.Size = New System.Drawing.Size(192, 142)
        Me.DirListBoxMain.TabIndex = 5
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Image = CType(resources.GetObject("ButtonCancel.Image"), System.Drawing.Image)
        Me.ButtonCancel.Location = New System.Drawing.Point(104, 317)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(96, 30)
        Me.ButtonCancel.TabIndex = 6
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDirListBox
        '
        Me.LabelDirListBox.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelDirListBox.ForeColor = System.Drawing.Color.White
        Me.LabelDirListBox.Location = New System.Drawing.Point(32, 152)
        Me.LabelDirListBox.Name = "LabelDirListBox"
        Me.LabelDirListBox.Size = New System.Drawing.Size(152, 16)
        Me.LabelDirListBox.TabIndex = 7
        Me.LabelDirListBox.Text = "Cast Dir"
        '
        'LabelDriveBox
        '
        Me.LabelDriveBox.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelDriveBox.ForeColor = System.Drawing.Color.White
        Me.LabelDriveBox.Location = New System.Drawing.Point(32, 120)
        Me.LabelDriveBox.Name = "LabelDriveBox"
        Me.LabelDriveBox.Size = New System.Drawing.Size(152, 16)
        Me.LabelDriveBox.TabIndex = 8
        Me.LabelDriveBox.Text = "Select a Drive"
        '
        'ButtonExport
        '
        Me.ButtonExport.Image = CType(resources.GetObject("ButtonExport.Image"), System.Drawing.Image)
        Me.ButtonExport.Location = New System.Drawing.Point(8, 317)
        Me.ButtonExport.Name = "ButtonExport"
        Me.ButtonExport.Size = New System.Drawing.Size(89, 30)
        Me.ButtonExport.TabIndex = 9
        Me.ButtonExport.Text = "Export"
        Me.ButtonExport.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelTextBox
        '
        Me.LabelTextBox.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelTextBox.ForeColor = System.Drawing.Color.White
        Me.LabelTextBox.Location = New System.Drawing.Point(8, 40)
        Me.LabelTextBox.Name = "LabelTextBox"
        Me.LabelTextBox.Size = New System.Drawing.Size(200, 16)
        Me.LabelTextBox.TabIndex = 10
        Me.LabelTextBox.Text = "Save Name"
        '
        'ExportFileDlg
        '
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(216, 353)
        Me.Controls.Add(Me.LabelTextBox)
        Me.Controls.Add(Me.ButtonExport)
        Me.Controls.Add(Me.LabelDriveBox)
        Me.Controls.Add(Me.LabelDirListBox)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.DirListBoxMain)
        Me.Controls.Add(Me.LabelTitleText)
        Me.Controls.Add(Me.TextBoxFileName)
        Me.Controls.Add(Me.ComboBoxDrives)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.LabelTitleBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ExportFileDlg"
        Me.Text = "ExportFileDlg"
        Me.ResumeLayout(False)

    End Sub

End Class
