' Shows a per-level picture and title while it parses the resource index of a level data file into
' TXMP, TXMB and SNDD record arrays. Activation opens a reader on DataFilePath, picks the picture
' from the file name's last 12 characters, then starts a one-second timer. The tick walks the
' index, fills the record arrays, closes the reader and hides the form. ReadResourceIndex reads
' the header; then, for each index entry, ReadRsrcCode takes the four-character type and
' StoreResourceInfoFor jumps to that resource's data and name before returning to the index. The
' one reader's position is the shared state every step depends on, so each far read must seek back
' before the next entry.
Option Explicit On
Imports System
Imports System.IO

Public Class LoadingScreen

#Region " Public Structures "
    Public FileHeader As DataFileHeader
    ''' <summary>
    ''' Each record array starts with one element; ExpandStructureLengthFor grows it so that after n
    ''' entries of a type the filled records sit at indices 0 to n-1.
    ''' </summary>
    Public rTXMP(0) As TXMP
    Public rTXMB(0) As TXMB
    Public rSNDD(0) As SNDD
    ''' <summary>
    ''' Count of stored records per type, also used as one more than the index of the newest record.
    ''' </summary>
    Public iTXMP As Int16
    Public iTXMB As Int16
    Public iSNDD As Int16
    Public LevelName As String

    ''' <summary>
    ''' Filled by ReadResourceIndex. FileDataOf and FileNameOf are base offsets added to each
    ''' entry's relative offsets, and FileRsrcsX is the entry count that drives the loop.
    ''' </summary>
    Public Structure DataFileHeader
        Public szFilePath As String
        Public FileIDNumb As Int32
        Public FileLength As Int32
        Public FileDataOf As Int32
        Public FileNameOf As Int32
        Public FileRsrcsX As Int16
    End Structure

    ''' <summary>
    ''' Filled from the resource's data block and name; StoreResourceInfoFor gives the byte offsets
    ''' each field is read from.
    ''' </summary>
    Public Structure TXMB
        Public rsrcNameSz As String
        Public rsrcDatOff As Int32
        Public rsrcNamOff As Int32
        Public rsrcIDNumb As Int32
        Public rsrcWidthX As Int16
        Public rsrcHeight As Int16
        Public rsrcTXMP00 As Int32
        Public rsrcTXMP01 As Int32
        Public rsrcTXMP02 As Int32
        Public rsrcTXMP03 As Int32
        Public rsrcTXMP04 As Int32
        Public rsrcTXMP05 As Int32
    End Structure

    ''' <summary>
    ''' Fields come from fixed offsets in the resource's data block; rsrcNameSz is either a stored
    ''' name or a formatted ID.
    ''' </summary>
    Public Structure TXMP
        Public rsrcNameSz As String
        Public rsrcDatOff As Int32
        Public rsrcNamOff As Int32
        Public rsrcIDNumb As Int32
        Public rsrcWidthX As Int16
        Public rsrcHeight As Int16
        Public rsrcFormat As Int32
        Public rsrcDatPos As Int32
    End Structure

    ''' <summary>
    ''' Fields are read in declaration order except rsrcSizeOr and rsrcDatPos, which are stored last
    ''' in the data block.
    ''' </summary>
    Public Structure SNDD
        Public rsrcNameSz As String
        Public rsrcDatOff As Int32
        Public rsrcNamOff As Int32
        Public rsrcIDNumb As Int32
        Public rsrcFlagID As Int32
        Public rsrcSizeOr As Int32
        Public rsrcDatPos As Int32
        Public rsrcChnlNo As Int32
        Public rsrcSmplRt As Int32
        Public rsrcBytespSec As Int32
        Public rsrcBytespSam As Int32
        Public rsrcBitspSamp As Int32
        Public rsrcInt3200 As Int32
        Public rsrcInt3201 As Int32
        Public rsrcInt3202 As Int32
        Public rsrcInt3203 As Int32
        Public rsrcInt3204 As Int32
        Public rsrcInt3205 As Int32
        Public rsrcInt3206 As Int32
        Public rsrcInt1600 As Int16
    End Structure
#End Region

#Region " Private Vars "
    ''' <summary>
    ''' Opened on activation and shared by every parsing method; any method that seeks away restores
    ''' the position the index walk depends on.
    ''' </summary>
    Private BinaryStream As FileStream
    Private BinaryReader As BinaryReader
#End Region

#Region " Public Vars "
    Public DataFilePath As String
    Public DataFileName As String
#End Region

#Region " Methods "

    ''' <summary>
    ''' Opens the file before LoadLevelScreenImage and before the timer starts, because the tick's
    ''' parse reads through this reader.
    ''' </summary>
    Private Sub LoadingScreen_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        ' Initialize the filestream and handler...
        BinaryStream = New FileStream(DataFilePath, FileMode.Open, FileAccess.Read)
        BinaryReader = New BinaryReader(BinaryStream)

        LoadLevelScreenImage()

        ' Initialize the image box...
        PictureBoxLoadScreen.Invalidate()
        ' The one-second delay lets the form paint the picture first: the Forms timer ticks on the
        ' UI thread, and the parse blocks that thread until it ends.
        PicBoxTimer.Interval = 1000
        PicBoxTimer.Start()  ' Starts the timer.
    End Sub

    Private WithEvents PicBoxTimer As New Timer
    Private Sub PicBoxTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles PicBoxTimer.Tick
        ' Stopping first makes the tick run the parse once. Closing the BinaryReader also closes
        ' the FileStream under it.
        PicBoxTimer.Stop()

        ReadResourceIndex(DataFilePath)
        BinaryReader.Close()

        PicBoxTimer.Dispose()

        ' The dialog ends with the result .NET gives a hidden dialog; Mono re-enables the main
        ' form only for a dialog that ends with a result.
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Header layout, traced: the ID is at byte 0, then a skip to 20 for the entry count, to 32 for
    ''' the data base (stored value minus 8), and to 40 for the name base. A final skip of 20 leaves
    ''' the first index entry at byte 64.
    ''' </summary>
    Public Function ReadResourceIndex(ByVal DataFilePath As String)

        ' Go to the start of the datafile in reader...
        BinaryReader.BaseStream.Seek(0, SeekOrigin.Begin)

        ' ReadTheDataFileHead for public use...
        FileHeader.FileIDNumb = BinaryReader.ReadInt32()
        BinaryReader.BaseStream.Seek(16, SeekOrigin.Current)
        ' The count is stored as Int32 and narrowed to Int16 for the loop bound.
        FileHeader.FileRsrcsX = CType(BinaryReader.ReadInt32(), Int16)
        BinaryReader.BaseStream.Seek(8, SeekOrigin.Current)
        FileHeader.FileDataOf = (BinaryReader.ReadInt32() - 8)
        BinaryReader.BaseStream.Seek(4, SeekOrigin.Current)
        FileHeader.FileNameOf = BinaryReader.ReadInt32()
        BinaryReader.BaseStream.Seek(20, SeekOrigin.Current)

        ' The bar advances one step per index entry, so it is full when the loop ends.
        ProgressBarMain.Maximum = FileHeader.FileRsrcsX
        ProgressBarMain.Step = 1
        ' A count of zero runs no iterations.
        For index As Int16 = 0 To (FileHeader.FileRsrcsX - 1)
            ' Each entry is 20 bytes: ReadRsrcCode consumes 4 and StoreResourceInfoFor leaves the
            ' reader 16 further on. Entry k therefore starts at 64 + 20k; for example, entry 3
            ' starts at byte 124.
            StoreResourceInfoFor(ReadRsrcCode())
            ProgressBarMain.PerformStep()
        Next
    End Function

    ''' <summary>
    ''' Reads exactly four bytes at the current position and reverses them, so stored bytes P, M, X,
    ''' T yield TXMP.
    ''' </summary>
    Private Function ReadRsrcCode() As String
        Dim rsrcCount As Byte
        Dim rsrcCode As String
        While rsrcCount <= 3

            '  rsrcCount        <--Initializes to 0 iterates to 3 before exiting.
            rsrcCode = (rsrcCode & Chr(BinaryReader.ReadByte))
            rsrcCount += 1
        End While

        ' Return resourcecode reversed because it's big-endian...
        Return (StrReverse(rsrcCode))
    End Function

    ''' <summary>
    ''' Reads a zero-terminated name of at most 129 bytes, mapping each byte to the character with
    ''' the same code. It returns Nothing if the first byte is zero. At end of file the loop keeps
    ''' counting without reading and returns what it has collected.
    ''' </summary>
    Private Function ReadRsrcName() As String
        Dim rsrcCount As Byte
        Dim rsrcName As String
        Dim rsrcChar As Char

        While rsrcCount <= 128
            If (BinaryReader.BaseStream.Position < BinaryReader.BaseStream.Length) Then
                '  rsrcCount        <--Initializes to 0 iterates to 128 before exiting.
                rsrcChar = ChrW(BinaryReader.ReadByte)
                If (rsrcChar = Chr(0)) Then Return rsrcName
                rsrcName = (rsrcName & rsrcChar)
            End If
            rsrcCount += 1
        End While

        Return rsrcName
    End Function

    Private Sub LoadLevelScreenImage()

        ' Right takes the last 12 characters, so a path ending xx10_Final.dat gives 10_Final.dat
        ' and one ending xxl1_Final.dat gives l1_Final.dat. A name that matches no case leaves the
        ' picture and LevelName unchanged.
        DataFileName = Microsoft.VisualBasic.Right(DataFilePath, 12)
        Select Case DataFileName
            Case "l0_Final.dat"
                ' Pictures load from the resx folder beside the executable; a missing file makes
                ' Image.FromFile throw.
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx02.rsrc")
                LevelName = ("Chapter 00: TCTF Training")
            Case "l1_Final.dat"
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx03.rsrc")
                LevelName = ("Chapter 01: Trial Run")
            Case "l2_Final.dat"
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx04.rsrc")
                LevelName = ("Chapter 02: Engines Of Evil")
            Case "l3_Final.dat"
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx05.rsrc")
                LevelName = ("Chapter 03: Puzzle Pieces")
            Case "l4_Final.dat"
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx06.rsrc")
                LevelName = ("Chapter 04: Tiger By The Tail")
            Case "l6_Final.dat"
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx07.rsrc")
                LevelName = ("Chapter 05: Hot Pursuit")
            Case "l8_Final.dat" 'resx08.rsrc
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx08.rsrc")
                LevelName = ("Chapter 06: Counterattack")
            Case "l9_Final.dat" 'resx09.rsrc
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx09.rsrc")
                LevelName = ("Chapter 07: A Friend In Need")
            Case "10_Final.dat" 'resx10.rsrc
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx10.rsrc")
                LevelName = ("Chapter 08: An Innocent Life")
            Case "11_Final.dat" 'resx11.rsrc
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx11.rsrc")
                LevelName = ("Chapter 09: Truth And Consequences")
            Case "12_Final.dat" 'resx12.rsrc
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx12.rsrc")
                LevelName = ("Chapter 10: Cat And Mouse")
            Case "13_Final.dat" 'resx13.rsrc
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx13.rsrc")
                LevelName = ("Chapter 11: Dream Diver")
            Case "14_Final.dat" 'resx14.rsrc
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx14.rsrc")
                LevelName = ("Chapter 12: Sins Of The Father")
            Case "18_Final.dat"
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx15.rsrc")
                LevelName = ("Chapter 13: Phoenix Rising")
            Case "19_Final.dat"
                PictureBoxLoadScreen.Image = Image.FromFile(Application.StartupPath() & "/resx/resx16.rsrc")
                LevelName = ("Chapter 14: Dawn Of The Chrysalis")
        End Select

    End Sub

    ''' <summary>
    ''' Called with the reader just past an entry's four-byte code. For TXMP, TXMB and SNDD it reads
    ''' the entry's two relative offsets, adds the header bases, then reads fields from the data
    ''' block and the name. Any other code stores nothing but still advances to the next entry.
    ''' </summary>
    Private Sub StoreResourceInfoFor(ByVal rsrcCode As String)

        ' Store the current position in the reader...
        Dim rsrcCurPos As Int32 = CType(BinaryReader.BaseStream.Position, Integer)

        Select Case rsrcCode
            Case "TXMP"

                ' Enlarge the resource structure to accommodate additional records.
                ExpandStructureLengthFor(rsrcCode)

                ' Read data into the structure according to the input header type...
                rTXMP(iTXMP - 1).rsrcDatOff = BinaryReader.ReadInt32 + FileHeader.FileDataOf
                rTXMP(iTXMP - 1).rsrcNamOff = BinaryReader.ReadInt32 + FileHeader.FileNameOf

                ' Read the first set of data from the file...
                BinaryReader.BaseStream.Seek(rTXMP(iTXMP - 1).rsrcDatOff, SeekOrigin.Begin)
                rTXMP(iTXMP - 1).rsrcIDNumb = BinaryReader.ReadInt32
                ' Width and height are read at data offsets 140 and 142 and the format at 144;
                ' after skipping 148 to 155, rsrcDatPos is read at 156.
                BinaryReader.BaseStream.Seek(rTXMP(iTXMP - 1).rsrcDatOff + 140, SeekOrigin.Begin)
                rTXMP(iTXMP - 1).rsrcWidthX = BinaryReader.ReadInt16
                rTXMP(iTXMP - 1).rsrcHeight = BinaryReader.ReadInt16
                rTXMP(iTXMP - 1).rsrcFormat = BinaryReader.ReadInt32
                BinaryReader.BaseStream.Seek(8, SeekOrigin.Current)
                rTXMP(iTXMP - 1).rsrcDatPos = BinaryReader.ReadInt32

                ' Reach is the nameoff position, resource names can be stored here.
                BinaryReader.BaseStream.Seek(rTXMP(iTXMP - 1).rsrcNamOff, SeekOrigin.Begin)
                ' A relative name offset of zero leaves rsrcNamOff equal to the name base. Such
                ' entries get their ID formatted with seven digits; for example, ID 42 becomes
                ' ANIM ID: 0000042.
                If rTXMP(iTXMP - 1).rsrcNamOff = FileHeader.FileNameOf Then
                    rTXMP(iTXMP - 1).rsrcNameSz = Format((rTXMP(iTXMP - 1).rsrcIDNumb), "ANIM ID: 0000000")
                Else
                    rTXMP(iTXMP - 1).rsrcNameSz = ReadRsrcName()
                End If


                ' Reset position of the reader to the beginning of current code map...
                BinaryReader.BaseStream.Seek(rsrcCurPos, SeekOrigin.Begin)

            Case "TXMB"
                ' Enlarge the structure...
                ExpandStructureLengthFor(rsrcCode)

                ' Read the general descriptions...
                rTXMB(iTXMB - 1).rsrcDatOff = BinaryReader.ReadInt32 + FileHeader.FileDataOf
                rTXMB(iTXMB - 1).rsrcNamOff = BinaryReader.ReadInt32 + FileHeader.FileNameOf

                ' Read the idnumbers and dimensions...
                BinaryReader.BaseStream.Seek(rTXMB(iTXMB - 1).rsrcDatOff, SeekOrigin.Begin)
                rTXMB(iTXMB - 1).rsrcIDNumb = BinaryReader.ReadInt32
                ' Skips data bytes 4 to 15, so width and height come from offsets 16 and 18.
                BinaryReader.BaseStream.Seek(12, SeekOrigin.Current)
                rTXMB(iTXMB - 1).rsrcWidthX = BinaryReader.ReadInt16
                rTXMB(iTXMB - 1).rsrcHeight = BinaryReader.ReadInt16
                ' Skips bytes 20 to 31; the six Int32 values follow at 32, 36, 40, 44, 48 and 52.
                BinaryReader.BaseStream.Seek(12, SeekOrigin.Current)
                rTXMB(iTXMB - 1).rsrcTXMP00 = BinaryReader.ReadInt32
                rTXMB(iTXMB - 1).rsrcTXMP01 = BinaryReader.ReadInt32
                rTXMB(iTXMB - 1).rsrcTXMP02 = BinaryReader.ReadInt32
                rTXMB(iTXMB - 1).rsrcTXMP03 = BinaryReader.ReadInt32
                rTXMB(iTXMB - 1).rsrcTXMP04 = BinaryReader.ReadInt32
                rTXMB(iTXMB - 1).rsrcTXMP05 = BinaryReader.ReadInt32

                ' Read the necessary rsrc names...
                BinaryReader.BaseStream.Seek(rTXMB(iTXMB - 1).rsrcNamOff, SeekOrigin.Begin)
                rTXMB(iTXMB - 1).rsrcNameSz = ReadRsrcName()

                ' Reset position of the reader to the beginning of current code map...
                BinaryReader.BaseStream.Seek(rsrcCurPos, SeekOrigin.Begin)

            Case "SNDD"
                ' Enlarge the resource structure to accommodate additional records.
                ExpandStructureLengthFor(rsrcCode)

                ' Read data into the structure according to the input header type...
                rSNDD(iSNDD - 1).rsrcDatOff = BinaryReader.ReadInt32 + FileHeader.FileDataOf
                rSNDD(iSNDD - 1).rsrcNamOff = BinaryReader.ReadInt32 + FileHeader.FileNameOf

                ' Read the first set of data from the file...
                BinaryReader.BaseStream.Seek(rSNDD(iSNDD - 1).rsrcDatOff, SeekOrigin.Begin)
                rSNDD(iSNDD - 1).rsrcIDNumb = BinaryReader.ReadInt32
                ' Skips bytes 4 to 7; the Int32 fields that follow run from offset 8 through 56,
                ' and the Int16 sits at 60.
                BinaryReader.BaseStream.Seek(4, SeekOrigin.Current)
                rSNDD(iSNDD - 1).rsrcFlagID = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcChnlNo = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcSmplRt = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcBytespSec = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcBytespSam = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcBitspSamp = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcInt3200 = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcInt3201 = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcInt3202 = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcInt3203 = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcInt3204 = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcInt3205 = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcInt3206 = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcInt1600 = BinaryReader.ReadInt16
                ' Skips the two bytes after the Int16, so rsrcSizeOr is read at 64 and rsrcDatPos
                ' at 68.
                BinaryReader.BaseStream.Seek(2, SeekOrigin.Current)
                rSNDD(iSNDD - 1).rsrcSizeOr = BinaryReader.ReadInt32
                rSNDD(iSNDD - 1).rsrcDatPos = BinaryReader.ReadInt32

                ' Reach is the nameoff position, resource names can be stored here.
                BinaryReader.BaseStream.Seek(rSNDD(iSNDD - 1).rsrcNamOff, SeekOrigin.Begin)
                rSNDD(iSNDD - 1).rsrcNameSz = ReadRsrcName()

                ' Reset position of the reader to the beginning of current code map...
                BinaryReader.BaseStream.Seek(rsrcCurPos, SeekOrigin.Begin)
        End Select
        ' Jump past the rescode and resname fields.
        BinaryReader.BaseStream.Seek(16, SeekOrigin.Current)
    End Sub

    ''' <summary>
    ''' Increments the type's count and grows its array to that upper bound with Preserve, so
    ''' earlier records survive. With count n the array holds n + 1 slots and the new record is at n
    ''' - 1. Unknown codes change nothing.
    ''' </summary>
    Private Sub ExpandStructureLengthFor(ByVal rsrcCode As String)
        ' Verify an input header type, enlarge the resource structure to accommodate additional records.
        Select Case rsrcCode
            Case "TXMP"
                iTXMP += 1
                ReDim Preserve rTXMP(iTXMP)
            Case "TXMB"
                iTXMB += 1
                ReDim Preserve rTXMB(iTXMB)
            Case "SNDD"
                iSNDD += 1
                ReDim Preserve rSNDD(iSNDD)
        End Select
    End Sub

#End Region
End Class
