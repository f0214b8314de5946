''' <summary>
''' The level most tests open, written once: textures of each format and of sizes inside and
''' outside the list's bounds, an unnamed texture, a name without the type prefix, an entry of an
''' unknown type, a 640x512 background from six textures, and two sounds.
''' </summary>
Friend Module Levels
    ' The background's six parts, top row then bottom row, as 555 colours.
    Public ReadOnly PartColours As Integer() = {&HFC00, &H83E0, &H801F, &HFFE0, &H83FF, &HFC1F}
    Public ReadOnly Dir As String = LevelWriter.NewFolder()
    Public ReadOnly Standard As String = Make()

    Private Function Make() As String
        Dim level As New LevelWriter
        ' 4444: top half opaque red of nibble 8, bottom half green with alpha nibble 8.
        level.Texture(101, 32, 32, 0, LevelWriter.Pixels16(32, 32, &HF800, &H80F0), "TXMPwall_4444")
        ' 555: top half red with the alpha bit, bottom half green without it.
        level.Texture(102, 64, 64, 1, LevelWriter.Pixels16(64, 64, &HFC00, &H3E0), "TXMPsky_555")
        ' 32-bit: the first row (10, 20, 30, 40), the others (0, 255, 0, 255).
        Dim argb(32 * 32 * 4 - 1) As Byte
        For i As Integer = 0 To argb.Length - 1 Step 4
            If i < 32 * 4 Then
                argb(i) = 10 : argb(i + 1) = 20 : argb(i + 2) = 30 : argb(i + 3) = 40
            Else
                argb(i + 1) = 255 : argb(i + 3) = 255
            End If
        Next
        level.Texture(103, 32, 32, 8, argb, "TXMPglow_argb")
        ' Block-compressed: red and blue 565 colours; the tile's rows use index 0, 1, 2 and 3.
        Dim block As Byte() = {&H0, &HF8, &H1F, &H0, &H0, &H55, &HAA, &HFF}
        Dim dxt(64 * 64 \ 2 - 1) As Byte
        For i As Integer = 0 To dxt.Length - 1 Step 8
            block.CopyTo(dxt, i)
        Next
        level.Texture(104, 64, 64, 9, dxt, "TXMPmetal_dxt1")
        level.Other("ABCD", "ABCDunknown")
        level.Texture(105, 32, 32, 2, LevelWriter.Pixels16(32, 32, &H801F, &H801F), Nothing)
        level.Texture(106, 16, 32, 1, LevelWriter.Pixels16(16, 32, 0, 0), "TXMPthin_16")
        level.Texture(107, 32, 16, 1, LevelWriter.Pixels16(32, 16, 0, 0), "TXMPflat_16")
        level.Texture(108, 257, 32, 1, LevelWriter.Pixels16(257, 32, 0, 0), "TXMPwide_257")
        level.Texture(109, 32, 257, 1, LevelWriter.Pixels16(32, 257, 0, 0), "TXMPtall_257")
        level.Texture(110, 32, 32, 1, LevelWriter.Pixels16(32, 32, 0, 0), "ENVno_prefix")
        For i As Integer = 0 To 5
            Dim w As Short = If(i Mod 3 = 2, 128S, 256S)
            level.Texture(200 + i, w, 256, 1, LevelWriter.Pixels16(w, 256, PartColours(i), PartColours(i)), "TXMPback_part" & i)
        Next
        level.Background(300, {200, 201, 202, 203, 204, 205}, "TXMBback")
        Dim samples(799) As Byte
        For i As Integer = 0 To samples.Length - 1
            samples(i) = CByte(i Mod 251)
        Next
        level.Sound(400, samples, "SNDDbeep_low.aif")
        level.Sound(401, New Byte(199) {}, "SNDDbeep_high.aif")
        Return level.Save(Dir)
    End Function

    Public Function TempImage() As Byte()
        Return File.ReadAllBytes(Path.Combine(StartupPath, "TEMP_FILE.TMP"))
    End Function

    ''' <summary>The blue, green, red, alpha bytes of pixel n of the bitmap data after the header.</summary>
    Public Function PixelAt(ByVal bmp As Byte(), ByVal n As Integer) As Byte()
        Return {bmp(54 + 4 * n), bmp(55 + 4 * n), bmp(56 + 4 * n), bmp(57 + 4 * n)}
    End Function
End Module
