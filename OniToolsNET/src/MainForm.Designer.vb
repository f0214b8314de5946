Imports System.IO

Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            PictureBoxOutPut.Image.Dispose()
            File.Delete(Application.StartupPath & "\TEMP_FILE.TMP")
            File.Delete(Application.StartupPath & "\TEMP_FILE.WAV")
        Catch ex As Exception
        End Try
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LabelTitleBar = New System.Windows.Forms.Label
        Me.LabelTitleText = New System.Windows.Forms.Label
        Me.LabelLevelName = New System.Windows.Forms.Label
        Me.ButtonClose = New System.Windows.Forms.Label
        Me.LabelFilter = New System.Windows.Forms.Label
        Me.ComboBoxFilter = New FlatComboBox.FlatComboBox
        Me.LabelListBox = New System.Windows.Forms.Label
        Me.ListBoxResources = New System.Windows.Forms.ListBox
        Me.LabelRsrcInfo = New System.Windows.Forms.Label
        Me.LabelRsrcProperties = New System.Windows.Forms.Label
        Me.LabelPictureBox = New System.Windows.Forms.Label
        Me.PictureBoxOutPut = New System.Windows.Forms.PictureBox
        Me.ProgressBarPicBox = New System.Windows.Forms.ProgressBar
        Me.CheckBoxLoop = New System.Windows.Forms.CheckBox
        Me.ButtonOpen = New System.Windows.Forms.Label
        Me.ButtonPreview = New System.Windows.Forms.Label
        Me.ButtonExport = New System.Windows.Forms.Label
        Me.ButtonImport = New System.Windows.Forms.Label
        Me.ButtonAbout = New System.Windows.Forms.Label
        Me.LabelAuthors = New System.Windows.Forms.Label
        Me.MyErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        '
        'LabelTitleBar
        '
        Me.LabelTitleBar.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelTitleBar.Location = New System.Drawing.Point(0, 0)
        Me.LabelTitleBar.Name = "LabelTitleBar"
        Me.LabelTitleBar.Size = New System.Drawing.Size(560, 24)
        Me.LabelTitleBar.TabIndex = 0
        '
        'LabelTitleText
        '
        Me.LabelTitleText.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelTitleText.Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelTitleText.ForeColor = System.Drawing.Color.White
        Me.LabelTitleText.Location = New System.Drawing.Point(8, 4)
        Me.LabelTitleText.Name = "LabelTitleText"
        Me.LabelTitleText.Size = New System.Drawing.Size(88, 16)
        Me.LabelTitleText.TabIndex = 1
        Me.LabelTitleText.Text = "Level viewer"
        '
        'LabelLevelName
        '
        Me.LabelLevelName.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelLevelName.Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelLevelName.ForeColor = System.Drawing.Color.White
        Me.LabelLevelName.Location = New System.Drawing.Point(96, 4)
        Me.LabelLevelName.Name = "LabelLevelName"
        Me.LabelLevelName.Size = New System.Drawing.Size(400, 16)
        Me.LabelLevelName.TabIndex = 2
        '
        'ButtonClose
        '
        Me.ButtonClose.BackColor = System.Drawing.Color.Black
        Me.ButtonClose.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.ButtonClose.ForeColor = System.Drawing.Color.SteelBlue
        Me.ButtonClose.Location = New System.Drawing.Point(540, 5)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(14, 14)
        Me.ButtonClose.TabIndex = 3
        Me.ButtonClose.Text = "X"
        '
        'LabelFilter
        '
        Me.LabelFilter.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelFilter.ForeColor = System.Drawing.Color.White
        Me.LabelFilter.Location = New System.Drawing.Point(8, 32)
        Me.LabelFilter.Name = "LabelFilter"
        Me.LabelFilter.Size = New System.Drawing.Size(160, 16)
        Me.LabelFilter.TabIndex = 4
        Me.LabelFilter.Text = "Resource type"
        '
        'ComboBoxFilter
        '
        Me.ComboBoxFilter.BackColor = System.Drawing.Color.Black
        Me.ComboBoxFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFilter.ForeColor = System.Drawing.Color.White
        Me.ComboBoxFilter.Items.AddRange(New Object() {"TXMP", "TXMB", "SNDD"})
        Me.ComboBoxFilter.Location = New System.Drawing.Point(8, 48)
        Me.ComboBoxFilter.Name = "ComboBoxFilter"
        Me.ComboBoxFilter.Size = New System.Drawing.Size(160, 21)
        Me.ComboBoxFilter.TabIndex = 5
        '
        'LabelListBox
        '
        Me.LabelListBox.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelListBox.ForeColor = System.Drawing.Color.White
        Me.LabelListBox.Location = New System.Drawing.Point(8, 80)
        Me.LabelListBox.Name = "LabelListBox"
        Me.LabelListBox.Size = New System.Drawing.Size(160, 16)
        Me.LabelListBox.TabIndex = 6
        Me.LabelListBox.Text = "Resources"
        '
        'ListBoxResources
        '
        Me.ListBoxResources.BackColor = System.Drawing.Color.Black
        Me.ListBoxResources.ForeColor = System.Drawing.Color.SteelBlue
        Me.ListBoxResources.Location = New System.Drawing.Point(8, 96)
        Me.ListBoxResources.Name = "ListBoxResources"
        Me.ListBoxResources.Size = New System.Drawing.Size(160, 238)
        Me.ListBoxResources.TabIndex = 7
        '
        'LabelRsrcInfo
        '
        Me.LabelRsrcInfo.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelRsrcInfo.ForeColor = System.Drawing.Color.White
        Me.LabelRsrcInfo.Location = New System.Drawing.Point(8, 344)
        Me.LabelRsrcInfo.Name = "LabelRsrcInfo"
        Me.LabelRsrcInfo.Size = New System.Drawing.Size(160, 16)
        Me.LabelRsrcInfo.TabIndex = 8
        Me.LabelRsrcInfo.Text = "Properties"
        '
        'LabelRsrcProperties
        '
        Me.LabelRsrcProperties.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelRsrcProperties.Location = New System.Drawing.Point(8, 360)
        Me.LabelRsrcProperties.Name = "LabelRsrcProperties"
        Me.LabelRsrcProperties.Size = New System.Drawing.Size(160, 32)
        Me.LabelRsrcProperties.TabIndex = 9
        '
        'LabelPictureBox
        '
        Me.LabelPictureBox.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelPictureBox.ForeColor = System.Drawing.Color.White
        Me.LabelPictureBox.Location = New System.Drawing.Point(184, 32)
        Me.LabelPictureBox.Name = "LabelPictureBox"
        Me.LabelPictureBox.Size = New System.Drawing.Size(256, 16)
        Me.LabelPictureBox.TabIndex = 10
        Me.LabelPictureBox.Text = "Preview"
        '
        'PictureBoxOutPut
        '
        Me.PictureBoxOutPut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxOutPut.Location = New System.Drawing.Point(184, 48)
        Me.PictureBoxOutPut.Name = "PictureBoxOutPut"
        Me.PictureBoxOutPut.Size = New System.Drawing.Size(256, 256)
        Me.PictureBoxOutPut.TabIndex = 11
        Me.PictureBoxOutPut.TabStop = False
        '
        'ProgressBarPicBox
        '
        Me.ProgressBarPicBox.Location = New System.Drawing.Point(184, 292)
        Me.ProgressBarPicBox.Name = "ProgressBarPicBox"
        Me.ProgressBarPicBox.Size = New System.Drawing.Size(256, 12)
        Me.ProgressBarPicBox.TabIndex = 12
        '
        'CheckBoxLoop
        '
        Me.CheckBoxLoop.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.CheckBoxLoop.ForeColor = System.Drawing.Color.White
        Me.CheckBoxLoop.Location = New System.Drawing.Point(184, 312)
        Me.CheckBoxLoop.Name = "CheckBoxLoop"
        Me.CheckBoxLoop.Size = New System.Drawing.Size(64, 20)
        Me.CheckBoxLoop.TabIndex = 13
        Me.CheckBoxLoop.Text = "Loop"
        Me.CheckBoxLoop.Visible = False
        '
        'ButtonOpen
        '
        Me.ButtonOpen.ForeColor = System.Drawing.Color.DarkOrange
        Me.ButtonOpen.Location = New System.Drawing.Point(432, 48)
        Me.ButtonOpen.Name = "ButtonOpen"
        Me.ButtonOpen.Size = New System.Drawing.Size(96, 30)
        Me.ButtonOpen.TabIndex = 14
        Me.ButtonOpen.Text = "Open"
        Me.ButtonOpen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonPreview
        '
        Me.ButtonPreview.ForeColor = System.Drawing.Color.DarkOrange
        Me.ButtonPreview.Location = New System.Drawing.Point(432, 86)
        Me.ButtonPreview.Name = "ButtonPreview"
        Me.ButtonPreview.Size = New System.Drawing.Size(96, 30)
        Me.ButtonPreview.TabIndex = 15
        Me.ButtonPreview.Text = "Preview"
        Me.ButtonPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonExport
        '
        Me.ButtonExport.ForeColor = System.Drawing.Color.DarkOrange
        Me.ButtonExport.Location = New System.Drawing.Point(432, 124)
        Me.ButtonExport.Name = "ButtonExport"
        Me.ButtonExport.Size = New System.Drawing.Size(96, 30)
        Me.ButtonExport.TabIndex = 16
        Me.ButtonExport.Text = "Export"
        Me.ButtonExport.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonImport
        '
        Me.ButtonImport.ForeColor = System.Drawing.Color.DarkOrange
        Me.ButtonImport.Location = New System.Drawing.Point(432, 162)
        Me.ButtonImport.Name = "ButtonImport"
        Me.ButtonImport.Size = New System.Drawing.Size(96, 30)
        Me.ButtonImport.TabIndex = 17
        Me.ButtonImport.Text = "Import"
        Me.ButtonImport.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonAbout
        '
        Me.ButtonAbout.ForeColor = System.Drawing.Color.DarkOrange
        Me.ButtonAbout.Location = New System.Drawing.Point(432, 200)
        Me.ButtonAbout.Name = "ButtonAbout"
        Me.ButtonAbout.Size = New System.Drawing.Size(96, 30)
        Me.ButtonAbout.TabIndex = 18
        Me.ButtonAbout.Text = "About"
        Me.ButtonAbout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelAuthors
        '
        Me.LabelAuthors.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelAuthors.Location = New System.Drawing.Point(184, 376)
        Me.LabelAuthors.Name = "LabelAuthors"
        Me.LabelAuthors.Size = New System.Drawing.Size(368, 16)
        Me.LabelAuthors.TabIndex = 19
        Me.LabelAuthors.Text = "Authors: see About."
        Me.LabelAuthors.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MainForm
        '
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(560, 400)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.LabelLevelName)
        Me.Controls.Add(Me.LabelTitleText)
        Me.Controls.Add(Me.LabelTitleBar)
        Me.Controls.Add(Me.LabelFilter)
        Me.Controls.Add(Me.ComboBoxFilter)
        Me.Controls.Add(Me.LabelListBox)
        Me.Controls.Add(Me.ListBoxResources)
        Me.Controls.Add(Me.LabelRsrcInfo)
        Me.Controls.Add(Me.LabelRsrcProperties)
        Me.Controls.Add(Me.LabelPictureBox)
        Me.Controls.Add(Me.PictureBoxOutPut)
        Me.Controls.Add(Me.ProgressBarPicBox)
        Me.Controls.Add(Me.CheckBoxLoop)
        Me.Controls.Add(Me.ButtonOpen)
        Me.Controls.Add(Me.ButtonPreview)
        Me.Controls.Add(Me.ButtonExport)
        Me.Controls.Add(Me.ButtonImport)
        Me.Controls.Add(Me.ButtonAbout)
        Me.Controls.Add(Me.LabelAuthors)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MainForm"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelTitleText As System.Windows.Forms.Label
    Friend WithEvents ButtonExport As System.Windows.Forms.Label
    Friend WithEvents LabelRsrcProperties As System.Windows.Forms.Label
    Friend WithEvents PictureBoxOutPut As System.Windows.Forms.PictureBox
    Friend WithEvents LabelRsrcInfo As System.Windows.Forms.Label
    Friend WithEvents LabelTitleBar As System.Windows.Forms.Label
    Friend WithEvents ButtonOpen As System.Windows.Forms.Label
    Friend WithEvents ButtonClose As System.Windows.Forms.Label
    Friend WithEvents ButtonPreview As System.Windows.Forms.Label
    Friend WithEvents ButtonImport As System.Windows.Forms.Label
    Friend WithEvents ButtonAbout As System.Windows.Forms.Label
    Friend WithEvents LabelPictureBox As System.Windows.Forms.Label
    Friend WithEvents ListBoxResources As System.Windows.Forms.ListBox
    Friend WithEvents LabelListBox As System.Windows.Forms.Label
    Friend WithEvents CheckBoxLoop As System.Windows.Forms.CheckBox
    Friend WithEvents LabelAuthors As System.Windows.Forms.Label
    Friend WithEvents LabelFilter As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFilter As FlatComboBox.FlatComboBox
    Friend WithEvents MyErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents ProgressBarPicBox As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelLevelName As System.Windows.Forms.Label
End Class
