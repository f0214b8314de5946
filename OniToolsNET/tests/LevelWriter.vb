''' <summary>
''' Writes a small level pair NAME.dat / NAME.raw in the layout that LoadingScreen's comments give:
''' the ID at byte 0, the resource count at 20, the data offset (stored 8 more) at 32, the name
''' offset at 40, 20-byte index entries from 64 (the code reversed, then the data and name offsets),
''' and the pixel and sample data in the .raw file.
''' </summary>
Friend Class LevelWriter
    Public Const LevelID As Integer = 870065951

    Private ReadOnly Raw As New MemoryStream
    Private ReadOnly Codes As New List(Of String)
    Private ReadOnly Records As New List(Of Byte())
    Private ReadOnly Names As New List(Of String)

    Private Function PutRaw(ByVal bytes As Byte()) As Integer
        Dim pos As Integer = CInt(Raw.Length)
        Raw.Write(bytes, 0, bytes.Length)
        Return pos
    End Function

    Private Sub Add(ByVal code As String, ByVal record As Byte(), ByVal name As String)
        Codes.Add(code)
        Records.Add(record)
        Names.Add(name)
    End Sub

    ''' <summary>A texture; a name of Nothing stores the offset 0, which means no name.</summary>
    Public Sub Texture(ByVal id As Integer, ByVal width As Short, ByVal height As Short, ByVal format As Integer, ByVal pixels As Byte(), ByVal name As String)
        Dim r(159) As Byte
        BitConverter.GetBytes(id).CopyTo(r, 0)
        BitConverter.GetBytes(width).CopyTo(r, 140)
        BitConverter.GetBytes(height).CopyTo(r, 142)
        BitConverter.GetBytes(format).CopyTo(r, 144)
        BitConverter.GetBytes(PutRaw(pixels)).CopyTo(r, 156)
        Add("TXMP", r, name)
    End Sub

    Public Sub Background(ByVal id As Integer, ByVal parts As Integer(), ByVal name As String)
        Dim r(55) As Byte
        BitConverter.GetBytes(id).CopyTo(r, 0)
        BitConverter.GetBytes(CShort(640)).CopyTo(r, 16)
        BitConverter.GetBytes(CShort(512)).CopyTo(r, 18)
        For i As Integer = 0 To 5
            BitConverter.GetBytes(parts(i)).CopyTo(r, 32 + 4 * i)
        Next
        Add("TXMB", r, name)
    End Sub

    ''' <summary>A sound: 22050 Hz, mono, 16-bit PCM, the 50 format bytes at +12.</summary>
    Public Sub Sound(ByVal id As Integer, ByVal samples As Byte(), ByVal name As String)
        Dim r(71) As Byte
        BitConverter.GetBytes(id).CopyTo(r, 0)
        BitConverter.GetBytes(CShort(1)).CopyTo(r, 12)
        BitConverter.GetBytes(CShort(1)).CopyTo(r, 14)
        BitConverter.GetBytes(22050).CopyTo(r, 16)
        BitConverter.GetBytes(44100).CopyTo(r, 20)
        BitConverter.GetBytes(CShort(2)).CopyTo(r, 24)
        BitConverter.GetBytes(CShort(16)).CopyTo(r, 26)
        BitConverter.GetBytes(CShort(32)).CopyTo(r, 28)
        BitConverter.GetBytes(samples.Length).CopyTo(r, 64)
        BitConverter.GetBytes(PutRaw(samples)).CopyTo(r, 68)
        Add("SNDD", r, name)
    End Sub

    ''' <summary>An entry of a type the program does not read.</summary>
    Public Sub Other(ByVal code As String, ByVal name As String)
        Add(code, New Byte(15) {}, name)
    End Sub

    ''' <summary>Writes DIR/NAME.dat and DIR/NAME.raw and returns the .dat path.</summary>
    Public Function Save(ByVal dir As String, Optional ByVal name As String = "level1_Final") As String
        Dim nameTable As New MemoryStream
        nameTable.WriteByte(0)
        Dim data As New MemoryStream
        Dim index As New MemoryStream
        Dim w As New BinaryWriter(index)
        For i As Integer = 0 To Codes.Count - 1
            w.Write(Text.Encoding.ASCII.GetBytes(StrReverse(Codes(i))))
            w.Write(CInt(data.Length))
            data.Write(Records(i), 0, Records(i).Length)
            If Names(i) Is Nothing Then
                w.Write(0)
            Else
                w.Write(CInt(nameTable.Length))
                Dim bytes As Byte() = Text.Encoding.ASCII.GetBytes(Names(i) & ChrW(0))
                nameTable.Write(bytes, 0, bytes.Length)
            End If
            w.Write(New Byte(7) {})
        Next
        Dim dataStart As Integer = 64 + CInt(index.Length)
        Dim nameStart As Integer = dataStart + CInt(data.Length)
        Dim head(63) As Byte
        BitConverter.GetBytes(LevelID).CopyTo(head, 0)
        BitConverter.GetBytes(Codes.Count).CopyTo(head, 20)
        BitConverter.GetBytes(dataStart + 8).CopyTo(head, 32)
        BitConverter.GetBytes(nameStart).CopyTo(head, 40)
        Directory.CreateDirectory(dir)
        Dim dat As String = Path.Combine(dir, name & ".dat")
        Using f As New FileStream(dat, FileMode.Create)
            f.Write(head, 0, 64)
            index.WriteTo(f)
            data.WriteTo(f)
            nameTable.WriteTo(f)
        End Using
        File.WriteAllBytes(Path.Combine(dir, name & ".raw"), Raw.ToArray())
        Return dat
    End Function

    ''' <summary>width x height 16-bit pixels: the top half one value, the bottom half another.</summary>
    Public Shared Function Pixels16(ByVal width As Integer, ByVal height As Integer, ByVal top As Integer, ByVal bottom As Integer) As Byte()
        Dim b(width * height * 2 - 1) As Byte
        For y As Integer = 0 To height - 1
            For x As Integer = 0 To width - 1
                BitConverter.GetBytes(CUShort(If(y < height \ 2, top, bottom))).CopyTo(b, 2 * (y * width + x))
            Next
        Next
        Return b
    End Function

    ''' <summary>A fresh empty folder for one test's files.</summary>
    Public Shared Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "onitests-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(dir)
        Return dir
    End Function
End Class
