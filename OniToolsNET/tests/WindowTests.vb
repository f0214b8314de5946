''' <summary>Loop, import, about, hover and close in the main window.</summary>
Public Class WindowTests
    <Fact>
    Public Sub TickingLoopReplaysTheSoundLoopingAndUntickingOnce()
        Using form As MainForm = StartOn(Levels.Standard)
            Preview(form, "SNDD", "beep_low.aif")
            Dim box As CheckBox = Ctl(Of CheckBox)(form, "CheckBoxLoop")
            box.Checked = True
            ' Ticking the box is expected to set the form's SND_LOOP member to 8, and unticking
            ' returns it to 0; each value is read right after its change.
            Assert.Equal(8, CInt(Member(form, "SND_LOOP")))
            box.Checked = False
            Assert.Equal(0, CInt(Member(form, "SND_LOOP")))
        End Using
    End Sub

    <Fact>
    Public Sub ImportOpensTheDialogForTexturesAndSaysItIsNotReady()
        Dim folder As String = LevelWriter.NewFolder()
        ' The file is left empty because the test checks only the filter passed to the open dialog
        ' and the message shown, never the file's contents.
        File.WriteAllText(Path.Combine(folder, "wall.txmp"), "")
        Using form As MainForm = StartOn(Levels.Standard), answers As New DialogAnswers(Path.Combine(folder, "wall.txmp"))
            ' ButtonImport is a Label, which has no PerformClick, so its click is raised through
            ' OnClick.
            Raise(Ctl(Of Label)(form, "ButtonImport"), "OnClick")
            Assert.Equal({"*.txmp"}, answers.OpenPatterns.ToArray())
            Assert.Equal({"Function is not ready yet!."}, answers.Messages.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub AboutOpensAndItsXClosesIt()
        Using form As MainForm = StartOn(Levels.Standard), answers As New DialogAnswers
            Raise(Ctl(Of Label)(form, "ButtonAbout"), "OnClick")
            Assert.Equal(1, answers.AboutBoxes)
            ' The form must still be enabled once the about box has been counted.
            Assert.True(form.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub HoveringALabelButtonSwapsItsImageAndColour()
        Using form As MainForm = StartOn(Levels.Standard), dialog As New ExportFileDlg
            dialog.Show()
            ' The same hover behaviour is expected on a main-window button and on a button of the
            ' export dialog.
            For Each button As Label In {Ctl(Of Label)(form, "ButtonOpen"), Ctl(Of Label)(dialog, "ButtonCancel")}
                Raise(button, "OnMouseEnter")
                Assert.Equal(Color.LightGray, button.ForeColor)
                ' Pixel (0, 0) tells which image is in place: entering expects grey 40-40-40,
                ' leaving expects 69-69-69.
                Assert.Equal(Color.FromArgb(&H40, &H40, &H40), CType(button.Image, Bitmap).GetPixel(0, 0))
                Raise(button, "OnMouseLeave")
                Assert.Equal(Color.DarkOrange, button.ForeColor)
                Assert.Equal(Color.FromArgb(&H69, &H69, &H69), CType(button.Image, Bitmap).GetPixel(0, 0))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CloseEndsTheProgramAndDeletesItsTemporaryFiles()
        ' Application.Exit ends the program's message loop, so the program runs here as it does at
        ' start, in Application.Run on a thread of its own.
        Dim temp As String = Path.Combine(StartupPath, "TEMP_FILE.TMP")
        ' Both locals are written on the run thread and read here only after Join returns.
        Dim previewed As Boolean
        Dim form As MainForm = Nothing
        Dim run As New Threading.Thread(
            Sub()
                form = New MainForm
                Using answers As New DialogAnswers(Levels.Standard)
                    ' The preview and the close run once the form is shown, inside the message
                    ' loop that Application.Run starts.
                    AddHandler form.Shown,
                        Sub()
                            Preview(form, "TXMP", "wall_4444")
                            ' This is recorded before closing, so the file's absence at the end
                            ' shows that closing deleted it.
                            previewed = File.Exists(temp)
                            Raise(Ctl(Of Label)(form, "ButtonClose"), "OnClick")
                        End Sub
                    Application.Run(form)
                End Using
            End Sub)
        run.Start()
        ' Join waits up to 60 seconds and returns False if the loop has not ended by then.
        Assert.True(run.Join(60000))
        Assert.True(previewed)
        Assert.True(form.IsDisposed)
        Assert.False(File.Exists(temp))
    End Sub
End Class
