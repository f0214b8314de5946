' Lets the user choose a drive, a folder and a file name, and hands back a full bitmap path
' through the public ExportFilePath field. A caller sets DefaultFileName before the form loads,
' shows the form as a dialog, and reads ExportFilePath only when DialogResult is OK. Every exit
' hides the form rather than disposing it, so the fields stay readable after the dialog returns.
Option Strict Off
Option Explicit On
Public Class ExportFileDlg
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Set only by a successful export; a cancel leaves whatever value it held before.
	''' </summary>
	Public ExportFilePath As String
	''' <summary>
	''' Read only in Load, so it must be assigned before the form is first shown.
	''' </summary>
	Public DefaultFileName As String

#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
#End Region

  
    Private Sub ExportFileDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBoxFileName.Text = DefaultFileName
        Me.ComboBoxDrives.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        ' The drive box and the folder list both start at C:\ on load, in step with each other.
        Me.ComboBoxDrives.Drive = "C:\"
        Me.DirListBoxMain.Path = "C:\"

    End Sub

    Private Sub ComboBoxDrives_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxDrives.SelectedValueChanged
        ' Moves the folder list to the root of the newly chosen drive.
        Me.DirListBoxMain.Path = Me.ComboBoxDrives.Drive
        ComboBoxDrives.BackColor = Color.Black
    End Sub

    Private Sub ButtonExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExport.Click
        ' A blank or whitespace-only name does nothing: the dialog stays open and no result is
        ' set.
        If Trim(TextBoxFileName.Text) <> "" Then
            ' A length of 3 means a drive root such as "C:\", which already ends in a separator.
            ' With the name "map" this gives "C:\map.bmp", while "C:\Data" needs the added "\" to
            ' give "C:\Data\map.bmp".
            If Me.DirListBoxMain.Path.Length = 3 Then
                ' ".bmp" is appended in both branches, so a typed "map.bmp" becomes "map.bmp.bmp".
                ExportFilePath = Me.DirListBoxMain.Path + Trim(Me.TextBoxFileName.Text) + ".bmp"
            Else
                ExportFilePath = Me.DirListBoxMain.Path + "\" + Trim(Me.TextBoxFileName.Text) + ".bmp"
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Hide()
        End If
        
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        ' The close button ends the dialog just as Cancel does.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub ButtonExport_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExport.MouseEnter
        ' The hover image is read from disk on every mouse enter; the one it replaces is disposed.
        ButtonExport.Image.Dispose()
        ButtonExport.Image = Image.FromFile(Application.StartupPath & "/resx/resx01.rsrc")
        ButtonExport.ForeColor = System.Drawing.Color.LightGray
    End Sub

    Private Sub ButtonExport_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExport.MouseLeave
        ' Mirrors MouseEnter: the current image is disposed first, then the resting image is
        ' loaded from disk.
        ButtonExport.Image.Dispose()
        ButtonExport.Image = Image.FromFile(Application.StartupPath & "/resx/resx00.rsrc")
        ButtonExport.ForeColor = System.Drawing.Color.DarkOrange

    End Sub

    Private Sub ButtonCancel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.MouseEnter
        ButtonCancel.Image.Dispose()
        ButtonCancel.Image = Image.FromFile(Application.StartupPath & "/resx/resx01.rsrc")
        ButtonCancel.ForeColor = System.Drawing.Color.LightGray
    End Sub

    Private Sub ButtonCancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.MouseLeave
        ButtonCancel.Image.Dispose()
        ButtonCancel.Image = Image.FromFile(Application.StartupPath & "/resx/resx00.rsrc")
        ButtonCancel.ForeColor = System.Drawing.Color.DarkOrange
    End Sub

    Private Sub ButtonClose_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseEnter
        ButtonClose.ForeColor = System.Drawing.Color.LightGray
    End Sub

    Private Sub ButtonClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseLeave
        ButtonClose.ForeColor = System.Drawing.Color.SteelBlue
    End Sub
End Class
