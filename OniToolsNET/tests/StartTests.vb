''' <summary>Start, opening a level and browsing for it.</summary>
Public Class StartTests
    ''' <summary>
    ''' Reads the dialog's private folder list by reflection; Files below does the same for the file
    ''' list.
    ''' </summary>
    Private Shared Function Dirs(ByVal dialog As OpenFileDlg) As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Return Ctl(Of Microsoft.VisualBasic.Compatibility.VB6.DirListBox)(dialog, "DirListBoxMain")
    End Function

    Private Shared Function Files(ByVal dialog As OpenFileDlg) As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Return Ctl(Of Microsoft.VisualBasic.Compatibility.VB6.FileListBox)(dialog, "FileListBoxMain")
    End Function

    <Fact>
    Public Sub StartShowsTheOpenDialogAgainAfterAFileThatIsNotALevel()
        Dim notLevel As String = Path.Combine(LevelWriter.NewFolder(), "level1_Final.dat")
        File.WriteAllText(notLevel, "plain text")
        ' The answers queue the text file first and then the real level. The first open dialog
        ' gets the file that is not a level, its message box is read and closed, and a second open
        ' dialog is answered with the level.
        Using form As New MainForm, answers As New DialogAnswers(notLevel, Levels.Standard)
            form.Show()
            Assert.Equal({"Could not identify the selected data file."}, answers.Messages.ToArray())
            ' Both queued files were taken, which shows the open dialog came up twice.
            Assert.Empty(answers.Files)
            ' The label shows the name matched to level1_Final, so the second answer is the one
            ' that loaded.
            Assert.Equal("-Chapter 01: Trial Run", Ctl(Of Label)(form, "LabelLevelName").Text)
            ' Opened later with the Open button, it leaves the loaded level in use.
            answers.Files.Enqueue(notLevel)
            ' The queued text file is refused again, and the preview below still reads from the
            ' first level, 54 + 32 × 32 × 4 bytes for wall_4444.
            Raise(Ctl(Of Label)(form, "ButtonOpen"), "OnClick")
            Preview(form, "TXMP", "wall_4444")
            Assert.Equal(54 + 32 * 32 * 4, TempImage().Length)
        End Using
    End Sub

    <Fact>
    Public Sub TheNextOpenDialogStartsInTheFolderOfTheLastLevel()
        Dim other As New LevelWriter
        other.Texture(1, 32, 32, 1, LevelWriter.Pixels16(32, 32, 0, 0), "TXMPa")
        other.Background(2, {1, 1, 1, 1, 1, 1}, "TXMBb")
        other.Sound(3, New Byte(9) {}, "SNDDc")
        ' A minimal level with one entry of each listed type, saved under a name other than the
        ' default.
        Dim dat As String = other.Save(LevelWriter.NewFolder(), "level8_Final")
        Using form As MainForm = StartOn(dat)
            ' For level8_Final the label reads Chapter 06, not a number copied from the name.
            Assert.Equal("-Chapter 06: Counterattack", Ctl(Of Label)(form, "LabelLevelName").Text)
        End Using
        ' A new open dialog, made after the main form is gone, starts in the folder of the level
        ' last opened, so that folder is kept beyond the form.
        Using dialog As New OpenFileDlg
            dialog.Show()
            Assert.Equal(Win(Path.GetDirectoryName(dat)), Dirs(dialog).Path)
            Assert.Equal(Win(Path.GetDirectoryName(dat)), Files(dialog).Path)
            Assert.Contains("level8_Final.dat", Files(dialog).Items.Cast(Of String)())
        End Using
        ' A name of another length works the same.
        dat = other.Save(LevelWriter.NewFolder(), "test")
        ' Disposed at once, since only the open it performs matters for the next dialog.
        StartOn(dat).Dispose()
        Using dialog As New OpenFileDlg
            dialog.Show()
            Assert.Equal(Win(Path.GetDirectoryName(dat)), Files(dialog).Path)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickingAFolderEntersItAndListsItsFiles()
        Dim parent As String = Path.GetDirectoryName(Levels.Dir)
        Using dialog As New OpenFileDlg
            dialog.Show()
            ' The folder list is pointed at the parent, the system temp folder, and the level
            ' folder's entry is selected by its name.
            Dirs(dialog).Path = Win(parent)
            Dirs(dialog).SelectedItem = Path.GetFileName(Levels.Dir)
            ' The double-click enters the selected folder, and the file list moves with it.
            Raise(Dirs(dialog), "OnDoubleClick")
            Assert.Equal(Win(Levels.Dir), Files(dialog).Path)
            ' Both files of the pair are listed, .dat before .raw.
            Assert.Equal({"level1_Final.dat", "level1_Final.raw"}, Files(dialog).Items.Cast(Of String)().ToArray())
            Files(dialog).SelectedItem = "level1_Final.dat"
            Raise(Files(dialog), "OnDoubleClick")
            Assert.Equal(DialogResult.OK, dialog.DialogResult)
            ' The double-click on a file closes the dialog with OK and gives the path in Windows
            ' form, with backslashes.
            Assert.Equal(Win(Levels.Standard), dialog.DataFilePath)
        End Using
    End Sub
End Class
