<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoadingScreen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBoxLoadScreen = New System.Windows.Forms.PictureBox
        Me.ProgressBarMain = New System.Windows.Forms.ProgressBar
        Me.LabelLoading = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'PictureBoxLoadScreen
        '
        Me.PictureBoxLoadScreen.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.PictureBoxLoadScreen.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBoxLoadScreen.Name = "PictureBoxLoadScreen"
        Me.PictureBoxLoadScreen.Size = New System.Drawing.Size(480, 384)
        Me.PictureBoxLoadScreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxLoadScreen.TabIndex = 0
        Me.PictureBoxLoadScreen.TabStop = False
        '
        'ProgressBarMain
        '
        Me.ProgressBarMain.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.ProgressBarMain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBarMain.Location = New System.Drawing.Point(0, 384)
        Me.ProgressBarMain.Name = "ProgressBarMain"
        Me.ProgressBarMain.Size = New System.Drawing.Size(480, 12)
        Me.ProgressBarMain.TabIndex = 1
        '
        'LabelLoading
        '
        Me.LabelLoading.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.LabelLoading.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LabelLoading.Location = New System.Drawing.Point(6, 362)
        Me.LabelLoading.Name = "LabelLoading"
        Me.LabelLoading.Size = New System.Drawing.Size(72, 16)
        Me.LabelLoading.TabIndex = 2
        Me.LabelLoading.Text = "Loading..."
        '
        'LoadingScreen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(480, 396)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelLoading, Me.ProgressBarMain, Me.PictureBoxLoadScreen})
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ForeColor = System.Drawing.Color.DarkOrange
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LoadingScreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelLoading As System.Windows.Forms.Label
    Friend WithEvents PictureBoxLoadScreen As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBarMain As System.Windows.Forms.ProgressBar
End Class
