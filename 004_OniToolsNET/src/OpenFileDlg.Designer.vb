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
