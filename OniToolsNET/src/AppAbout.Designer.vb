<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class AppAbout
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

	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents LabelAboutText04 As System.Windows.Forms.Label
	Friend WithEvents LabelTitleBar As System.Windows.Forms.Label
	Friend WithEvents LabelAppTextBox As System.Windows.Forms.Label
	Friend WithEvents LabelAboutText03 As System.Windows.Forms.Label
	Friend WithEvents LabelTitleBarText As System.Windows.Forms.Label
	Friend WithEvents ButtonClose As System.Windows.Forms.Label
	Friend WithEvents LabelAboutText02 As System.Windows.Forms.Label
	Friend WithEvents LabelAboutText00 As System.Windows.Forms.Label
	Friend WithEvents LabelAboutText01 As System.Windows.Forms.Label
	Friend WithEvents LinkLabelOniChars As System.Windows.Forms.LinkLabel
	Friend WithEvents LabelAboutText06 As System.Windows.Forms.Label
	Friend WithEvents LinkLabelOniCentral As System.Windows.Forms.LinkLabel
	Friend WithEvents LinkLabelOniMaster As System.Windows.Forms.LinkLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AppAbout))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelAboutText04 = New System.Windows.Forms.Label
        Me.LabelTitleBar = New System.Windows.Forms.Label
        Me.LabelAppTextBox = New System.Windows.Forms.Label
        Me.LabelAboutText03 = New System.Windows.Forms.Label
        Me.LabelTitleBarText = New System.Windows.Forms.Label
        Me.ButtonClose = New System.Windows.Forms.Label
        Me.LabelAboutText02 = New System.Windows.Forms.Label
        Me.LabelAboutText00 = New System.Windows.Forms.Label
        Me.LabelAboutText01 = New System.Windows.Forms.Label
        Me.LinkLabelOniChars = New System.Windows.Forms.LinkLabel
        Me.LabelAboutText06 = New System.Windows.Forms.Label
        Me.LinkLabelOniCentral = New System.Windows.Forms.LinkLabel
        Me.LinkLabelOniMaster = New System.Windows.Forms.LinkLabel
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(224, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 16)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Bungie.org server.  Go here:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(224, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 16)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Bungie.org server.  Go here:"
        '
        'LabelAboutText04
        '
        Me.LabelAboutText04.BackColor = System.Drawing.Color.Transparent
        Me.LabelAboutText04.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAboutText04.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelAboutText04.Location = New System.Drawing.Point(96, 200)
        Me.LabelAboutText04.Name = "LabelAboutText04"
        Me.LabelAboutText04.Size = New System.Drawing.Size(416, 16)
        Me.LabelAboutText04.TabIndex = 23
        Me.LabelAboutText04.Text = "files.vc.bungie.net from Microsoft (c) while playing ONI."
        '
        'LabelTitleBar
        '
        Me.LabelTitleBar.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelTitleBar.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelTitleBar.Image = CType(resources.GetObject("LabelTitleBar.Image"), System.Drawing.Image)
        Me.LabelTitleBar.Location = New System.Drawing.Point(0, 0)
        Me.LabelTitleBar.Name = "LabelTitleBar"
        Me.LabelTitleBar.Size = New System.Drawing.Size(618, 24)
        Me.LabelTitleBar.TabIndex = 20
        '
        'LabelAppTextBox
        '
        Me.LabelAppTextBox.BackColor = System.Drawing.Color.Transparent
        Me.LabelAppTextBox.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAppTextBox.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelAppTextBox.Location = New System.Drawing.Point(168, 56)
        Me.LabelAppTextBox.Name = "LabelAppTextBox"
        Me.LabelAppTextBox.Size = New System.Drawing.Size(344, 16)
        Me.LabelAppTextBox.TabIndex = 14
        Me.LabelAppTextBox.Text = "Windows application version1.0.1030.0203.  February 2003."
        '
        'LabelAboutText03
        '
        Me.LabelAboutText03.BackColor = System.Drawing.Color.Transparent
        Me.LabelAboutText03.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAboutText03.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelAboutText03.Location = New System.Drawing.Point(96, 232)
        Me.LabelAboutText03.Name = "LabelAboutText03"
        Me.LabelAboutText03.Size = New System.Drawing.Size(416, 8)
        Me.LabelAboutText03.TabIndex = 13
        '
        'LabelTitleBarText
        '
        Me.LabelTitleBarText.Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelTitleBarText.ForeColor = System.Drawing.Color.White
        Me.LabelTitleBarText.Location = New System.Drawing.Point(176, 2)
        Me.LabelTitleBarText.Name = "LabelTitleBarText"
        Me.LabelTitleBarText.Size = New System.Drawing.Size(264, 16)
        Me.LabelTitleBarText.TabIndex = 21
        Me.LabelTitleBarText.Text = "about"
        '
        'ButtonClose
        '
        Me.ButtonClose.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.ButtonClose.ForeColor = System.Drawing.Color.SteelBlue
        Me.ButtonClose.Location = New System.Drawing.Point(596, 3)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(14, 14)
        Me.ButtonClose.TabIndex = 19
        Me.ButtonClose.Text = "X"
        '
        'LabelAboutText02
        '
        Me.LabelAboutText02.BackColor = System.Drawing.Color.Transparent
        Me.LabelAboutText02.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAboutText02.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelAboutText02.Location = New System.Drawing.Point(96, 256)
        Me.LabelAboutText02.Name = "LabelAboutText02"
        Me.LabelAboutText02.Size = New System.Drawing.Size(416, 16)
        Me.LabelAboutText02.TabIndex = 18
        Me.LabelAboutText02.Text = "Quill's Guide
Minutes Between download:"
        '
        'LabelAboutText00
        '
        Me.LabelAboutText00.BackColor = System.Drawing.Color.Transparent
        Me.LabelAboutText00.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAboutText00.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelAboutText00.Location = New System.Drawing.Point(96, 88)
        Me.LabelAboutText00.Name = "LabelAboutText00"
        Me.LabelAboutText00.Size = New System.Drawing.Size(416, 16)
        Me.LabelAboutText00.TabIndex = 15
        '
        'LabelAboutText01
        '
        Me.LabelAboutText01.BackColor = System.Drawing.Color.Transparent
        Me.LabelAboutText01.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAboutText01.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelAboutText01.Location = New System.Drawing.Point(496, 88)
        Me.LabelAboutText01.Name = "LabelAboutText01"
        Me.LabelAboutText01.Size = New System.Drawing.Size(40, 16)
        Me.LabelAboutText01.TabIndex = 16
        '
        'LinkLabelOniChars
        '
        Me.LinkLabelOniChars.ForeColor = System.Drawing.Color.Navy
        Me.LinkLabelOniChars.Location = New System.Drawing.Point(128, 120)
        Me.LinkLabelOniChars.Name = "LinkLabelOniChars"
        Me.LinkLabelOniChars.Size = New System.Drawing.Size(480, 16)
        Me.LinkLabelOniChars.TabIndex = 22
        Me.LinkLabelOniChars.TabStop = True
        Me.LinkLabelOniChars.Text = "http://characters.example/"
        '
        'LabelAboutText06
        '
        Me.LabelAboutText06.BackColor = System.Drawing.Color.Transparent
        Me.LabelAboutText06.Font = New System.Drawing.Font("MS Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.LabelAboutText06.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelAboutText06.Location = New System.Drawing.Point(96, 216)
        Me.LabelAboutText06.Name = "LabelAboutText06"
        Me.LabelAboutText06.Size = New System.Drawing.Size(416, 16)
        Me.LabelAboutText06.TabIndex = 27
        '
        'LinkLabelOniCentral
        '
        Me.LinkLabelOniCentral.ForeColor = System.Drawing.Color.Navy
        Me.LinkLabelOniCentral.Location = New System.Drawing.Point(128, 168)
        Me.LinkLabelOniCentral.Name = "LinkLabelOniCentral"
        Me.LinkLabelOniCentral.Size = New System.Drawing.Size(480, 16)
        Me.LinkLabelOniCentral.TabIndex = 28
        Me.LinkLabelOniCentral.TabStop = True
        Me.LinkLabelOniCentral.Text = "http://oni.bungie.org/"
        '
        'LinkLabelOniMaster
        '
        Me.LinkLabelOniMaster.ForeColor = System.Drawing.Color.Navy
        Me.LinkLabelOniMaster.Location = New System.Drawing.Point(128, 136)
        Me.LinkLabelOniMaster.Name = "LinkLabelOniMaster"
        Me.LinkLabelOniMaster.Size = New System.Drawing.Size(480, 16)
        Me.LinkLabelOniMaster.TabIndex = 29
        Me.LinkLabelOniMaster.TabStop = True
        Me.LinkLabelOniMaster.Text = "http://master.example/"
        '
        'AppAbout
        '
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(618, 254)
        Me.Controls.Add(Me.LinkLabelOniMaster)
        Me.Controls.Add(Me.LinkLabelOniCentral)
        Me.Controls.Add(Me.LabelAboutText06)
        Me.Controls.Add(Me.LinkLabelOniChars)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelAboutText04)
        Me.Controls.Add(Me.LabelAppTextBox)
        Me.Controls.Add(Me.LabelAboutText03)
        Me.Controls.Add(Me.LabelTitleBarText)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.LabelAboutText02)
        Me.Controls.Add(Me.LabelAboutText00)
        Me.Controls.Add(Me.LabelAboutText01)
        Me.Controls.Add(Me.LabelTitleBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AppAbout"
        Me.Text = "AppAbout"
        Me.ResumeLayout(False)

    End Sub

End Class
