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
