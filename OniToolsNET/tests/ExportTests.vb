''' <summary>Exports through the export dialog, their names and their error paths.</summary>
Public Class ExportTests
    ''' <summary>
    ''' Opens the export dialog from the main window's Export button. While the DialogAnswers
    ''' instance lives, its timer types ExportName into the dialog's name box when one is given,
    ''' points the folder list at the folder and presses the dialog's Export. Leaving the Using
    ''' block rethrows any exception a form event raised. With no name, the dialog keeps the name it
    ''' proposes.
    ''' </summary>
    Private Shared Sub Export(ByVal form As MainForm, ByVal folder As String, Optional ByVal name As String = Nothing)
        Using answers As New DialogAnswers With {.ExportTo = folder, .ExportName = name}
            Raise(Ctl(Of Label)(form, "ButtonExport"), "OnClick")
        End Using
    End Sub

    <Fact>
    Public Sub APreviewedTextureIsCopiedToTheChosenFolderWithSlashesAsDashes()
        Dim folder As String = LevelWriter.NewFolder()
        Using form As MainForm = StartOn(Levels.Standard)
            Preview(form, "TXMP", "sky_555")
            Export(form, folder)
            ' The default name is the filter code followed by the listed name, plus .bmp, and the
            ' bytes are those of the temporary bitmap the preview wrote.
            Assert.Equal(TempImage(), File.ReadAllBytes(Path.Combine(folder, "TXMPsky_555.bmp")))
            ' The typed name "walls/sky" is saved as walls-sky.bmp: the slash becomes a dash and
            ' the extension is added.
            Export(form, folder, "walls/sky")
            Assert.Equal(TempImage(), File.ReadAllBytes(Path.Combine(folder, "walls-sky.bmp")))
        End Using
    End Sub

    <Fact>
    Public Sub APreviewedSoundIsExportedAsAWaveNamedAfterIt()
        Dim folder As String = LevelWriter.NewFolder()
        Using form As MainForm = StartOn(Levels.Standard)
            Preview(form, "SNDD", "beep_low.aif")
            Export(form, folder)
            ' Exactly one file is written, and the .aif ending of the listed name gives way to
            ' .wav.
            Assert.Equal({"SNDDbeep_low.wav"}, Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).ToArray())
            Assert.Equal(File.ReadAllBytes(Path.Combine(StartupPath, "TEMP_FILE.WAV")), File.ReadAllBytes(Path.Combine(folder, "SNDDbeep_low.wav")))
        End Using
    End Sub

    <Fact>
    Public Sub ExportAsksForAPreviewFirstAndASoundMustBePlayedFirst()
        Dim folder As String = LevelWriter.NewFolder()
        Using form As MainForm = StartOn(Levels.Standard)
            SelectResource(form, "SNDD", "beep_low.aif")
            Export(form, folder)
            ' Selecting alone is not enough, and the error is set on the main window's Export
            ' button.
            Assert.Equal("Preview a .rsrc before Exporting it.", ErrorText(form, "ButtonExport"))
            Raise(Ctl(Of Label)(form, "ButtonPreview"), "OnClick")
            SelectResource(form, "TXMP", Nothing)
            ' Once a preview exists, choosing another filter and then a sound that was not
            ' previewed reaches the sound-specific check instead.
            SelectResource(form, "SNDD", "beep_high.aif")
            Export(form, folder)
            Assert.Equal("Preview a sound resource before exporting", ErrorText(form, "ButtonExport"))
            ' Neither refused export leaves a file behind.
            Assert.Empty(Directory.GetFiles(folder))
        End Using
    End Sub

    <Fact>
    Public Sub ABlankNameKeepsTheExportDialogOpen()
        Using dialog As New ExportFileDlg With {.DefaultFileName = "   "}
            ' Shown without a modal loop, so the click below returns at once and the dialog's
            ' state can be read.
            dialog.Show()
            Raise(Ctl(Of Label)(dialog, "ButtonExport"), "OnClick")
            ' A name of only spaces counts as blank: the dialog stays up with no result and no
            ' path.
            Assert.True(dialog.Visible)
            Assert.Equal(DialogResult.None, dialog.DialogResult)
            Assert.Null(dialog.ExportFilePath)
        End Using
    End Sub
End Class
