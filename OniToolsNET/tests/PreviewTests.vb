''' <summary>Previews: each texture decoder, the bitmap header, the background and the sound.</summary>
Public Class PreviewTests
    <Fact>
    Public Sub A4444TextureGetsTheBitmapHeaderAndItsRowsBottomUp()
        Using form As MainForm = StartOn(Levels.Standard)
            Preview(form, "TXMP", "wall_4444")
            Dim bmp As Byte() = TempImage()
            Assert.Equal(54 + 32 * 32 * 4, bmp.Length)
            ' The 30 bytes read as "BM", file size 4150 (54 + 4096), pixel data at 54, a 40-byte
            ' info header, width 32, height 32, one plane and 32 bits per pixel. The positive
            ' height is why the rows are stored bottom-up.
            Assert.Equal(New Byte() {66, 77, 54, 16, 0, 0, 0, 0, 0, 0, 54, 0, 0, 0, 40, 0, 0, 0, 32, 0, 0, 0, 32, 0, 0, 0, 1, 0, 32, 0},
                         bmp.Take(30).ToArray())
            ' The file's first row is the texture's last: green with alpha nibble 8.
            Assert.Equal(New Byte() {0, 255, 0, 136}, PixelAt(bmp, 0))
            ' Its last row is the texture's first: red nibble 8, opaque.
            Assert.Equal(New Byte() {0, 0, 136, 255}, PixelAt(bmp, 32 * 32 - 1))
            ' Textures are centred at their own size, whereas the background below is stretched.
            Assert.Equal(PictureBoxSizeMode.CenterImage, Ctl(Of PictureBox)(form, "PictureBoxOutPut").SizeMode)
            Assert.Equal(New Size(32, 32), Ctl(Of PictureBox)(form, "PictureBoxOutPut").Image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub A555TextureTakesItsAlphaFromTheTopBit()
        Using form As MainForm = StartOn(Levels.Standard)
            Preview(form, "TXMP", "sky_555")
            Dim bmp As Byte() = TempImage()
            ' Texture rows are reversed, so pixel 0 is the green bottom half, whose clear top bit
            ' gives alpha 0. The last pixel is the red top half, where a 5-bit 31 becomes 255 and
            ' the set top bit gives alpha 255.
            Assert.Equal(New Byte() {0, 255, 0, 0}, PixelAt(bmp, 0))
            Assert.Equal(New Byte() {0, 0, 255, 255}, PixelAt(bmp, 64 * 64 - 1))
        End Using
    End Sub

    <Fact>
    Public Sub A32BitTextureKeepsItsBytesAndRowOrder()
        Using form As MainForm = StartOn(Levels.Standard)
            Preview(form, "TXMP", "glow_argb")
            Dim bmp As Byte() = TempImage()
            ' Unlike the 16-bit formats, rows here are not reversed: pixels 0 and 31 are the
            ' texture's first row with its bytes (10, 20, 30, 40) unchanged, and pixel 32 starts
            ' the second row.
            Assert.Equal(New Byte() {10, 20, 30, 40}, PixelAt(bmp, 0))
            Assert.Equal(New Byte() {10, 20, 30, 40}, PixelAt(bmp, 31))
            Assert.Equal(New Byte() {0, 255, 0, 255}, PixelAt(bmp, 32))
        End Using
    End Sub

    <Fact>
    Public Sub ABlockCompressedTextureMixesItsTwoColoursByThirds()
        Using form As MainForm = StartOn(Levels.Standard)
            Preview(form, "TXMP", "metal_dxt1")
            Dim bmp As Byte() = TempImage()
            ' Bottom-up: the tile's last row (index 3), then index 2, 1 (blue) and 0 (red).
            Assert.Equal(New Byte() {170, 0, 85, 255}, PixelAt(bmp, 0))
            ' Each file row is 64 pixels, so pixel 64 is texture row 62 and tile row 62 mod 4 = 2.
            ' The mixed colours are thirds of 255 (85 and 170), leaning to red for index 2 and to
            ' blue for index 3.
            Assert.Equal(New Byte() {85, 0, 170, 255}, PixelAt(bmp, 64))
            Assert.Equal(New Byte() {255, 0, 0, 255}, PixelAt(bmp, 128))
            Assert.Equal(New Byte() {0, 0, 255, 255}, PixelAt(bmp, 192))
            ' Pixel 256 is texture row 59, which is tile row 3 again, so the pattern repeats every
            ' four rows.
            Assert.Equal(New Byte() {170, 0, 85, 255}, PixelAt(bmp, 256))
        End Using
    End Sub

    <Fact>
    Public Sub ATextureOfAnUnknownFormatLeavesThePreviewEmpty()
        ' A level with no backgrounds or sounds loads as well.
        Dim level As New LevelWriter
        level.Texture(1, 32, 32, 1, LevelWriter.Pixels16(32, 32, 0, 0), "TXMPplain")
        level.Texture(2, 32, 32, 7, New Byte(32 * 32 * 4 - 1) {}, "TXMPodd")
        Using form As MainForm = StartOn(level.Save(LevelWriter.NewFolder()))
            ' Previewing a readable texture first puts an image in the box, so the Null below
            ' shows that format 7 clears it rather than leaving the last image.
            Preview(form, "TXMP", "plain")
            Preview(form, "TXMP", "odd")
            Assert.Null(Ctl(Of PictureBox)(form, "PictureBoxOutPut").Image)
        End Using
    End Sub

    <Fact>
    Public Sub TheBackgroundPutsItsSixPartsInTwoRowsOf640By512()
        Using form As MainForm = StartOn(Levels.Standard)
            Preview(form, "TXMB", "back")
            Dim bmp As Byte() = TempImage()
            ' Bytes 18 to 25 are the width 640 (0x280) and the height 512 (0x200), little-endian.
            Assert.Equal(New Byte() {128, 2, 0, 0, 0, 2, 0, 0}, bmp.Skip(18).Take(8).ToArray())
            Assert.Equal(PictureBoxSizeMode.StretchImage, Ctl(Of PictureBox)(form, "PictureBoxOutPut").SizeMode)
            ' Maps a top-down (x, y) into the bottom-up file: row 511 - y, at 640 pixels per row.
            Dim colour = Function(x As Integer, y As Integer) PixelAt(bmp, (511 - y) * 640 + x)
            ' Each non-zero 555 channel is expected at 255 and each zero one at 0, in blue, green,
            ' red, alpha order. For &HFC00 only the red bits (mask 31744) are set, giving (0, 0,
            ' 255, 255).
            Dim expect = Function(c As Integer) New Byte() {CByte(If(c And 31, 255, 0)), CByte(If(c And 992, 255, 0)), CByte(If(c And 31744, 255, 0)), 255}
            ' Parts are 256, 256 and 128 wide, so x = 100, 300 and 600 fall in parts 0, 1 and 2,
            ' and y = 100 and 400 fall in the top and bottom 256-pixel rows.
            Assert.Equal(expect(PartColours(0)), colour(100, 100))
            Assert.Equal(expect(PartColours(1)), colour(300, 100))
            Assert.Equal(expect(PartColours(2)), colour(600, 100))
            Assert.Equal(expect(PartColours(3)), colour(100, 400))
            Assert.Equal(expect(PartColours(4)), colour(300, 400))
            Assert.Equal(expect(PartColours(5)), colour(600, 400))
        End Using
    End Sub

    <Fact>
    Public Sub ASoundBecomesAWaveFileAndShowsTheLoopBox()
        Using form As MainForm = StartOn(Levels.Standard)
            Preview(form, "SNDD", "beep_low.aif")
            Dim wav As Byte() = File.ReadAllBytes(Path.Combine(StartupPath, "TEMP_FILE.WAV"))
            Dim head As New BinaryReader(New MemoryStream(wav))
            Assert.Equal("RIFF", New String(head.ReadChars(4)))
            ' 870 is the file length less the 8 bytes of "RIFF" and this field: 12 + 8 + 50 + 8
            ' header bytes plus 800 sample bytes make 878.
            Assert.Equal(870, head.ReadInt32())
            Assert.Equal("WAVEfmt ", New String(head.ReadChars(8)))
            ' The fmt chunk is 50 bytes long because the resource's 50 format bytes from record
            ' offset 12 are copied whole.
            Assert.Equal(50, head.ReadInt32())
            ' The resource's 50 format bytes as they stand: PCM, mono, 22050 Hz, 44100 bytes/s, 2, 16 bits.
            Assert.Equal(New Byte() {1, 0, 1, 0, &H22, &H56, 0, 0, &H44, &HAC, 0, 0, 2, 0, 16, 0, 32, 0}, head.ReadBytes(18))
            ' 12 bytes of RIFF header, 8 of chunk header and 50 of format bytes put the data chunk
            ' at 70.
            head.BaseStream.Position = 70
            Assert.Equal("data", New String(head.ReadChars(4)))
            Assert.Equal(800, head.ReadInt32())
            ' The samples, i mod 251 for i from 0 to 799, arrive from the .raw file unchanged.
            Assert.Equal(Enumerable.Range(0, 800).Select(Function(i) CByte(i Mod 251)).ToArray(), head.ReadBytes(800))
            Assert.True(Ctl(Of CheckBox)(form, "CheckBoxLoop").Visible)
            ' A sound preview marks the sound as played as well as writing the wave.
            Assert.True(CBool(Member(form, "SndPlayed")))
        End Using
    End Sub

    <Fact>
    Public Sub PreviewWithNothingSelectedAsksForASelection()
        Using form As MainForm = StartOn(Levels.Standard)
            Raise(Ctl(Of Label)(form, "ButtonPreview"), "OnClick")
            ' With no filter or resource chosen, Preview sets its error on its own button.
            Assert.Equal("Select a .rsrc then click Preview.", ErrorText(form, "ButtonPreview"))
        End Using
    End Sub
End Class
