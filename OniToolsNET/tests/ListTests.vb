''' <summary>The resource index as the loading screen reads it, the list filter and the properties.</summary>
Public Class ListTests
    <Fact>
    Public Sub TexturesAreListedWithinTheSizeBoundsAndByTheirPrefix()
        Using form As MainForm = StartOn(Levels.Standard)
            ' With no name given, only the filter changes, so the list shows every entry that
            ' filter keeps.
            SelectResource(form, "TXMP", Nothing)
            ' 16 or 257 wide or tall is out of bounds, ENV lacks the prefix, ABCD is no texture.
            Assert.Equal({"wall_4444", "sky_555", "glow_argb", "metal_dxt1", "ANIM ID: 0000105",
                          "back_part0", "back_part1", "back_part2", "back_part3", "back_part4", "back_part5"}, ListedNames(form))
            ' The loop box stays hidden for textures.
            Assert.False(Ctl(Of CheckBox)(form, "CheckBoxLoop").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub BackgroundsAndSoundsAreListedAndOnlySoundsShowTheLoopBox()
        Using form As MainForm = StartOn(Levels.Standard)
            SelectResource(form, "TXMB", Nothing)
            ' Listed names drop the four-letter type prefix, so TXMBback shows as back.
            Assert.Equal({"back"}, ListedNames(form))
            Assert.False(Ctl(Of CheckBox)(form, "CheckBoxLoop").Visible)
            SelectResource(form, "SNDD", Nothing)
            ' Sound names keep their .aif ending and follow the order of the index.
            Assert.Equal({"beep_low.aif", "beep_high.aif"}, ListedNames(form))
            Assert.True(Ctl(Of CheckBox)(form, "CheckBoxLoop").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TheIndexKeepsEachTypesFieldsFromTheirOffsets()
        Using form As MainForm = StartOn(Levels.Standard)
            Dim textures As Array = CType(Member(form, "rTXMP"), Array)
            ' iTXMP counts all sixteen TXMP entries, ten single textures (101 to 110) and six
            ' background parts, although the list shows eleven; the count is a Short.
            Assert.Equal(16S, Member(form, "iTXMP"))
            ' Position 3 holds texture 104, the fourth texture written. The ABCD entry between 104
            ' and 105 takes no slot, so position 4 holds 105.
            Dim metal As Object = textures.GetValue(3)
            Assert.Equal("TXMPmetal_dxt1", Member(metal, "rsrcNameSz"))
            ' These four values come from the record offsets 0, 140, 142 and 144 that
            ' LevelWriter.Texture fills.
            Assert.Equal(New Object() {104, 64, 64, 9}, {Member(metal, "rsrcIDNumb"), Member(metal, "rsrcWidthX"), Member(metal, "rsrcHeight"), Member(metal, "rsrcFormat")})
            ' An entry stored without a name gets one built from its ID, zero-padded to seven
            ' digits.
            Assert.Equal("ANIM ID: 0000105", Member(textures.GetValue(4), "rsrcNameSz"))
            Dim back As Object = CType(Member(form, "rTXMB"), Array).GetValue(0)
            ' The six part IDs are the Integers at record offsets 32 to 52, in the order written.
            Assert.Equal(New Object() {200, 201, 202, 203, 204, 205}, {Member(back, "rsrcTXMP00"), Member(back, "rsrcTXMP01"), Member(back, "rsrcTXMP02"),
                                                          Member(back, "rsrcTXMP03"), Member(back, "rsrcTXMP04"), Member(back, "rsrcTXMP05")})
            Dim sound As Object = CType(Member(form, "rSNDD"), Array).GetValue(0)
            ' These are read from record offsets 0, 16 and 20, and 800 is the sample length stored
            ' at 64.
            Assert.Equal(New Object() {400, 22050, 44100, 800}, {Member(sound, "rsrcIDNumb"), Member(sound, "rsrcSmplRt"), Member(sound, "rsrcBytespSec"), Member(sound, "rsrcSizeOr")})
            ' This field holds the 32 written at offset 28, not the 16 bits per sample at offset
            ' 26.
            Assert.Equal(32, Member(sound, "rsrcBitspSamp"))
        End Using
    End Sub

    <Fact>
    Public Sub SelectingShowsSizeAndDimensionsForEachType()
        Using form As MainForm = StartOn(Levels.Standard)
            Dim label As Label = Ctl(Of Label)(form, "LabelRsrcProperties")
            SelectResource(form, "TXMP", "sky_555")
            ' The size is that of the 32-bit preview bitmap: (64 × 64 × 4 + 54) / 1024 = 16438 /
            ' 1024 ≈ 16.05.
            Assert.Equal("Size: 16.05 Kb" & vbCrLf & "Dim.: 64x64", label.Text)
            SelectResource(form, "TXMB", "back")
            ' 640 × 512 × 4 = 1310720 bytes, exactly 1280.00 Kb with no header counted.
            Assert.Equal("Size: 1280.00 Kb" & vbCrLf & "Dim.: 640x512", label.Text)
            SelectResource(form, "SNDD", "beep_low.aif")
            ' 870 / 1024 ≈ 0.85, the same 870 the sound preview's RIFF header carries. Sounds show
            ' no dimensions, and the leading zero is dropped.
            Assert.Equal("Size: .85 Kb", label.Text)
        End Using
    End Sub
End Class
