''' <summary>
''' The rules the jobs rest on: the check tools' algorithms, the hex conversions, the units of the
''' counters, the project's changed flag, and the rewriting of the log.
''' </summary>
Public Class RuleTests
    ''' <summary>
    ''' The shared input for every check calculation; each expected CRC below is that preset's
    ''' result for these nine bytes.
    ''' </summary>
    Private Shared ReadOnly Check As Byte() = HexHelper.Hex2Buf("31 32 33 34 35 36 37 38 39")

    <Fact>
    Sub EveryCrcPresetGivesItsCheckValue()
        Dim expected As New Dictionary(Of String, String) From {
            {"CRC-4/ITU", "07"}, {"CRC-5/EPC", "00"}, {"CRC-5/ITU", "07"}, {"CRC-5/USB", "19"}, {"CRC-6/ITU", "06"},
            {"CRC-7/MMC", "75"}, {"CRC-8", "F4"}, {"CRC-8/ITU", "A1"}, {"CRC-8/ROHC", "D0"}, {"CRC-8/MAXIM", "A1"},
            {"CRC-16/IBM", "BB 3D"}, {"CRC-16/MAXIM", "44 C2"}, {"CRC-16/USB", "B4 C8"}, {"CRC-16/MODBUS", "4B 37"},
            {"CRC-16/CCITT", "21 89"}, {"CRC-16/CCITT-False", "29 B1"}, {"CRC-16/X25", "90 6E"}, {"CRC-16/XMODEM", "31 C3"},
            {"CRC-16/DNP", "EA 82"}, {"CRC-32", "CB F4 39 26"}, {"CRC-32/MPEG-2", "03 76 E6 E7"}}
        Using crc As New frmCRC
            crc.Show()
            Dim results As New Dictionary(Of String, String)
            ' Index 0 is the custom model, so the loop covers the presets from 1; each result is
            ' keyed by the text before the first space of its list entry.
            For i = 1 To crc.cbxName.Items.Count - 1
                crc.cbxName.SelectedIndex = i
                results(crc.cbxName.Text.Split(" "c)(0)) = crc.Calc(Check)
            Next
            ' Sorting both sides by name compares them regardless of list order and catches a
            ' preset missing from either side.
            Assert.Equal(expected.OrderBy(Function(p) p.Key), results.OrderBy(Function(p) p.Key))
        End Using
    End Sub

    <Theory>
    <InlineData("14", "0805", "0000", "0000", True, "08 2D")>
    <InlineData("10", "233", "000", "000", False, "01 99")>
    <InlineData("24", "864CFB", "B704CE", "000000", False, "00 21 CF 02")>
    Sub CustomCrcModels(width As String, poly As String, init As String, xorOut As String, reflected As Boolean, result As String)
        Using crc As New frmCRC
            crc.Show()
            ' Entry 0 takes its width, polynomial, init and final XOR from the boxes; here both
            ' reflections are set together.
            crc.cbxName.SelectedIndex = 0
            crc.cbxWidth.Text = width
            crc.txtPoly.Text = poly
            crc.txtInit.Text = init
            crc.txtXorOut.Text = xorOut
            crc.cbxRefin.Checked = reflected
            crc.cbxRefout.Checked = reflected
            Assert.Equal(result, crc.Calc(Check))
            ' A polynomial that is not hex gives an empty result and must not report a copy to the
            ' clipboard.
            crc.txtPoly.Text = "XYZ"
            Assert.Equal("", crc.Calc(Check))
            Assert.NotEqual("   已复制到剪贴板", crc.lblState.Text)
        End Using
    End Sub

    <Fact>
    Sub CheckSumWithAndWithoutCarryInvertedAndEndian()
        Using cs As New frmCheckSum
            cs.Show()
            ' FF + 02 = 0x101; one byte without carry keeps 01, and inverting gives FE.
            Assert.Equal("01", cs.Calc({&HFF, 2}))
            cs.cbxQF.Checked = True
            Assert.Equal("FE", cs.Calc({&HFF, 2}))
            ' With cbxJW a second byte keeps the carry: FF + FF + 03 = 0x201 gives "FD FE"
            ' inverted, "02 01" big-endian and "01 02" little-endian.
            cs.cbxJW.Checked = True
            Assert.Equal("FD FE", cs.Calc({&HFF, &HFF, 3}))
            cs.cbxQF.Checked = False
            Assert.Equal("02 01", cs.Calc({&HFF, &HFF, 3}))
            cs.rbtLittle.Checked = True
            Assert.Equal("01 02", cs.Calc({&HFF, &HFF, 3}))
            ' 257 × FF + 02 = 0x10001 overflows two bytes and comes out as four bytes,
            ' little-endian.
            Assert.Equal("01 00 01 00", cs.Calc(Enumerable.Repeat(CByte(&HFF), 257).Concat({CByte(2)}).ToArray))
        End Using
    End Sub

    <Fact>
    Sub LrcAndBcc()
        Using lrc As New frmLRC, bcc As New frmBCC
            lrc.Show()
            bcc.Show()
            ' LRC negates the byte sum: 1 + 2 + 3 = 6 gives FA, and 80 + 80 = 0x100 keeps 00.
            Assert.Equal("FA", lrc.Calc({1, 2, 3}))
            Assert.Equal("00", lrc.Calc({&H80, &H80}))
            ' BCC is the XOR of all bytes: 1 xor 2 xor 3 = 0, and FF xor A5 = 5A.
            Assert.Equal("00", bcc.Calc({1, 2, 3}))
            Assert.Equal("5A", bcc.Calc({&HFF, &HA5}))
        End Using
    End Sub

    <Fact>
    Sub HexConversions()
        ' Tabs and spaces both separate pairs, and lower case is read.
        Assert.Equal({10, 255}, HexHelper.Hex2Buf("0a" & vbTab & " ff").Select(Function(b) CInt(b)))
        Assert.Equal("0A FF", HexHelper.Buf2Hex({10, 255}))
        ' A trailing unpaired digit is dropped, but a non-hex pair or a line break throws
        ' FormatException.
        Assert.Equal({&HAB}, HexHelper.Hex2Buf("ABC").Select(Function(b) CInt(b)))
        Assert.Throws(Of FormatException)(Function() HexHelper.Hex2Buf("ZZ"))
        Assert.Throws(Of FormatException)(Function() HexHelper.Hex2Buf("01" & vbCrLf))
        ' Text goes to bytes as UTF-8 and back.
        Assert.Equal("E4 BD A0", HexHelper.Str2Hex("你"))
        Assert.Equal("你", HexHelper.Hex2Str("E4 BD A0"))
        Assert.True("09afAF".All(Function(c) HexHelper.IsHexChar(c)))
        Assert.False(("gG /" & ChrW(8)).Any(Function(c) HexHelper.IsHexChar(c)))
    End Sub

    <Fact>
    Sub AutoUnitDividesAbove1024()
        ' Up to 1024 the count stays in bytes; above that it is divided, and 1048577 shows as "1
        ' Mb", so the one extra byte is lost to rounding.
        Assert.Equal("1024 Byte", Func.AutoUnit(1024))
        Assert.Equal("1.5 Kb", Func.AutoUnit(1536))
        Assert.Equal("1 Mb", Func.AutoUnit(1024 * 1024 + 1))
    End Sub

    <Fact>
    Sub ProjectChangedOnlyOnRealChanges()
        Dim prj As New Project
        prj.Baudrate = "115200"
        prj.Com = "COM1"
        prj.DataBit = ""
        prj.SendByHex = True
        ' None of these four assignments sets changed, while turning DisplayTime off does.
        Assert.False(prj.changed)
        prj.DisplayTime = False
        Assert.True(prj.changed)
    End Sub

    <Fact>
    Sub LogRewritesWithAndWithoutTimePrefix()
        Using rich As New RichTextBox
            Dim prj As New Project With {.DisplayTime = False}
            For Each m In {New Msg({&H68, &H69}), New Msg({&H6F, &H6B}) With {.IsRecv = False}}
                prj.Msgs.Add(m)
                RichHelper.AddLine(rich, prj, m)
            Next
            ' Each added line ends with a line break, hence the empty last element.
            Assert.Equal({"68 69", "6F 6B", ""}, rich.Lines)
            prj.DisplayHex = False
            RichHelper.ModifyMsg(rich, prj)
            Assert.Equal({"hi", "ok", ""}, rich.Lines)
            prj.DisplayTime = True
            RichHelper.ModifyTime(rich, prj)
            ' The prefix is the 22-character time stamp followed by R for received or T for sent,
            ' and ModifyTime adds it to lines already in the box.
            Assert.Matches("^\[\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d\d R\]hi$", rich.Lines(0))
            Assert.Matches("^\[.{22} T\]ok$", rich.Lines(1))
            prj.DisplayHex = True
            RichHelper.ModifyMsg(rich, prj)
            Assert.Matches("^\[.{22} T\]6F 6B$", rich.Lines(1))
            prj.DisplayTime = False
            RichHelper.ModifyTime(rich, prj)
            Assert.Equal({"68 69", "6F 6B", ""}, rich.Lines)
        End Using
    End Sub
End Class
