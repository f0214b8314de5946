' Opens a level data file, lists its TXMP, TXMB and SNDD resources, and decodes a chosen one into
' a temporary BMP or WAV file beside the executable so it can be shown or played. Exporting copies
' that temporary file to a new path, so an export needs a preview first. Opening checks the first
' four bytes of the file, hands the path to LoadingScreen to read the resource tables, then copies
' its arrays and counts into this form's fields. Pixel and sample bytes come from a companion file
' whose path swaps the data file's last three characters for "raw". The decoders fill the shared
' rBGRQ array, which the preview handler writes after a 54-byte bitmap header.
Imports System
Imports System.IO

Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Sound API "
    ''' <summary>
    ''' Passing Nothing or "" as the name stops whatever sound is playing. The calls pass "",
    ''' because Mono's marshalling of this ByVal String throws on Nothing after the call.
    ''' </summary>
    Public Declare Function sndPlaySound Lib "WINMM.DLL" Alias "sndPlaySoundA" (ByVal lpszSoundName As String, ByVal uFlags As Integer) As Integer
    Const SND_ASYNC As Integer = &H1
    ''' <summary>
    ''' Holds 0 or &amp;H8 and is ORed into every stop and play call. CheckBoxLoop_CheckedChanged is
    ''' the only place that changes it, so looping stays on until the box is cleared; unchecking the
    ''' box from ComboBoxFilter_SelectedValueChanged resets it through that handler.
    ''' </summary>
    Dim SND_LOOP As Object = 0
    ''' <summary>
    ''' Every call passes SND_NODEFAULT, so a missing TEMP_FILE.WAV plays nothing rather than a
    ''' system default sound.
    ''' </summary>
    Const SND_NODEFAULT = &H2
    Const SND_SYNC As Integer = &H0
    Const SND_NOSTOP As Integer = &H10
    Const SND_MEMORY As Integer = &H4

#End Region


#Region " Declarations"

    ''' <summary>
    ''' Reader and stream over the data file, used only by ReadFileID to read the first Int32;
    ''' LaunchLoadingScreen closes them on both outcomes.
    ''' </summary>
    Private BinaryReader As BinaryReader
    Private BinaryStream As FileStream

    ''' <summary>
    ''' Path of the opened level data file. "Repeat" marks a file that failed the ID check, and
    ''' Nothing or "" means none has been chosen; MainForm_Load and ButtonOpen_Click test both
    ''' values.
    ''' </summary>
    Private DataFilePath As String
    ''' <summary>
    ''' Resource tables copied from LoadingScreen. Loops run to the matching count field, not to the
    ''' array length, so iTXMP, iTXMB and iSNDD must not exceed the array sizes.
    ''' </summary>
    Private rTXMP() As TXMP
    Private rTXMB() As TXMB
    Private rSNDD() As SNDD
    ''' <summary>
    ''' The counts are Short, as are the loop variables in ComboBoxFilter_SelectedValueChanged, so
    ''' each table is limited to 32767 entries.
    ''' </summary>
    Private iTXMP As Short
    Private iTXMB As Short
    Private iSNDD As Short

    ''' <summary>
    ''' Header for the WAV being built; ReadSNDDrsrc fills its WAVDatBits buffer and
    ''' ButtonPreview_Click writes it out.
    ''' </summary>
    Private WAVHead As WAVH
    Private ExportFilePath As String
    Private ImportFilePath As String
    ''' <summary>
    ''' Full resource name including its type prefix. ListBoxResources_SelectedIndexChanged rebuilds
    ''' it, and preview matches it against rsrcNameSz.
    ''' </summary>
    Private SelectedRsrc As String
    ''' <summary>
    ''' Set only after a sound preview starts playing. Open, preview and filter change reset it, and
    ''' ButtonExport_Click checks it before copying TEMP_FILE.WAV.
    ''' </summary>
    Private SndPlayed As Boolean = False
    ''' <summary>
    ''' Reader over the companion raw file. ReadTXMPrsrc opens it, and the Format decoders seek and
    ''' read through it before ReadTXMPrsrc closes it.
    ''' </summary>
    Private rsrcBinaryStream As FileStream
    Private rsrcBinaryReader As BinaryReader
    Private RawFilePath As String
    ''' <summary>
    ''' Scratch buffer of 16-bit pixel values for Format4444 and Format555, each value sign-extended
    ''' by ReadInt16.
    ''' </summary>
    Private rsrcRawDataInt32() As Integer
    ''' <summary>
    ''' Decoded pixels in blue, green, red, alpha order, written as they are after the BMP header,
    ''' so the decoders must leave them in the bitmap's row order.
    ''' </summary>
    Private rBGRQ() As BGRQ
    Private rMtrx() As Matrix
    ''' <summary>
    ''' Header for the bitmap preview, replaced on each preview; only its per-image fields are set.
    ''' </summary>
    Private BMPHead As BMPH

#End Region

#Region " Form Constructor "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

#Region " Form Loading "
    Private Sub MainForm_Load _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        ' Repeats the open dialog until a file passes the ID check. Cancel on the first dialog
        ' leaves DataFilePath Nothing, which compares equal to "" in VB, so End quits. An
        ' unrecognized file gives "Repeat", which is cleared so that cancelling the next dialog
        ' leaves "" and ends the app instead of looping.
        Do
            Call ButtonOpen_Click(sender, e)
            If DataFilePath = "" Then
                End
            ElseIf DataFilePath = "Repeat" Then
                DataFilePath = ""
            Else
                Exit Do
            End If
        Loop
    End Sub
#End Region

#Region " Close Buttons"
    'ABOUT
    Private Sub ButtonAbout_Click _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonAbout.Click
        Dim AboutWindow As New AppAbout
        AboutWindow.ShowDialog()
    End Sub

    'CLOSE
    Private Sub ButtonClose_Click _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonClose.Click
        Application.Exit()
    End Sub
#End Region

#Region " Check Box"
    Private Sub CheckBoxLoop_CheckedChanged _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CheckBoxLoop.CheckedChanged

        sndPlaySound("", SND_ASYNC Or SND_LOOP Or SND_NODEFAULT)
        If CheckBoxLoop.Checked Then
            ' &H8 makes playback repeat. It only works with the asynchronous flag SND_ASYNC that
            ' every play call includes.
            SND_LOOP = &H8
        Else
            ' SND_SYNC is 0, so this clears the loop bit without touching the other flags.
            SND_LOOP = SND_SYNC
        End If

        ' Restarts the last previewed WAV with the new flag. Before any sound preview the file may
        ' be absent, and SND_NODEFAULT then keeps it silent.
        sndPlaySound(Application.StartupPath & "\TEMP_FILE.WAV", SND_ASYNC Or SND_LOOP Or SND_NODEFAULT)
    End Sub
#End Region

#Region " Open Buttons"
    'OPEN
    Private Sub ButtonOpen_Click _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonOpen.Click

        ' The dialog exposes the chosen path through its DataFilePath property. SndPlayed is reset
        ' so a sound must be previewed again before it can be exported.
        Dim OpenRsrcFileDlgBox As OpenFileDlg = New OpenFileDlg
        SndPlayed = False
        OpenRsrcFileDlgBox.ShowDialog()
        ' Only OK changes DataFilePath. Cancel keeps the loaded level, or leaves the path Nothing
        ' on first start.
        If OpenRsrcFileDlgBox.DialogResult = DialogResult.OK Then
            ' Keeps the current path so a failed ID check can fall back to the level already
            ' loaded.
            Dim LoadedFilePath As String = DataFilePath
            DataFilePath = OpenRsrcFileDlgBox.DataFilePath
            OpenRsrcFileDlgBox.Dispose()
            ' The form stays hidden while LaunchLoadingScreen runs its modal loading dialog, and
            ' is shown again afterwards.
            Me.Hide()
            LaunchLoadingScreen()
            ' A file that is not recognized leaves the level already loaded, if any, in use.
            If DataFilePath = "Repeat" And LoadedFilePath <> "" Then DataFilePath = LoadedFilePath
            Me.Show()
        End If
        ' Runs on cancel too. Together with LaunchLoadingScreen's switch to index 1, this changes
        ' the index so ComboBoxFilter_SelectedValueChanged rebuilds the list from the new tables.
        ComboBoxFilter.SelectedIndex = 0
    End Sub

    'PREVIEW
    Private Sub ButtonPreview_Click _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonPreview.Click

        SndPlayed = False
        ' The loop box is shown again only by the SNDD branch.
        CheckBoxLoop.Hide()
        ' Update repaints now, so the hidden check box and the cleared errors appear before the
        ' long decode blocks the UI thread.
        Call Me.Update()
        Call MyErrorProvider.SetError(ButtonExport, "")

        Dim ix, jx As Integer

        'STOP PLAYING ANY WAVE
        Call sndPlaySound("", SND_ASYNC Or SND_LOOP Or SND_NODEFAULT)

        ' Text is "" when no item is selected, so nothing is decoded without a selection.
        If ListBoxResources.Text = "" Then
            Call MyErrorProvider.SetError(ButtonPreview, "Select a .rsrc then " + _
            "click Preview.")
            Exit Sub
        Else
            Call MyErrorProvider.SetError(ButtonPreview, "")
            Call MyErrorProvider.SetError(ButtonExport, "")
        End If

        ' The progress bar covers the picture box during decoding and is sent back before the
        ' result is shown.
        Call ProgressBarPicBox.BringToFront()

        'TRY DISPOSE TEMP FILES
        Try
            ' Image.FromFile keeps its file open, so the old preview must be disposed before
            ' TEMP_FILE.TMP can be deleted and rewritten. The three steps share one Try: when
            ' there is no image yet, Dispose throws and neither delete runs.
            Call PictureBoxOutPut.Image.Dispose()
            Call File.Delete(Application.StartupPath & "\TEMP_FILE.TMP")
            Call File.Delete(Application.StartupPath & "\TEMP_FILE.WAV")
        Catch ex As Exception
        End Try

        'CHECK RESOURCE TYPE AND READ HEADER
        If ComboBoxFilter.Text = "TXMP" Then
            ' Linear search by full name. The first TXMP whose rsrcNameSz equals SelectedRsrc is
            ' decoded, and the handler then exits.
            For ix = 0 To iTXMP - 1
                If rTXMP(ix).rsrcNameSz = SelectedRsrc Then
                    ' OpenOrCreate does not truncate, so writing starts at offset 0 over whatever
                    ' the delete above did not remove.
                    Dim fs As FileStream = _
                    New FileStream(Application.StartupPath & _
                    "\TEMP_FILE.TMP", FileMode.OpenOrCreate, FileAccess.Write)
                    Dim bw As BinaryWriter = New BinaryWriter(fs)
                    ' A fresh BMPH leaves BMPFileRsrv, BMPInfoComp and BMPInfoClrI at 0. rMtrx and
                    ' rBGRQ are cleared before the decoder allocates them again.
                    BMPHead = New BMPH
                    Erase rMtrx
                    Erase rBGRQ
                    ' The file size is the 54-byte header plus 4 bytes per pixel; a 128x128
                    ' texture gives 54 + 65536 = 65590.
                    BMPHead.BMPFileSize = 54 + _
                    (rTXMP(ix).rsrcWidthX * rTXMP(ix).rsrcHeight * 4)
                    BMPHead.BMPInfoWdth = rTXMP(ix).rsrcWidthX
                    BMPHead.BMPInfoHght = rTXMP(ix).rsrcHeight
                    BMPHead.BMPInfoImgS = _
                    rTXMP(ix).rsrcWidthX * rTXMP(ix).rsrcHeight * 4

                    ProgressBarPicBox.Step = 1
                    ' The decoders step about twice per pixel, once per value read and once per
                    ' pixel or row converted, and the bar stops at its Maximum.
                    ProgressBarPicBox.Maximum = _
                    (rTXMP(ix).rsrcWidthX * rTXMP(ix).rsrcHeight * 2)

                    ' The fifteen writes make a 54-byte header: three 2-byte Shorts (type, planes,
                    ' bit count) and twelve 4-byte Integers, little-endian as BinaryWriter writes
                    ' them.
                    bw.Write(BMPH.BMPFileType)
                    bw.Write(BMPHead.BMPFileSize)
                    bw.Write(BMPHead.BMPFileRsrv)
                    bw.Write(BMPH.BMPFileBits)
                    bw.Write(BMPH.BMPInfoSize)
                    bw.Write(BMPHead.BMPInfoWdth)
                    ' A positive height makes a bottom-up bitmap, whose first stored pixel is the
                    ' bottom-left one. That is why Format4444, Format555 and FormatDXT1 reorder
                    ' rows.
                    bw.Write(BMPHead.BMPInfoHght)
                    bw.Write(BMPH.BMPInfoPlns)
                    bw.Write(BMPH.BMPInfoBitC)
                    bw.Write(BMPHead.BMPInfoComp)
                    bw.Write(BMPHead.BMPInfoImgS)
                    bw.Write(BMPH.BMPInfoXPPM)
                    bw.Write(BMPH.BMPInfoYPPM)
                    bw.Write(BMPH.BMPInfoClrU)
                    bw.Write(BMPHead.BMPInfoClrI)
                    ProgressBarPicBox.PerformStep()

                    ' For an unknown format, ReadTXMPrsrc returns False after closing the raw
                    ' file. Only the header has been written at that point, and the preview is
                    ' cleared.
                    If ReadTXMPrsrc(rTXMP(ix).rsrcWidthX, rTXMP(ix).rsrcHeight, _
                    rTXMP(ix).rsrcFormat, rTXMP(ix).rsrcDatPos) = False Then
                        bw.Close()
                        ' The old preview was disposed above, so it must not be painted again.
                        PictureBoxOutPut.Image = Nothing
                        ProgressBarPicBox.SendToBack()
                        Exit Sub
                    End If

                    ' Writes each decoded pixel in blue, green, red, alpha byte order, the order a
                    ' 32-bit bitmap stores them.
                    For jx = LBound(rBGRQ) To UBound(rBGRQ)
                        bw.Write(rBGRQ(jx).RGBb)
                        bw.Write(rBGRQ(jx).RGBg)
                        bw.Write(rBGRQ(jx).RGBr)
                        bw.Write(rBGRQ(jx).RGBa)
                        ProgressBarPicBox.PerformStep()
                    Next
                    bw.Close()
                    Me.ProgressBarPicBox.SendToBack()

                    ' 256x256 and 128x128 textures are stretched to fill the picture box; other
                    ' sizes are centered at their own size.
                    If rTXMP(ix).rsrcWidthX = 256 And rTXMP(ix).rsrcHeight = 256 Then
                        PictureBoxOutPut.SizeMode = PictureBoxSizeMode.StretchImage
                        PictureBoxOutPut.Image = _
                        Image.FromFile(Application.StartupPath & "/TEMP_FILE.TMP")
                        Exit Sub
                    ElseIf _
                    rTXMP(ix).rsrcWidthX = 128 And rTXMP(ix).rsrcHeight = 128 Then
                        PictureBoxOutPut.SizeMode = PictureBoxSizeMode.StretchImage
                        PictureBoxOutPut.Image = _
                        Image.FromFile(Application.StartupPath & "/TEMP_FILE.TMP")
                        Exit Sub
                    Else
                        PictureBoxOutPut.SizeMode = PictureBoxSizeMode.CenterImage
                        PictureBoxOutPut.Image = _
                        Image.FromFile(Application.StartupPath & "/TEMP_FILE.TMP")
                        Exit Sub
                    End If
                End If
            Next ix

        ElseIf ComboBoxFilter.Text = "TXMB" Then
            ' Every TXMB preview builds the same 640x512 image from six TXMP tiles, so the header
            ' values are fixed: 54 + 640*512*4 = 1310774 bytes in all.
            For ix = 0 To iTXMB - 1
                If rTXMB(ix).rsrcNameSz = SelectedRsrc Then
                    Dim fs As FileStream = _
                    New FileStream(Application.StartupPath & _
                    "\TEMP_FILE.TMP", FileMode.OpenOrCreate, FileAccess.Write)
                    Dim bw As BinaryWriter = New BinaryWriter(fs)
                    BMPHead = New BMPH
                    Erase rMtrx
                    Erase rBGRQ
                    BMPHead.BMPFileSize = 1310774
                    BMPHead.BMPInfoWdth = 640
                    BMPHead.BMPInfoHght = 512
                    BMPHead.BMPInfoImgS = 1310720

                    ProgressBarPicBox.Step = 1
                    ' 512 steps match the 256 row steps in each of ReadTXMBrsrc's two strip loops;
                    ' the pixel writes below do not step.
                    ProgressBarPicBox.Maximum = 512

                    bw.Write(BMPH.BMPFileType)
                    bw.Write(BMPHead.BMPFileSize)
                    bw.Write(BMPHead.BMPFileRsrv)
                    bw.Write(BMPH.BMPFileBits)
                    bw.Write(BMPH.BMPInfoSize)
                    bw.Write(BMPHead.BMPInfoWdth)
                    bw.Write(BMPHead.BMPInfoHght)
                    bw.Write(BMPH.BMPInfoPlns)
                    bw.Write(BMPH.BMPInfoBitC)
                    bw.Write(BMPHead.BMPInfoComp)
                    bw.Write(BMPHead.BMPInfoImgS)
                    bw.Write(BMPH.BMPInfoXPPM)
                    bw.Write(BMPH.BMPInfoYPPM)
                    bw.Write(BMPH.BMPInfoClrU)
                    bw.Write(BMPHead.BMPInfoClrI)
                    ProgressBarPicBox.PerformStep()

                    ' ReadTXMBrsrc has no failure result. It resolves the six tile IDs and fills
                    ' rBGRQ with both strips.
                    Call ReadTXMBrsrc(rTXMB(ix).rsrcTXMP00, rTXMB(ix).rsrcTXMP01, _
                    rTXMB(ix).rsrcTXMP02, rTXMB(ix).rsrcTXMP03, _
                    rTXMB(ix).rsrcTXMP04, rTXMB(ix).rsrcTXMP05)

                    ' Same pixel writer as the TXMP branch, without progress steps.
                    For jx = LBound(rBGRQ) To UBound(rBGRQ)
                        bw.Write(rBGRQ(jx).RGBb)
                        bw.Write(rBGRQ(jx).RGBg)
                        bw.Write(rBGRQ(jx).RGBr)
                        bw.Write(rBGRQ(jx).RGBa)
                    Next

                    Call Me.ProgressBarPicBox.SendToBack()
                    PictureBoxOutPut.SizeMode = PictureBoxSizeMode.StretchImage
                    bw.Close()
                    PictureBoxOutPut.Image = _
                    Image.FromFile(Application.StartupPath & "/TEMP_FILE.TMP")
                    Exit For
                End If
            Next ix

        ElseIf ComboBoxFilter.Text = "SNDD" Then
            ' Builds TEMP_FILE.WAV from the entry's stored format values, followed by its sample
            ' bytes read from the raw file.
            For ix = 0 To iSNDD - 1
                If rSNDD(ix).rsrcNameSz = SelectedRsrc Then
                    Dim fs As FileStream = _
                    New FileStream(Application.StartupPath & _
                    "\TEMP_FILE.WAV", FileMode.OpenOrCreate, FileAccess.Write)
                    Dim bw As BinaryWriter = New BinaryWriter(fs)

                    ' Two steps per data byte: one per byte read in ReadSNDDrsrc and one per byte
                    ' written below.
                    ProgressBarPicBox.Maximum = rSNDD(ix).rsrcSizeOr * 2
                    WAVHead = New WAVH

                    ' The writes before the data make a 78-byte header: 20 bytes of fixed fields,
                    ' a 50-byte format block (twelve Integers and one Short from the entry,
                    ' matching WAVLngthFrmt), and 8 bytes for the data tag and length. The length
                    ' field covers everything after the first 8 bytes, so it is data size + 78 - 8
                    ' = data size + 70.
                    bw.Write(WAVH.WAVASCIIGrop)
                    WAVHead.WAVFileLngth = rSNDD(ix).rsrcSizeOr + 70
                    bw.Write(WAVHead.WAVFileLngth)
                    bw.Write(WAVH.WAVASCIIChar)
                    bw.Write(WAVH.WAVASCIIFrmt)
                    bw.Write(WAVH.WAVLngthFrmt)
                    ' The entry's fields are written at their declared widths, so changing a type
                    ' in SNDD changes the header layout and must keep the format block at 50
                    ' bytes.
                    bw.Write(rSNDD(ix).rsrcChnlNo)
                    bw.Write(rSNDD(ix).rsrcSmplRt)
                    bw.Write(rSNDD(ix).rsrcBytespSec)
                    bw.Write(rSNDD(ix).rsrcBytespSam)
                    bw.Write(rSNDD(ix).rsrcBitspSamp)
                    bw.Write(rSNDD(ix).rsrcInt3200)
                    bw.Write(rSNDD(ix).rsrcInt3201)
                    bw.Write(rSNDD(ix).rsrcInt3202)
                    bw.Write(rSNDD(ix).rsrcInt3203)
                    bw.Write(rSNDD(ix).rsrcInt3204)
                    bw.Write(rSNDD(ix).rsrcInt3205)
                    bw.Write(rSNDD(ix).rsrcInt3206)
                    bw.Write(rSNDD(ix).rsrcInt1600)
                    bw.Write(WAVH.WAVASCIIData)

                    ' The data length is the entry's byte count; ReadSNDDrsrc then loads that many
                    ' bytes from rsrcDatPos.
                    WAVHead.WAVFollowLen = rSNDD(ix).rsrcSizeOr
                    bw.Write(WAVHead.WAVFollowLen)
                    ReadSNDDrsrc(rSNDD(ix).rsrcDatPos, rSNDD(ix).rsrcSizeOr)

                    For jx = LBound(WAVHead.WAVDatBits) To UBound(WAVHead.WAVDatBits)
                        bw.Write(WAVHead.WAVDatBits(jx))
                        ProgressBarPicBox.PerformStep()
                    Next

                    Call Me.ProgressBarPicBox.SendToBack()
                    Call CheckBoxLoop.Show()

                    PictureBoxOutPut.SizeMode = PictureBoxSizeMode.CenterImage
                    bw.Close()
                    ' A fixed image from the resx folder is shown for sounds. It also keeps
                    ' PictureBoxOutPut.Image set for ButtonExport_Click's check.
                    PictureBoxOutPut.Image = _
                    Image.FromFile(Application.StartupPath & "/resx/resx17.rsrc")

                    'PLAY WAVE
                    ' SND_ASYNC plays asynchronously so the form stays responsive. SND_LOOP
                    ' follows the check box.
                    sndPlaySound(Application.StartupPath & "\TEMP_FILE.WAV", _
                    SND_ASYNC Or SND_LOOP Or SND_NODEFAULT)
                    ' Marks the WAV as ready so ButtonExport_Click will copy it.
                    SndPlayed = True
                    Exit For
                End If
            Next ix
        End If
    End Sub

    'EXPORT
    Private Sub ButtonExport_Click _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonExport.Click
        ' Or evaluates both sides. Comparing Text with Nothing is the same as comparing it with
        ' "", so an empty selection stops here.
        If PictureBoxOutPut.Image Is Nothing Or ListBoxResources.Text = Nothing Then
            Call MyErrorProvider.SetError(ButtonExport, _
            "Preview a .rsrc before " + "Exporting it.")
            Exit Sub
        End If

        Call MyErrorProvider.SetError(ButtonExport, "")
        Dim ExportFileDlgBox As ExportFileDlg = New ExportFileDlg
        ' SelectedRsrc keeps its type prefix, so the default name does too. For sounds the last
        ' three characters are replaced, so "SNDDname.abc" becomes "SNDDname.wav".
        ExportFileDlgBox.DefaultFileName = SelectedRsrc
        If ComboBoxFilter.Text = "SNDD" Then
            ExportFileDlgBox.DefaultFileName = _
            Strings.Left(SelectedRsrc, SelectedRsrc.Length - 3) & "wav"
        End If

        ' Each branch copies the temp file from the most recent preview; it does not decode the
        ' current selection again.
        If ExportFileDlgBox.ShowDialog() = DialogResult.OK Then
            ExportFilePath = ExportFileDlgBox.ExportFilePath
            ExportFileDlgBox.Dispose()
            If ComboBoxFilter.Text = "TXMP" Then
                ExportTXMPrsrc(ExportFilePath)
            ElseIf ComboBoxFilter.Text = "TXMB" Then
                ExportTXMBrsrc(ExportFilePath)
            ElseIf ComboBoxFilter.Text = "SNDD" Then
                ' Only a sound preview sets SndPlayed. This stops the copy when no sound has been
                ' previewed since the last open, filter change or preview start.
                If SndPlayed = False Then
                    Call MyErrorProvider.SetError(ButtonExport, _
                    "Preview a sound resource before exporting")
                    Exit Sub
                Else
                    Call MyErrorProvider.SetError(ButtonExport, "")
                    ExportSNDDrsrc(ExportFilePath)
                End If
            End If
        Else
            ExportFileDlgBox.Dispose()
        End If
    End Sub

    'IMPORT
    Private Sub ButtonImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ButtonImport.Click
        ' Reuses the open dialog with a *.txmp pattern. The chosen path is stored in
        ' ImportFilePath and not used further here.
        Dim ImportFileDlgBox As OpenFileDlg = New OpenFileDlg
        ImportFileDlgBox.FileListBoxMain.Pattern = "*.txmp"
        If ImportFileDlgBox.ShowDialog = DialogResult.OK Then
            ImportFilePath = ImportFileDlgBox.DataFilePath

            MessageBox.Show("Function is not ready yet!.", "Not Yet..", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            ImportFileDlgBox.Dispose()
        End If
    End Sub
#End Region

#Region " Resource List Box"
    Private Sub ComboBoxFilter_SelectedValueChanged _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ComboBoxFilter.SelectedValueChanged
        ' Switching type stops any sound, clears the list and unchecks the loop box, which also
        ' resets SND_LOOP through CheckBoxLoop_CheckedChanged when the box was checked.
        SndPlayed = False
        ListBoxResources.Items.Clear()
        Dim ix, tx, sx As Short
        Dim ResourceName As String
        CheckBoxLoop.Visible = False
        CheckBoxLoop.CheckState = CheckState.Unchecked
        Call sndPlaySound("", SND_ASYNC Or SND_LOOP Or SND_NODEFAULT)

        'CHECK RESOURCE TYPE AND READ HEADER
        If ComboBoxFilter.Text = "TXMP" Then
            For ix = 0 To iTXMP - 1
                ResourceName = rTXMP(ix).rsrcNameSz

                ' Only names with a TXMP prefix or starting with "ANIM ID: " are listed, and only
                ' when both sides are over 16 and at most 256 pixels: 32x32 and 256x256 appear,
                ' but 16x16 and 512x512 do not.
                If Strings.Left(ResourceName, 4) = "TXMP" Or _
                Strings.Left(ResourceName, 9) = "ANIM ID: " Then

                    If rTXMP(ix).rsrcWidthX > 16 And _
                    rTXMP(ix).rsrcWidthX <= 256 And _
                    rTXMP(ix).rsrcHeight > 16 And _
                    rTXMP(ix).rsrcHeight <= 256 Then

                        If Strings.Left(rTXMP(ix).rsrcNameSz, 9) = "ANIM ID: " Then
                            ListBoxResources.Items.Add(ResourceName)
                        Else
                            ' The four-character prefix is dropped for display, so "TXMPfoo" shows
                            ' as "foo", and ListBoxResources_SelectedIndexChanged adds it back.
                            ' "ANIM ID: " names are shown whole.
                            ResourceName = Strings.Right(ResourceName, ResourceName.Length - 4)
                            ListBoxResources.Items.Add(ResourceName)
                        End If
                    End If
                End If
            Next ix

        ElseIf ComboBoxFilter.Text = "TXMB" Then
            ' TXMB and SNDD entries are filtered by prefix only, with no size test.
            For tx = 0 To iTXMB - 1
                ResourceName = rTXMB(tx).rsrcNameSz
                If Strings.Left(ResourceName, 4) = "TXMB" Then
                    ResourceName = Strings.Right(ResourceName, ResourceName.Length - 4)
                    ListBoxResources.Items.Add(ResourceName)
                End If
            Next tx

        ElseIf ComboBoxFilter.Text = "SNDD" Then
            For sx = 0 To iSNDD - 1
                ResourceName = rSNDD(sx).rsrcNameSz
                If Strings.Left(ResourceName, 4) = "SNDD" Then
                    ResourceName = Strings.Right(ResourceName, ResourceName.Length - 4)
                    ListBoxResources.Items.Add(ResourceName)
                End If
            Next sx
            CheckBoxLoop.Visible = True
            CheckBoxLoop.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub ListBoxResources_SelectedIndexChanged _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ListBoxResources.SelectedIndexChanged
        Call MyErrorProvider.SetError(ButtonPreview, "")

        Dim Rsrc As String
        Dim ix As Integer
        Dim FormattedFileSize As String

        If ComboBoxFilter.Text = "TXMP" Then
            ' Rebuilds the full stored name from the displayed text by undoing the prefix
            ' stripping done when the list was filled.
            If Strings.Left(ListBoxResources.Text, 9) = "ANIM ID: " Then
                Rsrc = ListBoxResources.Text
            Else
                Rsrc = "TXMP" & ListBoxResources.Text
            End If
        ElseIf ComboBoxFilter.Text = "TXMB" Then
            Rsrc = "TXMB" & ListBoxResources.Text
        ElseIf ComboBoxFilter.Text = "SNDD" Then
            Rsrc = "SNDD" & ListBoxResources.Text
        End If
        SelectedRsrc = Rsrc

        If ComboBoxFilter.Text = "TXMP" Then
            For ix = 0 To iTXMP - 1
                If rTXMP(ix).rsrcNameSz = SelectedRsrc Then
                    ' Shows the size of the bitmap preview will write, 54 header bytes plus 4 per
                    ' pixel, in KB with two decimals; 128x128 gives 65590 / 1024 = 64.05.
                    FormattedFileSize = Format((54 + (rTXMP(ix).rsrcWidthX * _
                    rTXMP(ix).rsrcHeight * 4)) / 1024, "####.00")
                    LabelRsrcProperties.Text = "Size: " & _
                    FormattedFileSize & " Kb" & vbCrLf & "Dim.: " & _
                    rTXMP(ix).rsrcWidthX & "x" & rTXMP(ix).rsrcHeight
                    Exit For
                End If
            Next ix

        ElseIf ComboBoxFilter.Text = "TXMB" Then
            '640x512 = 327680 COLORS * 4 BPP = 1310720 BYTES / 1024 = 1280 KB
            FormattedFileSize = _
            Format((640 * 512 * 4) / 1024, "####.00")
            LabelRsrcProperties.Text = "Size: " & FormattedFileSize & _
            " Kb" & vbCrLf & "Dim.: 640x512"

        ElseIf ComboBoxFilter.Text = "SNDD" Then
            For ix = 0 To iSNDD - 1
                If rSNDD(ix).rsrcNameSz = SelectedRsrc Then
                    ' Uses the same data size + 70 as the WAV length field written in
                    ' ButtonPreview_Click.
                    FormattedFileSize = _
                    Format((rSNDD(ix).rsrcSizeOr + 70) / 1024, "####.00")
                    LabelRsrcProperties.Text = _
                    "Size: " & FormattedFileSize & " Kb"
                    Exit For
                End If
            Next ix
        End If
    End Sub

    Private Sub ListBoxResources_DoubleClick _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ListBoxResources.DoubleClick
        ' Double-click runs the same preview as the button.
        Call ButtonPreview_Click(sender, e)
    End Sub
#End Region

#Region " Button Enter and Leave Effects"
    'OPEN
    Private Sub ButtonOpen_MouseEnter _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonOpen.MouseEnter
        ' Mouse enter and leave swap the button image between resx01 and resx00 and change the
        ' text colour. The buttons below follow the same pattern, except Close, which only changes
        ' colour.
        ButtonOpen.Image = _
        Image.FromFile(Application.StartupPath & "/resx/resx01.rsrc")
        ButtonOpen.ForeColor = Color.LightGray
    End Sub

    Private Sub ButtonOpen_MouseLeave _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonOpen.MouseLeave
        ButtonOpen.Image = _
        Image.FromFile(Application.StartupPath & "/resx/resx00.rsrc")
        ButtonOpen.ForeColor = Color.DarkOrange
    End Sub

    'PREVIEW
    Private Sub ButtonPreview_MouseEnter _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonPreview.MouseEnter
        ButtonPreview.Image = _
        Image.FromFile(Application.StartupPath & "/resx/resx01.rsrc")
        ButtonPreview.ForeColor = Color.LightGray
    End Sub

    Private Sub ButtonPreview_MouseLeave _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonPreview.MouseLeave
        ButtonPreview.Image = _
        Image.FromFile(Application.StartupPath & "/resx/resx00.rsrc")
        ButtonPreview.ForeColor = Color.DarkOrange
    End Sub

    'EXPORT
    Private Sub ButtonExport_MouseEnter _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonExport.MouseEnter
        ButtonExport.Image = _
        Image.FromFile(Application.StartupPath & "/resx/resx01.rsrc")
        ButtonExport.ForeColor = Color.LightGray
    End Sub

    Private Sub ButtonExport_MouseLeave _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonExport.MouseLeave
        ButtonExport.Image = _
        Image.FromFile(Application.StartupPath & "/resx/resx00.rsrc")
        ButtonExport.ForeColor = Color.DarkOrange
    End Sub

    'IMPORT
    Private Sub ButtonImport_MouseEnter _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ButtonImport.MouseEnter
        ButtonImport.Image = _
        Image.FromFile(Application.StartupPath & "/resx/resx01.rsrc")
        ButtonImport.ForeColor = Color.LightGray
    End Sub

    Private Sub ButtonImport_MouseLeave _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ButtonImport.MouseLeave
        ButtonImport.Image = _
        Image.FromFile(Application.StartupPath & "/resx/resx00.rsrc")
        ButtonImport.ForeColor = Color.DarkOrange
    End Sub

    'ABOUT
    Private Sub ButtonAbout_MouseEnter _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ButtonAbout.MouseEnter
        ButtonAbout.Image = _
        Image.FromFile(Application.StartupPath & "/resx/resx01.rsrc")
        ButtonAbout.ForeColor = Color.LightGray
    End Sub

    Private Sub ButtonAbout_MouseLeave _
    (ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ButtonAbout.MouseLeave
        ButtonAbout.Image = _
        Image.FromFile(Application.StartupPath & "/resx/resx00.rsrc")
        ButtonAbout.ForeColor = Color.DarkOrange
    End Sub

    'CLOSE
    Private Sub ButtonClose_MouseEnter _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonClose.MouseEnter
        ButtonClose.ForeColor = Color.LightGray
    End Sub

    Private Sub ButtonClose_MouseLeave _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButtonClose.MouseLeave
        ButtonClose.ForeColor = Color.SteelBlue
    End Sub
#End Region

#Region " Browse and Load Functions"
    ''' <summary>
    ''' Reads the first four bytes of DataFilePath as a little-endian Int32. Any exception, such as
    ''' a missing path or a file shorter than four bytes, is swallowed and the function returns 0;
    ''' the stream may then still be open, and LaunchLoadingScreen's error branch closes it.
    ''' </summary>
    Private Function ReadFileID() As Integer
        Try
            BinaryStream = _
            New FileStream(DataFilePath, FileMode.Open, FileAccess.Read)
            BinaryReader = New BinaryReader(BinaryStream)
            ReadFileID = BinaryReader.ReadInt32()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Clears the tables and counts before a new level is copied in, so a smaller level keeps none
    ''' of the old entries.
    ''' </summary>
    Private Sub ResetStructures()
        Erase rTXMP
        Erase rTXMB
        Erase rSNDD
        iTXMP = 0
        iTXMB = 0
        iSNDD = 0
    End Sub

    Private Sub LaunchLoadingScreen()
        ' A file is accepted only if its first Int32 equals this fixed value. Anything else,
        ' including the 0 that a read failure returns, goes to the error branch.
        If ReadFileID() = 870065951 Then
            Dim LoadingControls As LoadingScreen = New LoadingScreen
            ListBoxResources.Items.Clear()
            Call ResetStructures()
            ' Closing the reader also closes BinaryStream before the path is handed on.
            BinaryReader.Close()

            'PASS PATH AND SHOW LOADING SCREEN
            LoadingControls.DataFilePath = DataFilePath
            ' ShowDialog blocks until the loading screen closes. Its arrays, counts and LevelName
            ' are read afterwards, before Dispose.
            LoadingControls.ShowDialog()

            'GET STRUCTURES FROM LOADING CONTROLS CLASS
            ReDim rTXMP(LoadingControls.rTXMP.Length - 1)
            Dim jx As Short
            For jx = 0 To rTXMP.Length - 1
                rTXMP(jx).rsrcDatOff = LoadingControls.rTXMP(jx).rsrcDatOff
                rTXMP(jx).rsrcDatPos = LoadingControls.rTXMP(jx).rsrcDatPos
                rTXMP(jx).rsrcFormat = LoadingControls.rTXMP(jx).rsrcFormat
                rTXMP(jx).rsrcHeight = LoadingControls.rTXMP(jx).rsrcHeight
                rTXMP(jx).rsrcIDNumb = LoadingControls.rTXMP(jx).rsrcIDNumb
                rTXMP(jx).rsrcWidthX = LoadingControls.rTXMP(jx).rsrcWidthX
                rTXMP(jx).rsrcNamOff = LoadingControls.rTXMP(jx).rsrcNamOff
                rTXMP(jx).rsrcNameSz = LoadingControls.rTXMP(jx).rsrcNameSz
            Next jx

            ReDim rTXMB(LoadingControls.rTXMB.Length - 1)
            For jx = 0 To rTXMB.Length - 1
                rTXMB(jx).rsrcHeight = LoadingControls.rTXMB(jx).rsrcHeight
                rTXMB(jx).rsrcIDNumb = LoadingControls.rTXMB(jx).rsrcIDNumb
                rTXMB(jx).rsrcWidthX = LoadingControls.rTXMB(jx).rsrcWidthX
                rTXMB(jx).rsrcTXMP00 = LoadingControls.rTXMB(jx).rsrcTXMP00
                rTXMB(jx).rsrcTXMP01 = LoadingControls.rTXMB(jx).rsrcTXMP01
                rTXMB(jx).rsrcTXMP02 = LoadingControls.rTXMB(jx).rsrcTXMP02
                rTXMB(jx).rsrcTXMP03 = LoadingControls.rTXMB(jx).rsrcTXMP03
                rTXMB(jx).rsrcTXMP04 = LoadingControls.rTXMB(jx).rsrcTXMP04
                rTXMB(jx).rsrcTXMP05 = LoadingControls.rTXMB(jx).rsrcTXMP05
                rTXMB(jx).rsrcDatOff = LoadingControls.rTXMB(jx).rsrcDatOff
                rTXMB(jx).rsrcNamOff = LoadingControls.rTXMB(jx).rsrcNamOff
                rTXMB(jx).rsrcNameSz = LoadingControls.rTXMB(jx).rsrcNameSz
            Next jx

            ReDim rSNDD(LoadingControls.rSNDD.Length - 1)
            For jx = 0 To rSNDD.Length - 1
                rSNDD(jx).rsrcDatOff = LoadingControls.rSNDD(jx).rsrcDatOff
                rSNDD(jx).rsrcDatPos = LoadingControls.rSNDD(jx).rsrcDatPos
                rSNDD(jx).rsrcIDNumb = LoadingControls.rSNDD(jx).rsrcIDNumb
                rSNDD(jx).rsrcFlagID = LoadingControls.rSNDD(jx).rsrcFlagID
                rSNDD(jx).rsrcSizeOr = LoadingControls.rSNDD(jx).rsrcSizeOr
                rSNDD(jx).rsrcNamOff = LoadingControls.rSNDD(jx).rsrcNamOff
                rSNDD(jx).rsrcNameSz = LoadingControls.rSNDD(jx).rsrcNameSz
                rSNDD(jx).rsrcBitspSamp = LoadingControls.rSNDD(jx).rsrcBitspSamp
                rSNDD(jx).rsrcBytespSam = LoadingControls.rSNDD(jx).rsrcBytespSam
                rSNDD(jx).rsrcBytespSec = LoadingControls.rSNDD(jx).rsrcBytespSec
                rSNDD(jx).rsrcChnlNo = LoadingControls.rSNDD(jx).rsrcChnlNo
                rSNDD(jx).rsrcInt1600 = LoadingControls.rSNDD(jx).rsrcInt1600
                rSNDD(jx).rsrcInt3200 = LoadingControls.rSNDD(jx).rsrcInt3200
                rSNDD(jx).rsrcInt3201 = LoadingControls.rSNDD(jx).rsrcInt3201
                rSNDD(jx).rsrcInt3202 = LoadingControls.rSNDD(jx).rsrcInt3202
                rSNDD(jx).rsrcInt3203 = LoadingControls.rSNDD(jx).rsrcInt3203
                rSNDD(jx).rsrcInt3204 = LoadingControls.rSNDD(jx).rsrcInt3204
                rSNDD(jx).rsrcInt3205 = LoadingControls.rSNDD(jx).rsrcInt3205
                rSNDD(jx).rsrcInt3206 = LoadingControls.rSNDD(jx).rsrcInt3206
                rSNDD(jx).rsrcSmplRt = LoadingControls.rSNDD(jx).rsrcSmplRt
            Next jx

            LabelLevelName.Text = "-" & LoadingControls.LevelName
            ' The counts come from LoadingScreen separately from the arrays, and later loops trust
            ' them as bounds.
            iTXMP = LoadingControls.iTXMP
            iTXMB = LoadingControls.iTXMB
            iSNDD = LoadingControls.iSNDD
            LoadingControls.Dispose()
            ' SaveSetting stores the path of the last opened file under the application's settings
            ' key.
            SaveSetting("OniTools ¦.NET", "GameDataFolder Path", _
            "Last Browsed Directory", DataFilePath)
            ' Index 1 here, then index 0 in ButtonOpen_Click, makes the selected value change at
            ' least once, so the list is refilled.
            ComboBoxFilter.SelectedIndex = 1

        Else
            MessageBox.Show("Could not identify the selected data file.", _
            "Invalid File Opened", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' BinaryStream can be Nothing when the first FileStream constructor failed.
            If Not BinaryStream Is Nothing Then BinaryStream.Close()

            ' "Repeat" tells ButtonOpen_Click and MainForm_Load that the file was rejected.
            DataFilePath = "Repeat"
        End If
    End Sub
#End Region

#Region " Read .rsrc Functions"
    Private Function ReadTXMPrsrc _
    (ByVal ImgWidth As Integer, ByVal ImgHeight As Integer, _
     ByVal ImgFormat As Integer, ByVal ImgDataPos As Integer) _
     As Boolean

        ' Pixel data lives in a companion file whose path replaces the last three characters of
        ' DataFilePath with "raw", so "level.dat" is read as "level.raw".
        RawFilePath = _
        Strings.Left(DataFilePath, DataFilePath.Length - 3) & "raw"

        ' rsrcBinaryReader stays open across the decoder call, which does its own seek to
        ' ImgDataPos. It is closed on both exits below.
        rsrcBinaryStream = _
        New FileStream(RawFilePath, FileMode.Open, FileAccess.Read)

        rsrcBinaryReader = _
        New BinaryReader(rsrcBinaryStream)
        ProgressBarPicBox.PerformStep()

        ' Other format codes are not decoded and return False.
        If ImgFormat = 00 Then
            'WIDTHXHEIGHT (4444)
            If Format4444(ImgWidth, ImgHeight, ImgDataPos) = False Then
                Return False
            End If
        ElseIf ImgFormat = 01 OrElse ImgFormat = 02 Then
            'WIDTHXHEIGHT (555)
            If Format555(ImgWidth, ImgHeight, ImgDataPos) = False Then
                Return False
            End If
        ElseIf ImgFormat = 08 Then
            'WIDTHXHEIGHT (ARGB8)
            If FormatARGB8(ImgWidth, ImgHeight, ImgDataPos) = False Then
                Return False
            End If
        ElseIf ImgFormat = 09 Then
            'WIDTHXHEIGHT (DXT1)
            If FormatDXT1(ImgWidth, ImgHeight, ImgDataPos) = False Then
                Return False
            End If
        Else
            rsrcBinaryReader.Close()
            Return False
        End If
        rsrcBinaryReader.Close()
        Return True
    End Function

    Private Function GetRsrcPositions _
    (ByVal rsrcTXMP00 As Integer, ByVal rsrcTXMP01 As Integer, _
     ByVal rsrcTXMP02 As Integer, ByVal rsrcTXMP03 As Integer, _
     ByVal rsrcTXMP04 As Integer, ByVal rsrcTXMP05 As Integer) _
     As Integer()

        ' Scans every TXMP once and tests it against all six IDs, so one texture can fill several
        ' slots. A later match overwrites an earlier one, and an ID with no match leaves 0, which
        ' makes the reader seek to the start of the raw file.
        Dim ix As Integer
        Dim FilePositions() As Integer
        ReDim FilePositions(5)
        For ix = 0 To iTXMP - 1
            If rTXMP(ix).rsrcIDNumb = rsrcTXMP00 Then
                FilePositions(0) = rTXMP(ix).rsrcDatPos
            End If
            If rTXMP(ix).rsrcIDNumb = rsrcTXMP01 Then
                FilePositions(1) = rTXMP(ix).rsrcDatPos
            End If
            If rTXMP(ix).rsrcIDNumb = rsrcTXMP02 Then
                FilePositions(2) = rTXMP(ix).rsrcDatPos
            End If
            If rTXMP(ix).rsrcIDNumb = rsrcTXMP03 Then
                FilePositions(3) = rTXMP(ix).rsrcDatPos
            End If
            If rTXMP(ix).rsrcIDNumb = rsrcTXMP04 Then
                FilePositions(4) = rTXMP(ix).rsrcDatPos
            End If
            If rTXMP(ix).rsrcIDNumb = rsrcTXMP05 Then
                FilePositions(5) = rTXMP(ix).rsrcDatPos
            End If
        Next ix
        Return FilePositions
    End Function

    Private Sub ReadTXMBrsrc _
    (ByVal rsrcTXMP00 As Integer, ByVal rsrcTXMP01 As Integer, _
     ByVal rsrcTXMP02 As Integer, ByVal rsrcTXMP03 As Integer, _
     ByVal rsrcTXMP04 As Integer, ByVal rsrcTXMP05 As Integer)

        ' The mosaic is built as two 640x256 strips of three tiles each: two 256x256 tiles of
        ' 65536 values and one 128x256 tile of 32768 values, since 256 + 256 + 128 = 640.
        Const ImgWidth As Integer = 640
        Const ImgHeight As Integer = 256

        'FIRST ARRAY
        Dim Color1(65536) As Integer
        Dim Color2(65536) As Integer
        Dim Color3(32768) As Integer

        'SECOND ARRAY
        Dim Color4(65536) As Integer
        Dim Color5(65536) As Integer
        Dim Color6(32768) As Integer

        'IMPORTS MATRIXES IN ARRAYS
        Dim MtrxImg00() As BGRQ
        Dim MtrxImg01() As BGRQ

        Dim rsrcTXMPdata() As Integer

        RawFilePath = _
        Strings.Left(DataFilePath, DataFilePath.Length - 3) & "raw"
        rsrcBinaryStream = _
        New FileStream(RawFilePath, FileMode.Open, FileAccess.Read)
        rsrcBinaryReader = _
        New BinaryReader(rsrcBinaryStream)
        rsrcTXMPdata = GetRsrcPositions _
            (rsrcTXMP00, rsrcTXMP01, rsrcTXMP02, rsrcTXMP03, rsrcTXMP04, rsrcTXMP05)

        ' Each tile is read from its data position into its Color array starting at index 1. Tiles
        ' 0 to 2 feed MtrxImg00 and tiles 3 to 5 feed MtrxImg01.
        rsrcBinaryReader.BaseStream.Seek(rsrcTXMPdata(0), IO.SeekOrigin.Begin)
        Dim ix, PixelPosition As Integer
        For ix = 1 To 65536
            Color1(ix) = rsrcBinaryReader.ReadInt16
        Next ix
        rsrcBinaryReader.BaseStream.Seek(rsrcTXMPdata(1), IO.SeekOrigin.Begin)
        For ix = 1 To 65536
            Color2(ix) = rsrcBinaryReader.ReadInt16
        Next ix
        rsrcBinaryReader.BaseStream.Seek(rsrcTXMPdata(2), IO.SeekOrigin.Begin)
        For ix = 1 To 32768
            Color3(ix) = rsrcBinaryReader.ReadInt16
        Next ix
        rsrcBinaryReader.BaseStream.Seek(rsrcTXMPdata(3), IO.SeekOrigin.Begin)
        For ix = 1 To 65536
            Color4(ix) = rsrcBinaryReader.ReadInt16
        Next ix
        rsrcBinaryReader.BaseStream.Seek(rsrcTXMPdata(4), IO.SeekOrigin.Begin)
        For ix = 1 To 65536
            Color5(ix) = rsrcBinaryReader.ReadInt16
        Next ix
        rsrcBinaryReader.BaseStream.Seek(rsrcTXMPdata(5), IO.SeekOrigin.Begin)
        For ix = 1 To 32768
            Color6(ix) = rsrcBinaryReader.ReadInt16
        Next ix
        rsrcBinaryReader.Close()

        ' rBGRQ holds both strips: 640*256*2 = 327680 pixels, plus the extra index that ReDim
        ' gives.
        ReDim MtrxImg00(ImgWidth * ImgHeight)
        ReDim MtrxImg01(ImgWidth * ImgHeight)
        ReDim rBGRQ(ImgWidth * ImgHeight * 2)
        ' Row ix of a tile goes to strip row 255 - ix, flipping it for the bottom-up bitmap. A
        ' row's values start at 256*ix (128*ix for the narrow tile), and columns are offset by 0,
        ' 256 and 512, so row 0 of tile 0 lands at strip index 640*255 = 163200 onward.
        For ix = 0 To 255
            For PixelPosition = 0 To 256
                MtrxImg00(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 0)).RGBb = _
                Blue555(Color1(256 * ix + PixelPosition))
                MtrxImg00(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 0)).RGBg = _
                Green555(Color1(256 * ix + PixelPosition))
                MtrxImg00(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 0)).RGBr = _
                Red555(Color1(256 * ix + PixelPosition))
                MtrxImg00(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 0)).RGBa = _
                Alpha555(Color1(256 * ix + PixelPosition))
            Next PixelPosition

            For PixelPosition = 1 To 256
                MtrxImg00(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 256)).RGBb = _
                Blue555(Color2(256 * ix + PixelPosition))
                MtrxImg00(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 256)).RGBg = _
                Green555(Color2(256 * ix + PixelPosition))
                MtrxImg00(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 256)).RGBr = _
                Red555(Color2(256 * ix + PixelPosition))
                MtrxImg00(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 256)).RGBa = _
                Alpha555(Color2(256 * ix + PixelPosition))
            Next PixelPosition

            For PixelPosition = 1 To 128
                MtrxImg00(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 512)).RGBb = _
                Blue555(Color3(128 * ix + PixelPosition))
                MtrxImg00(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 512)).RGBg = _
                Green555(Color3(128 * ix + PixelPosition))
                MtrxImg00(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 512)).RGBr = _
                Red555(Color3(128 * ix + PixelPosition))
                MtrxImg00(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 512)).RGBa = _
                Alpha555(Color3(128 * ix + PixelPosition))
            Next PixelPosition
            ProgressBarPicBox.PerformStep()
        Next ix

        For ix = 0 To 255
            For PixelPosition = 1 To 256
                MtrxImg01(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 0)).RGBb = _
                Blue555(Color4(256 * ix + PixelPosition))
                MtrxImg01(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 0)).RGBg = _
                Green555(Color4(256 * ix + PixelPosition))
                MtrxImg01(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 0)).RGBr = _
                Red555(Color4(256 * ix + PixelPosition))
                MtrxImg01(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 0)).RGBa = _
                Alpha555(Color4(256 * ix + PixelPosition))
            Next PixelPosition

            For PixelPosition = 1 To 256
                MtrxImg01(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 256)).RGBb = _
                Blue555(Color5(256 * ix + PixelPosition))
                MtrxImg01(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 256)).RGBg = _
                Green555(Color5(256 * ix + PixelPosition))
                MtrxImg01(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 256)).RGBr = _
                Red555(Color5(256 * ix + PixelPosition))
                MtrxImg01(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 256)).RGBa = _
                Alpha555(Color5(256 * ix + PixelPosition))
            Next PixelPosition

            For PixelPosition = 1 To 128
                MtrxImg01(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 512)).RGBb = _
                Blue555(Color6(128 * ix + PixelPosition))
                MtrxImg01(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 512)).RGBg = _
                Green555(Color6(128 * ix + PixelPosition))
                MtrxImg01(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 512)).RGBr = _
                Red555(Color6(128 * ix + PixelPosition))
                MtrxImg01(ImgWidth * (ImgHeight - 1 - ix) + (PixelPosition + 512)).RGBa = _
                Alpha555(Color6(128 * ix + PixelPosition))
            Next PixelPosition
            ProgressBarPicBox.PerformStep()
        Next ix


        'COMBINE ARRAYS INTO ONE
        For ix = 0 To ImgWidth * ImgHeight
            rBGRQ(ix).RGBb = MtrxImg01(ix).RGBb
            rBGRQ(ix).RGBg = MtrxImg01(ix).RGBg
            rBGRQ(ix).RGBr = MtrxImg01(ix).RGBr
            rBGRQ(ix).RGBa = MtrxImg01(ix).RGBa

            rBGRQ(ix + ImgWidth * ImgHeight).RGBb = MtrxImg00(ix).RGBb
            rBGRQ(ix + ImgWidth * ImgHeight).RGBg = MtrxImg00(ix).RGBg
            rBGRQ(ix + ImgWidth * ImgHeight).RGBr = MtrxImg00(ix).RGBr
            rBGRQ(ix + ImgWidth * ImgHeight).RGBa = MtrxImg00(ix).RGBa
        Next ix
    End Sub

    ''' <summary>
    ''' Copies SndDataSize bytes from SndDataPos in the raw file into WAVHead.WAVDatBits, with one
    ''' ReadByte and one progress step per byte. Nothing here catches a read past the end of the
    ''' file.
    ''' </summary>
    Private Sub ReadSNDDrsrc(ByVal SndDataPos As Integer, ByVal SndDataSize As Integer)

        RawFilePath = _
        Strings.Left(DataFilePath, DataFilePath.Length - 3) & "raw"
        rsrcBinaryStream = _
        New FileStream(RawFilePath, FileMode.Open, FileAccess.Read)
        rsrcBinaryReader = _
        New BinaryReader(rsrcBinaryStream)

        ReDim WAVHead.WAVDatBits(SndDataSize)
        rsrcBinaryReader.BaseStream.Seek(SndDataPos, IO.SeekOrigin.Begin)

        Dim ix As Integer
        For ix = 0 To SndDataSize - 1
            WAVHead.WAVDatBits(ix) = rsrcBinaryReader.ReadByte
            ProgressBarPicBox.PerformStep()
        Next ix
        rsrcBinaryReader.Close()
    End Sub
#End Region

#Region " Export Resource Functions"
    ''' <summary>
    ''' Replaces each "/" in the target path with "-". Remove plus Insert keeps the length, so the
    ''' loop bound stays valid. File.Copy without an overwrite flag throws if the target exists.
    ''' </summary>
    Private Sub ExportTXMPrsrc(ByVal ExportFilePath As String)
        Dim i As Short
        For i = 0 To ExportFilePath.Length - 1
            If ExportFilePath(i) = "/" Then
                ExportFilePath = ExportFilePath.Remove(i, 1)
                ExportFilePath = ExportFilePath.Insert(i, "-")
            End If
        Next i
        File.Copy(Application.StartupPath & "\TEMP_FILE.TMP", ExportFilePath)
    End Sub

    ''' <summary>
    ''' Copies the last previewed bitmap unchanged.
    ''' </summary>
    Private Sub ExportTXMBrsrc(ByVal ExportFilePath As String)
        File.Copy(Application.StartupPath & "\TEMP_FILE.TMP", ExportFilePath)
    End Sub

    ''' <summary>
    ''' Drops the last seven characters of the chosen path and appends "wav"; a 20-character path
    ''' keeps its first 13 before "wav" is added.
    ''' </summary>
    Private Sub ExportSNDDrsrc(ByVal ExportFilePath As String)
        ExportFilePath = Strings.Left(ExportFilePath, ExportFilePath.Length - 7) & "wav"
        File.Copy(Application.StartupPath & "\TEMP_FILE.WAV", ExportFilePath)
    End Sub
#End Region

#Region " Cool Low Level Code (Image Conversion)"

#Region "Format4444"
    'UNCOMPRESSED
    Private Function Format4444 _
    (ByVal ImgWidth As Integer, ByVal ImgHeight As Integer, _
     ByVal ImgDataPos As Integer) _
    As Boolean
        ' Reads ImgWidth*ImgHeight 16-bit values from ImgDataPos. A failed read, such as one past
        ' the end of the file, is skipped and leaves that entry 0, so a short file gives black,
        ' fully transparent pixels instead of an error.
        Dim ix As Integer
        'GETS UNCOMPRESSED COLORS FROM FILE IN ARRAY
        rsrcBinaryReader.BaseStream.Seek(ImgDataPos, IO.SeekOrigin.Begin)
        ReDim rsrcRawDataInt32(ImgWidth * ImgHeight)
        For ix = 0 To ImgWidth * ImgHeight - 1
            Try
                rsrcRawDataInt32(ix) = rsrcBinaryReader.ReadInt16()
                Call ProgressBarPicBox.PerformStep()
            Catch ex As Exception
            End Try
        Next ix

        'GETS EACH COLOR CHANNEL VALUE FOR EACH COLOR
        Dim jx As Integer
        ' Sized to exactly one entry per pixel.
        ReDim rBGRQ(ImgWidth * ImgHeight - 1)
        ' Source row jx becomes bitmap row ImgHeight-1-jx. In a 32x32 image source row 0 goes to
        ' indices 992 to 1023, the last stored row, which a bottom-up bitmap shows at the top.
        For jx = 0 To ImgHeight - 1
            For ix = 0 To ImgWidth - 1
                rBGRQ(ImgWidth * (ImgHeight - 1 - jx) + ix).RGBb = Blue4444(rsrcRawDataInt32(ImgWidth * jx + ix))
                rBGRQ(ImgWidth * (ImgHeight - 1 - jx) + ix).RGBg = Green4444(rsrcRawDataInt32(ImgWidth * jx + ix))
                rBGRQ(ImgWidth * (ImgHeight - 1 - jx) + ix).RGBr = Red4444(rsrcRawDataInt32(ImgWidth * jx + ix))
                rBGRQ(ImgWidth * (ImgHeight - 1 - jx) + ix).RGBa = Alpha4444(rsrcRawDataInt32(ImgWidth * jx + ix))
            Next ix
            Call ProgressBarPicBox.PerformStep()
        Next jx
        Return True
    End Function
#End Region

#Region "Format555"
    'UNCOMPRESSED
    Private Function Format555 _
    (ByVal ImgWidth As Integer, ByVal ImgHeight As Integer, _
     ByVal ImgDataPos As Integer) _
     As Boolean
        ' Reading works as in Format4444: one ReadInt16 per pixel, with failures swallowed and
        ' left at 0.
        Dim ix As Integer
        ReDim rsrcRawDataInt32(ImgWidth * ImgHeight)

        'GETS UNCOMPRESSED COLORS FROM FILE IN ARRAY
        rsrcBinaryReader.BaseStream.Seek(ImgDataPos, IO.SeekOrigin.Begin)
        For ix = 0 To ImgWidth * ImgHeight - 1
            Try
                rsrcRawDataInt32(ix) = rsrcBinaryReader.ReadInt16()
                Call ProgressBarPicBox.PerformStep()
            Catch ex As Exception
            End Try
        Next ix

        'GETS EACH COLOR CHANNEL VALUE FOR EACH COLOR
        Dim jx As Integer
        ReDim rBGRQ(ImgWidth * ImgHeight - 1)
        For jx = 0 To ImgHeight - 1
            For ix = 0 To ImgWidth - 1

                ' Formats 1 and 2 both arrive here and use the 555 layout with the top bit as
                ' alpha. Rows are flipped bottom-up as in Format4444.
                rBGRQ(ImgWidth * (ImgHeight - 1 - jx) + ix).RGBb = Blue555(rsrcRawDataInt32(ImgWidth * jx + ix))
                rBGRQ(ImgWidth * (ImgHeight - 1 - jx) + ix).RGBg = Green555(rsrcRawDataInt32(ImgWidth * jx + ix))
                rBGRQ(ImgWidth * (ImgHeight - 1 - jx) + ix).RGBr = Red555(rsrcRawDataInt32(ImgWidth * jx + ix))
                rBGRQ(ImgWidth * (ImgHeight - 1 - jx) + ix).RGBa = Alpha555(rsrcRawDataInt32(ImgWidth * jx + ix))
            Next ix
            Call ProgressBarPicBox.PerformStep()
        Next jx
        Return True
    End Function
#End Region

#Region " FormatARGB8 "
    'UNCOMPRESSED
    Private Function FormatARGB8 _
    (ByVal ImgWidth As Integer, ByVal ImgHeight As Integer, _
     ByVal ImgDataPos As Integer) _
     As Boolean
        ' Bytes are taken in file order as blue, green, red and alpha with no channel conversion.
        ' Rows stay in file order with no flip, unlike the 16-bit and DXT1 decoders.
        Dim ix As Integer
        'SEEKS IN FILE AND GETS COLOR INFO
        rsrcBinaryReader.BaseStream.Seek(ImgDataPos, IO.SeekOrigin.Begin)
        ReDim rBGRQ(ImgWidth * ImgHeight)
        For ix = 0 To ImgWidth * ImgHeight - 1
            Try
                rBGRQ(ix).RGBb = rsrcBinaryReader.ReadByte()
                rBGRQ(ix).RGBg = rsrcBinaryReader.ReadByte()
                rBGRQ(ix).RGBr = rsrcBinaryReader.ReadByte()
                rBGRQ(ix).RGBa = rsrcBinaryReader.ReadByte()
                Call ProgressBarPicBox.PerformStep()
            Catch ex As Exception
            End Try
        Next ix
        Return True
    End Function
#End Region

#Region " FormatDXT1 "
    'COMPRESSED
    Private Function FormatDXT1 _
    (ByVal ImgWidth As Integer, ByVal ImgHeight As Integer, _
     ByVal ImgDataPos As Integer) _
     As Boolean
        ' Each 8-byte block holds two Shorts for the 565 end colours, then four index bytes read
        ' into Pixel4 first and Pixel1 last. Only the first ImgWidth*ImgHeight/16 blocks are
        ' decoded below, one per 4x4 pixel square.
        Dim ix As Integer
        'SEEKS IN FILE AND GETS COLOR MATRIXES INTO AN ARRAY
        rsrcBinaryReader.BaseStream.Seek(ImgDataPos, IO.SeekOrigin.Begin)
        ReDim rMtrx(ImgWidth * ImgHeight / 2)
        For ix = 0 To (ImgWidth * ImgHeight / 2) - 1
            Try
                rMtrx(ix).Color1 = rsrcBinaryReader.ReadInt16()
                rMtrx(ix).Color2 = rsrcBinaryReader.ReadInt16()
                rMtrx(ix).Pixel4 = rsrcBinaryReader.ReadByte()
                rMtrx(ix).Pixel3 = rsrcBinaryReader.ReadByte()
                rMtrx(ix).Pixel2 = rsrcBinaryReader.ReadByte()
                rMtrx(ix).Pixel1 = rsrcBinaryReader.ReadByte()
                Call ProgressBarPicBox.PerformStep()
            Catch ex As Exception
            End Try
        Next ix

        'DECODES COMPRESSED IMAGE COLORS IN ARRAY
        Dim iy, jx, kx As Integer
        Dim iRow, iColn As Integer
        ' bsColors and bsPixels are used from index 1, so each 2-bit index has 1 added to pick
        ' palette entries 1 to 4.
        Dim bsColors(4) As BGRQ
        Dim bsPixels(16) As Byte
        ReDim rBGRQ(ImgWidth * ImgHeight - 1)
        ' Blocks are decoded into DecodedBGRQ first, then copied in reverse into rBGRQ by the last
        ' loop.
        Dim DecodedBGRQ(ImgWidth * ImgHeight - 1) As BGRQ
        ' One pass per 4x4 block: a 256x256 texture has 65536 / 16 = 4096 blocks.
        For iy = 0 To (ImgHeight * ImgWidth) / 16 - 1
            bsColors(1).RGBb = Blue565(rMtrx(iy).Color1)
            bsColors(1).RGBg = Green565(rMtrx(iy).Color1)
            bsColors(1).RGBr = Red565(rMtrx(iy).Color1)
            bsColors(1).RGBa = 255

            bsColors(2).RGBb = Blue565(rMtrx(iy).Color2)
            bsColors(2).RGBg = Green565(rMtrx(iy).Color2)
            bsColors(2).RGBr = Red565(rMtrx(iy).Color2)
            bsColors(2).RGBa = 255

            ' Entries 3 and 4 blend the end colours two-thirds and one-third; with blues of 255
            ' and 0, entry 3 gets 170 and entry 4 gets 85. Every block uses this four-colour
            ' palette with opaque alpha.
            bsColors(3).RGBb = ((bsColors(1).RGBb / 3) * 2) + (bsColors(2).RGBb / 3)
            bsColors(3).RGBg = ((bsColors(1).RGBg / 3) * 2) + (bsColors(2).RGBg / 3)
            bsColors(3).RGBr = ((bsColors(1).RGBr / 3) * 2) + (bsColors(2).RGBr / 3)
            bsColors(3).RGBa = 255

            bsColors(4).RGBb = (bsColors(1).RGBb / 3) + ((bsColors(2).RGBb / 3) * 2)
            bsColors(4).RGBg = (bsColors(1).RGBg / 3) + ((bsColors(2).RGBg / 3) * 2)
            bsColors(4).RGBr = (bsColors(1).RGBr / 3) + ((bsColors(2).RGBr / 3) * 2)
            bsColors(4).RGBa = 255

            ' Each index byte holds four 2-bit indices, highest bits first, so Pixel4 = 228 gives
            ' 4, 3, 2 and 1 after adding 1. Each mask is an exact multiple of its divisor, so the
            ' division gives whole numbers.
            bsPixels(1) = ((rMtrx(iy).Pixel4 And 192) / 64) + 1
            bsPixels(2) = ((rMtrx(iy).Pixel4 And 48) / 16) + 1
            bsPixels(3) = ((rMtrx(iy).Pixel4 And 12) / 4) + 1
            bsPixels(4) = (rMtrx(iy).Pixel4 And 3) + 1

            bsPixels(5) = ((rMtrx(iy).Pixel3 And 192) / 64) + 1
            bsPixels(6) = ((rMtrx(iy).Pixel3 And 48) / 16) + 1
            bsPixels(7) = ((rMtrx(iy).Pixel3 And 12) / 4) + 1
            bsPixels(8) = (rMtrx(iy).Pixel3 And 3) + 1

            bsPixels(9) = ((rMtrx(iy).Pixel2 And 192) / 64) + 1
            bsPixels(10) = ((rMtrx(iy).Pixel2 And 48) / 16) + 1
            bsPixels(11) = ((rMtrx(iy).Pixel2 And 12) / 4) + 1
            bsPixels(12) = (rMtrx(iy).Pixel2 And 3) + 1

            bsPixels(13) = ((rMtrx(iy).Pixel1 And 192) / 64) + 1
            bsPixels(14) = ((rMtrx(iy).Pixel1 And 48) / 16) + 1
            bsPixels(15) = ((rMtrx(iy).Pixel1 And 12) / 4) + 1
            bsPixels(16) = (rMtrx(iy).Pixel1 And 3) + 1

            ' The fourth byte read (Pixel1) fills block row iRow+3 and the first byte fills row
            ' iRow. Taking index 16-jx, 12-jx and so on puts each byte's low two bits in column
            ' iColn.
            For jx = 0 To 3
                DecodedBGRQ((iRow + 3) * ImgWidth + iColn + jx).RGBb = bsColors(bsPixels(16 - jx)).RGBb
                DecodedBGRQ((iRow + 3) * ImgWidth + iColn + jx).RGBg = bsColors(bsPixels(16 - jx)).RGBg
                DecodedBGRQ((iRow + 3) * ImgWidth + iColn + jx).RGBr = bsColors(bsPixels(16 - jx)).RGBr
                DecodedBGRQ((iRow + 3) * ImgWidth + iColn + jx).RGBa = bsColors(bsPixels(16 - jx)).RGBa
            Next jx

            For jx = 0 To 3
                DecodedBGRQ((iRow + 2) * ImgWidth + iColn + jx).RGBb = bsColors(bsPixels(12 - jx)).RGBb
                DecodedBGRQ((iRow + 2) * ImgWidth + iColn + jx).RGBg = bsColors(bsPixels(12 - jx)).RGBg
                DecodedBGRQ((iRow + 2) * ImgWidth + iColn + jx).RGBr = bsColors(bsPixels(12 - jx)).RGBr
                DecodedBGRQ((iRow + 2) * ImgWidth + iColn + jx).RGBa = bsColors(bsPixels(12 - jx)).RGBa
            Next jx

            For jx = 0 To 3
                DecodedBGRQ((iRow + 1) * ImgWidth + iColn + jx).RGBb = bsColors(bsPixels(8 - jx)).RGBb
                DecodedBGRQ((iRow + 1) * ImgWidth + iColn + jx).RGBg = bsColors(bsPixels(8 - jx)).RGBg
                DecodedBGRQ((iRow + 1) * ImgWidth + iColn + jx).RGBr = bsColors(bsPixels(8 - jx)).RGBr
                DecodedBGRQ((iRow + 1) * ImgWidth + iColn + jx).RGBa = bsColors(bsPixels(8 - jx)).RGBa
            Next jx

            For jx = 0 To 3
                DecodedBGRQ((iRow + 0) * ImgWidth + iColn + jx).RGBb = bsColors(bsPixels(4 - jx)).RGBb
                DecodedBGRQ((iRow + 0) * ImgWidth + iColn + jx).RGBg = bsColors(bsPixels(4 - jx)).RGBg
                DecodedBGRQ((iRow + 0) * ImgWidth + iColn + jx).RGBr = bsColors(bsPixels(4 - jx)).RGBr
                DecodedBGRQ((iRow + 0) * ImgWidth + iColn + jx).RGBa = bsColors(bsPixels(4 - jx)).RGBa
            Next jx

            ' Blocks run left to right, then down four rows. In an 8-pixel-wide image, blocks 0
            ' and 1 cover columns 0 and 4 of rows 0 to 3, and block 2 starts row 4. iColn must
            ' reach ImgWidth exactly, so the width must be a multiple of 4.
            iColn = iColn + 4
            If iColn = ImgWidth Then
                iRow = iRow + 4
                iColn = 0
            End If
            Call ProgressBarPicBox.PerformStep()
        Next iy

        ' Reversing the whole pixel order puts the last decoded pixel first; in an 8x8 image
        ' DecodedBGRQ(63) becomes rBGRQ(0). This reverses both the row order and the order of pixels
        ' within each row.
        For kx = 0 To (ImgWidth * ImgHeight) - 1
            rBGRQ(kx).RGBb = DecodedBGRQ(ImgHeight * ImgWidth - 1 - kx).RGBb
            rBGRQ(kx).RGBg = DecodedBGRQ(ImgHeight * ImgWidth - 1 - kx).RGBg
            rBGRQ(kx).RGBr = DecodedBGRQ(ImgHeight * ImgWidth - 1 - kx).RGBr
            rBGRQ(kx).RGBa = DecodedBGRQ(ImgHeight * ImgWidth - 1 - kx).RGBa
            Call ProgressBarPicBox.PerformStep()
        Next kx
        Return True
    End Function
#End Region

#Region " Conversion Functions "

#Region "A4444"
    '4444
    Function Alpha4444(ByVal Bits As Integer) As Byte
        ' Each channel helper masks its bits and divides by the full mask, giving a 0-to-1
        ' fraction that is scaled to 0-255. VB's / is floating point and the Byte conversion
        ' rounds; a 4-bit alpha of 8 gives 32768/61440*255 = 136.
        Return ((Bits And 61440) / 61440) * 255
    End Function

    Function Red4444(ByVal Bits As Integer) As Byte
        Return ((Bits And 3840) / 3840) * 255
    End Function

    Function Green4444(ByVal Bits As Integer) As Byte
        Return ((Bits And 240) / 240) * 255
    End Function

    Function Blue4444(ByVal Bits As Integer) As Byte
        Return ((Bits And 15) / 15) * 255
    End Function
#End Region

#Region "Alpha555"
    '555
    Function Alpha555(ByVal Bits As Integer) As Byte
        ' Alpha is the single top bit, so the result is 0 or 255. ReadInt16 sign-extends, so a
        ' value with that bit set is negative, and And 32768 still isolates the bit.
        Return ((Bits And 32768) / 32768) * 255
    End Function

    Function Red555(ByVal Bits As Integer) As Byte
        ' A 5-bit red of 10 is 10240 after masking, and 10240/31744*255 = 82.3, stored as 82.
        Return ((Bits And 31744) / 31744) * 255
    End Function

    Function Green555(ByVal Bits As Integer) As Byte
        Return ((Bits And 992) / 992) * 255
    End Function

    Function Blue555(ByVal Bits As Integer) As Byte
        ' Blue uses the low five bits: 16 gives 16/31*255 = 131.6, stored as 132.
        Return ((Bits And 31) / 31) * 255
    End Function

    '565
    Function Red565(ByVal Bits As Integer) As Byte
        ' The 565 helpers decode DXT1 end colours with 5 bits of red, 6 of green and 5 of blue. A
        ' green of 32 is 1024 after masking, and 1024/2016*255 = 129.5, stored as 130.
        Return ((Bits And 63488) / 63488) * 255
    End Function

    Function Green565(ByVal Bits As Integer) As Byte
        Return ((Bits And 2016) / 2016) * 255
    End Function

    Function Blue565(ByVal Bits As Integer) As Byte
        Return ((Bits And 31) / 31) * 255
    End Function
#End Region

#End Region

#End Region

#Region " Structures "
    ''' <summary>
    ''' Field order matches the byte order of a 32-bit bitmap pixel, and preview writes the fields
    ''' in this order.
    ''' </summary>
    Public Structure BGRQ
        Public RGBb As Byte
        Public RGBg As Byte
        Public RGBr As Byte
        Public RGBa As Byte
    End Structure

    ''' <summary>
    ''' Constants are written straight from the type and per-image fields from BMPHead. BMPFileRsrv,
    ''' BMPInfoComp and BMPInfoClrI are never set, so they are written as 0, and a bit count of 32
    ''' matches the four bytes written per pixel.
    ''' </summary>
    Public Structure BMPH
        Public Const BMPFileType As Short = 19778
        Public BMPFileSize As Integer
        Public BMPFileRsrv As Integer
        ''' <summary>
        ''' Pixel data starts at byte 54, right after the 14 file-header bytes and the 40 info bytes
        ''' given by BMPInfoSize.
        ''' </summary>
        Public Const BMPFileBits As Integer = 54
        Public Const BMPInfoSize As Integer = 40
        Public BMPInfoWdth As Integer
        Public BMPInfoHght As Integer
        Public Const BMPInfoPlns As Short = 1
        Public Const BMPInfoBitC As Short = 32
        Public BMPInfoComp As Integer
        Public BMPInfoImgS As Integer
        Public Const BMPInfoXPPM As Integer = 2834
        Public Const BMPInfoYPPM As Integer = 2834
        Public Const BMPInfoClrU As Integer = 0
        Public BMPInfoClrI As Integer
    End Structure

    ''' <summary>
    ''' One DXT1 block as read: two 565 colours and four index bytes, 8 bytes in the file.
    ''' </summary>
    Public Structure Matrix
        Public Color1 As Short
        Public Color2 As Short
        Public Pixel4 As Byte
        Public Pixel3 As Byte
        Public Pixel2 As Byte
        Public Pixel1 As Byte
    End Structure

    ''' <summary>
    ''' rsrcChnlNo through rsrcInt1600 are written unchanged, in this order, as the WAV format
    ''' block. rsrcSizeOr is the sample byte count, and rsrcDatPos is the samples' offset in the raw
    ''' file.
    ''' </summary>
    Public Structure SNDD
        Public rsrcNameSz As String
        Public rsrcDatOff As Integer
        Public rsrcNamOff As Integer
        Public rsrcIDNumb As Integer
        Public rsrcFlagID As Integer
        Public rsrcSizeOr As Integer
        Public rsrcDatPos As Integer
        Public rsrcChnlNo As Integer
        Public rsrcSmplRt As Integer
        Public rsrcBytespSec As Integer
        Public rsrcBytespSam As Integer
        Public rsrcBitspSamp As Integer
        Public rsrcInt3200 As Integer
        Public rsrcInt3201 As Integer
        Public rsrcInt3202 As Integer
        Public rsrcInt3203 As Integer
        Public rsrcInt3204 As Integer
        Public rsrcInt3205 As Integer
        Public rsrcInt3206 As Integer
        Public rsrcInt1600 As Short
    End Structure

    ''' <summary>
    ''' rsrcTXMP00 to rsrcTXMP05 are IDs of the six tile textures, which GetRsrcPositions resolves
    ''' to raw-file positions. The preview does not read the width and height fields and builds
    ''' 640x512.
    ''' </summary>
    Public Structure TXMB
        Public rsrcNameSz As String
        Public rsrcDatOff As Integer
        Public rsrcNamOff As Integer
        Public rsrcIDNumb As Integer
        Public rsrcWidthX As Integer
        Public rsrcHeight As Integer
        Public rsrcTXMP00 As Integer
        Public rsrcTXMP01 As Integer
        Public rsrcTXMP02 As Integer
        Public rsrcTXMP03 As Integer
        Public rsrcTXMP04 As Integer
        Public rsrcTXMP05 As Integer
    End Structure

    ''' <summary>
    ''' rsrcFormat selects the decoder in ReadTXMPrsrc, and rsrcDatPos is the pixel data offset in
    ''' the raw file. rsrcIDNumb is the value TXMB entries refer to.
    ''' </summary>
    Public Structure TXMP
        Public rsrcNameSz As String
        Public rsrcDatOff As Integer
        Public rsrcNamOff As Integer
        Public rsrcIDNumb As Integer
        Public rsrcWidthX As Integer
        Public rsrcHeight As Integer
        Public rsrcFormat As Integer
        Public rsrcDatPos As Integer
    End Structure

    ''' <summary>
    ''' The constants are written as 4-byte little-endian Integers. WAVFileLngth and WAVFollowLen
    ''' are set per sound, and WAVDatBits holds the sample bytes.
    ''' </summary>
    Public Structure WAVH
        Public Const WAVASCIIGrop As Integer = 1179011410
        Public WAVFileLngth As Integer
        Public Const WAVASCIIChar As Integer = 1163280727
        Public Const WAVASCIIFrmt As Integer = 544501094
        Public Const WAVLngthFrmt As Integer = 50
        Public Const WAVASCIIData As Integer = 1635017060
        Public WAVFollowLen As Integer
        Public WAVDatBits() As Byte
    End Structure
#End Region

End Class
