Public Class OpenFileDlg

    Public DataFilePath As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub OpenFileDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Attributes Messages
        '   vbhidden            64
        '   vbsystem            4
        '   VBDirectory         16
        '   vbvolume            8
        '   vbarchive           32
        '   vbnormal            0
        '   vbreadonly          1

        'Makes sure the program remembers the last directory once reopened.
        DataFilePath = GetSetting("OniTools ¦.NET", "GameDataFolder Path", "Last Browsed Directory", "NULL")

        ' "NULL" is the default GetSetting returns when nothing was saved.
        If Not DataFilePath = "NULL" Then
            ' Dir returns an empty string when the saved file is gone; then only its drive is
            ' reused.
            If Not (Dir(DataFilePath, Microsoft.VisualBasic.FileAttribute.Normal) = "") Then
                ' If program remembered the directory set the drives,files and directories
                ComboBoxDrives.Drive = Microsoft.VisualBasic.Left(DataFilePath, 3)
                ' Takes the saved path up to its last separator as its folder.
                DirListBoxMain.Path = Microsoft.VisualBasic.Left(DataFilePath, InStrRev(DataFilePath, "\") - 1)
                FileListBoxMain.Path = Microsoft.VisualBasic.Left(DataFilePath, InStrRev(DataFilePath, "\") - 1)
            Else
                ' If the program remembered the directory but the file was no longer there.
                ComboBoxDrives.Drive = Microsoft.VisualBasic.Left(DataFilePath, 3)
                DirListBoxMain.Path = ComboBoxDrives.Drive
                FileListBoxMain.Path = DirListBoxMain.Path
            End If
        Else
            ' If the program didnt remember the directory set to C:\ as default.
            ComboBoxDrives.Drive = "C:\"
            DirListBoxMain.Path = "C:\"
            FileListBoxMain.Path = "C:\"
        End If

        ComboBoxDrives.BackColor = Color.Black
        ComboBoxDrives.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub
    Private Sub ComboBoxDrives_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDrives.SelectedValueChanged
        ' Set new path to drive.
        DirListBoxMain.Path = ComboBoxDrives.Drive
        FileListBoxMain.Path = DirListBoxMain.Path
    End Sub

    ''' <summary>
    ''' The file list follows the folder list only on double-click.
    ''' </summary>
    Private Sub DirListBoxMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DirListBoxMain.DoubleClick
        ' If directory is doubleclicked set the filelist path to it.
        FileListBoxMain.Path = DirListBoxMain.Path

    End Sub

    ''' <summary>
    ''' DataFilePath changes on every selection, so the caller gets the last file clicked, even
    ''' after Cancel.
    ''' </summary>
    Private Sub FileListBoxMain_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileListBoxMain.SelectedValueChanged
        ' needed to add this because once a file is selected the full path to the file isnt returned instead its only the name.
        ' So i made my own code to do it.
        If FileListBoxMain.Path.Length = 3 Then
            ' A drive root like "C:\" already ends in a separator, so "C:\" gives "C:\x.dat" while
            ' "C:\Game" needs one added for "C:\Game\x.dat".
            DataFilePath = FileListBoxMain.Path & FileListBoxMain.FileName
        Else
            DataFilePath = FileListBoxMain.Path & "\" & FileListBoxMain.FileName
        End If
    End Sub

    Private Sub FileListBoxMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileListBoxMain.DoubleClick
        ' If doubleclicked set to MessageBox type Dialogresult.OK and hide.
        If Not FileListBoxMain.FileName = "" Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            ' Hiding rather than disposing keeps the form alive for the caller after OK.
            Me.Hide()
        End If
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        ' if Close button is clicked set MessageBox type DialogResult.Cancel and dispose.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Dispose()
    End Sub

    Private Sub ButtonClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseEnter
        ' Indicate mouse over close button.
        ButtonClose.ForeColor = Color.LightGray
    End Sub

    Private Sub ButtonClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseLeave
        'Indicate mouse left close button.
        ButtonClose.ForeColor = Color.SteelBlue
    End Sub

End Class
