' Computes a CRC of any width from 1 to 32 bits over hex-entered bytes, using either a preset
' parameter set or a hand-entered width, polynomial, initial value, output XOR and reflection
' flags. Choosing a preset fills and locks the parameter controls, while choosing an entry with an
' empty Value clears and unlocks them. Calc reads those controls and runs the bitwise engine Crc1.
' It then writes the hex result, copies it to the clipboard and reports any exception in lblState
' instead of letting it escape. Crc1 places the register in an 8-, 16- or 32-bit container
' according to the width, and the Reverse overloads mirror bits for reflected parameters.
Imports Renraro.HexHelper
Imports System.Text
Imports System.Runtime.InteropServices

Public Class frmCRC
    Implements ITools


    ''' <summary>
    ''' Each preset string holds six comma-separated fields in the order the selection handler reads
    ''' them: width, polynomial in hex, initial value in hex, output XOR in hex, then the refin and
    ''' refout flags as 1 or 0.
    ''' </summary>
    Dim lst = New List(Of CRCConfig) From {New CRCConfig("自定义"),
                                           New CRCConfig("4,03,00,00,1,1", "CRC-4/ITU   x4+x+1"),
                                           New CRCConfig("5,09,09,00,0,0", "CRC-5/EPC  x5+x3+1"),
                                           New CRCConfig("5,15,00,00,1,1", "CRC-5/ITU  x5+x4+x2+1"),
                                           New CRCConfig("5,05,1F,1F,1,1", "CRC-5/USB  x5+x2+1"),
                                           New CRCConfig("6,03,00,00,1,1", "CRC-6/ITU  x6+x+1"),
                                            New CRCConfig("7,09,00,00,0,0", "CRC-7/MMC  x7+x3+1"),
                                           New CRCConfig("8,07,00,00,0,0", "CRC-8    x8+x2+x+1"),
                                           New CRCConfig("8,07,00,55,0,0", "CRC-8/ITU  x8+x2+x+1"),
                                           New CRCConfig("8,07,FF,00,1,1", "CRC-8/ROHC x8+x2+x+1"),
                                           New CRCConfig("8,31,00,00,1,1", "CRC-8/MAXIM    x8+x5+x4+1"),
                                           New CRCConfig("16,8005,0000,0000,1,1", "CRC-16/IBM  x16+x15+x2+1"),
                                           New CRCConfig("16,8005,0000,FFFF,1,1", "CRC-16/MAXIM    x16+x15+x2+1"),
                                           New CRCConfig("16,8005,FFFF,FFFF,1,1", "CRC-16/USB  x16+x15+x2+1"),
                                           New CRCConfig("16,8005,FFFF,0000,1,1", "CRC-16/MODBUS   x16+x15+x2+1"),
                                           New CRCConfig("16,1021,0000,0000,1,1", "CRC-16/CCITT    x16+x12+x5+1"),
                                           New CRCConfig("16,1021,FFFF,0000,0,0", "CRC-16/CCITT-False  x16+x12+x5+1"),
                                           New CRCConfig("16,1021,FFFF,FFFF,1,1", "CRC-16/X25  x16+x12+x5+1"),
                                           New CRCConfig("16,1021,0000,0000,0,0", "CRC-16/XMODEM   x16+x12+x5+1"),
                                           New CRCConfig("16,3D65,0000,FFFF,1,1", "CRC-16/DNP  x16+x13+x12+x11+x10+x8+x6+x5+x2+1"),
                                           New CRCConfig("32,04C11DB7,FFFFFFFF,FFFFFFFF,1,1", "CRC-32    x32+x26+x23+x22+x16+x12+x11+x10+x8+x7+x5+x4+x2+x+1"),
                                           New CRCConfig("32,04C11DB7,FFFFFFFF,00000000,0,0", "CRC-32/MPEG-2 x32+x26+x23+x22+x16+x12+x11+x10+x8+x7+x5+x4+x2+x+1")}

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Forwards to the form caption so the ITools interface exposes the window title.
    ''' </summary>
    Public Overrides Property Text As String Implements ITools.Text
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = value
        End Set
    End Property

    Public Shadows Sub Show(Optional ByVal Hex As String = "") Implements ITools.Show
        ' The data is set before the form is shown so that the simulated click below finds it in
        ' txtData.
        txtData.Text = Hex
        MyBase.Show()
        ' The calculation runs automatically only when hex was passed in, so an empty call just
        ' opens the form.
        If Not String.IsNullOrEmpty(txtData.Text) Then
            btnCalc.PerformClick()
        End If
    End Sub


    ''' <summary>
    '''  计算并返回十六进制字符串
    ''' </summary>
    ''' <returns></returns>
    Public Function Calc(buf As Byte()) As String Implements ITools.Calc
        lblState.Visible = False
        txtResult.Text = ""
        Try

            ' Val yields 0 for non-numeric text instead of throwing.
            Dim crcWidth = CInt(Val(cbxWidth.Text))
            Dim poly As UInt32 = 0
            ' A blank field counts as zero. Non-hex text, or a value too large for 32 bits, makes
            ' Convert.ToUInt32 throw, and the Catch below turns that into a message in lblState.
            If Not String.IsNullOrEmpty(txtPoly.Text.Trim) Then
                poly = Convert.ToUInt32(txtPoly.Text, 16)
            End If

            Dim init As UInt32 = 0
            If Not String.IsNullOrEmpty(txtInit.Text.Trim) Then
                init = Convert.ToUInt32(txtInit.Text, 16)
            End If

            Dim xorOut As UInt32 = 0
            If Not String.IsNullOrEmpty(txtXorOut.Text.Trim) Then
                xorOut = Convert.ToUInt32(txtXorOut.Text, 16)
            End If
            Dim ret = Crc1(buf, init, poly, crcWidth, xorOut, cbxRefin.Checked, cbxRefout.Checked)

            txtResult.Text = Buf2Hex(ret)
            ' On success the result is also placed on the clipboard, and the status label says so.
            My.Computer.Clipboard.SetText(txtResult.Text)
            lblState.Visible = True
            lblState.Text = "   已复制到剪贴板"
        Catch ex As Exception
            lblState.Text = "   " & ex.Message
            lblState.Visible = True
        End Try
        ' A failure before the result is set leaves the box empty, and that is what gets returned.
        Return txtResult.Text
    End Function

    Private Sub btnCalc_Click(sender As System.Object, e As System.EventArgs) Handles btnCalc.Click
        ' Blank input is rejected here with a prompt, so Calc is only reached with some text.
        If String.IsNullOrEmpty(txtData.Text.Trim) Then
            lblState.Text = "   请先输入数据!"
            lblState.Visible = True
            txtData.Focus()
            Exit Sub
        End If
        Calc(Hex2Buf(txtData.Text))
    End Sub

    Private Sub frmCRC8_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Widths are added as strings so that the preset's first field, such as "8", is found by
        ' IndexOf at index 7.
        For i = 1 To 32
            cbxWidth.Items.Add(i.ToString)
        Next
        cbxName.Items.AddRange(lst.toarray)
        ' Setting the index raises SelectedIndexChanged, so the parameter controls are initialised
        ' from the first entry as soon as the form loads.
        cbxName.SelectedIndex = 0
    End Sub

    Private Sub cbxName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbxName.SelectedIndexChanged
        ' The index is -1 when nothing is selected, and there is no config to apply then.
        If cbxName.SelectedIndex <= -1 Then Exit Sub
        Dim selConfig = CType(cbxName.SelectedItem, CRCConfig)
        ' An empty Value marks the custom entry. Its fields are reset to width 1 and blank
        ' parameters, and left editable.
        If String.IsNullOrEmpty(selConfig.Value) Then
            cbxWidth.Enabled = True
            cbxWidth.SelectedIndex = 0
            txtPoly.Enabled = True
            txtPoly.Text = ""
            txtInit.Enabled = True
            txtInit.Text = ""
            txtXorOut.Enabled = True
            txtXorOut.Text = ""
            cbxRefin.Enabled = True
            cbxRefin.Checked = False
            cbxRefout.Enabled = True
            cbxRefout.Checked = False
        Else
            cbxWidth.Enabled = False
            txtPoly.Enabled = False
            txtInit.Enabled = False
            txtXorOut.Enabled = False
            cbxRefin.Enabled = False
            cbxRefout.Enabled = False

            Dim paramList = selConfig.Value.Split(New String() {","}, StringSplitOptions.RemoveEmptyEntries)
            ' Every preset width lies between 1 and 32, so this lookup matches one of the items
            ' added at load.
            cbxWidth.SelectedIndex = cbxWidth.Items.IndexOf(paramList(0))
            txtPoly.Text = paramList(1)
            txtInit.Text = paramList(2)
            txtXorOut.Text = paramList(3)
            ' The string conversion turns "1" into True and "0" into False.
            cbxRefin.Checked = CType(paramList(4), Boolean)
            cbxRefout.Checked = CType(paramList(5), Boolean)
        End If
    End Sub


    ''' <summary>
    ''' 翻转8位数据
    ''' </summary>
    ''' <param name="v"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Reverse(ByVal v As Byte) As Byte
        ' Swaps adjacent bits, then bit pairs, then nibbles. For example, 0x01 becomes 0x02, then
        ' 0x08, then 0x80, and 0x31 becomes 0x8C.
        v = CType(((v >> 1) And &H55) Or (v And &H55) << 1, Byte)
        v = CType(((v >> 2) And &H33) Or (v And &H33) << 2, Byte)
        v = CType(((v >> 4) And &HF) Or (v And &HF) << 4, Byte)
        Return v
    End Function

    ''' <summary>
    ''' 翻转16位数据
    ''' </summary>
    ''' <param name="v"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Reverse(ByVal v As UInt16) As UInt16
        ' The same swap ladder as the byte version with one more step for the bytes, so 0x8005
        ' becomes 0xA001.
        v = CType(((v >> 1) And &H5555) Or (v And &H5555) << 1, UInt16)
        v = CType(((v >> 2) And &H3333) Or (v And &H3333) << 2, UInt16)
        v = CType(((v >> 4) And &HF0F) Or (v And &HF0F) << 4, UInt16)
        v = CType(((v >> 8) And &HFF00FF) Or (v And &HFF00FF) << 8, UInt16)
        Return v
    End Function

    ''' <summary>
    ''' 翻转32位数据
    ''' </summary>
    ''' <param name="v"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Reverse(ByVal v As UInt32) As UInt32
        ' A final half-word swap completes the mirror, so 0x04C11DB7 becomes 0xEDB88320.
        v = (v >> 1 And &H55555555) Or (v And &H55555555) << 1
        v = (v >> 2 And &H33333333) Or (v And &H33333333) << 2
        v = (v >> 4 And &HF0F0F0F) Or (v And &HF0F0F0F) << 4
        v = (v >> 8 And &HFF00FF) Or (v And &HFF00FF) << 8
        v = (v >> 16) Or (v << 16)
        Return v
    End Function

    Public Function Crc1(ByVal buffer As Byte(), ByVal InitialValue As UInt32, ByVal poly As UInt32, ByVal Width As Integer, ByVal XorOut As UInt32, ByVal refin As Boolean, ByVal refout As Boolean) As Byte()
        Dim crc As UInt32 = 0
        ' A null or empty buffer gives Nothing instead of a checksum.
        If buffer Is Nothing OrElse buffer.Length = 0 Then Return Nothing
        ' The mask marks the top bit of the container, and only the non-reflected loop tests it.
        Dim mask As UInt32 = &H80
        If Width <= 8 Then
            If refin Then
                ' For reflected CRCs the polynomial is mirrored and shifted down to the width. (8
                ' - Width) And 7 is evaluated first, so CRC-4/ITU turns 0x03 into 0xC0 and then
                ' into 0x0C.
                poly = Reverse(CType(poly, Byte)) >> (8 - Width And &H7)
                crc = InitialValue And &HFF
            Else
                ' For non-reflected CRCs the polynomial and initial value are aligned to the
                ' container's top bit. For CRC-5/EPC both 0x09 values shift left by 3 to become
                ' 0x48.
                poly = (poly And &HFF) << (8 - Width)
                crc = (InitialValue And &HFF) << (8 - Width)
                mask = &H80
            End If
        ElseIf Width <= 16 Then
            If refin Then
                poly = Reverse(CType(poly, UInt16)) >> (16 - Width And &HF)
                crc = InitialValue And &HFFFF
            Else
                poly = (poly And &HFFFF) << (16 - Width)
                crc = (InitialValue And &HFFFF) << (16 - Width)
                mask = &H8000
            End If
        Else
            If refin Then
                poly = Reverse(poly) >> (32 - Width)
                crc = InitialValue And &HFFFFFFFFUI
            Else
                poly = (poly And &HFFFFFFFFUI) << (32 - Width)
                crc = (InitialValue And &HFFFFFFFFUI) << (32 - Width)
                mask = &H80000000UI
            End If
        End If

        For index = 0 To buffer.Length - 1

            If refin Then
                ' In the reflected form each byte enters the low end of the register, which then
                ' shifts right.
                crc = crc Xor buffer(index)
            Else
                If Width <= 8 Then
                    crc = crc Xor buffer(index)
                ElseIf Width <= 16 Then
                    ' In the non-reflected form each byte is XORed into the top byte of the
                    ' container, so at width 16 it is shifted up by 8.
                    crc = crc Xor (CType(buffer(index), UInt16) << 8)
                Else
                    crc = crc Xor (CUInt(buffer(index)) << 24)
                End If
            End If
            For i = 0 To 7
                If refin Then
                    ' One step per data bit. When the bit about to leave on the right is set, the
                    ' polynomial is applied after the shift.
                    If (crc And &H1) > 0 Then
                        crc = (crc >> 1) Xor poly
                    Else
                        crc = crc >> 1
                    End If
                Else
                    ' Left shifts can push bits above the container inside the UInt32. Those bits
                    ' never move back down, and the final masking below removes them.
                    If (crc And mask) > 0 Then
                        crc = (crc << 1) Xor poly
                    Else
                        crc = crc << 1
                    End If

                End If
            Next
        Next

        ' The non-reflected result is masked to the container and shifted down to the width, for
        ' example by 3 for CRC-5/EPC. The reflected register is mirrored across the whole
        ' container.
        If Width <= 8 Then
            If Not refin Then
                crc = (crc And &HFF) >> (8 - Width)
            Else
                crc = Reverse(CType(crc And &HFF, Byte))
            End If
        ElseIf Width <= 16 Then
            If Not refin Then
                crc = (crc And &HFFFF) >> (16 - Width)
            Else
                crc = Reverse(CType(crc And &HFFFF, UInt16))
            End If
        Else
            If Not refin Then
                crc = (crc And &HFFFFFFFFUI) >> (32 - Width)
            Else
                crc = Reverse(crc And &HFFFFFFFFUI)
            End If
        End If

        If Width <= 8 Then
            Dim result As Byte = crc And &HFF
            ' With refin and refout both set, this second mirror cancels the one above and leaves
            ' the reflected register unchanged. The output XOR is applied after any mirroring.
            If refout Then result = Reverse(result)
            If XorOut <> 0 Then result = result Xor (XorOut And &HFF)
            Return New Byte() {result}
        ElseIf Width <= 16 Then
            Dim result As UInt16 = crc And &HFFFF
            If refout Then result = Reverse(result)
            If XorOut <> 0 Then result = result Xor (XorOut And &HFFFF)
            ' BitConverter follows the machine's byte order. On little-endian machines the
            ' reversal puts the most significant byte first, so 0xABCD becomes AB CD.
            Dim tmp = BitConverter.GetBytes(CType(result And &HFFFF, UInt16))
            Array.Reverse(tmp)
            Return tmp
        Else
            ' Widths from 17 to 32 always return four bytes, just as widths from 9 to 16 return
            ' two and smaller widths return one.
            Dim result As UInt32 = crc And &HFFFFFFFFUI
            If refout Then result = Reverse(result)
            If XorOut <> 0 Then result = result Xor (XorOut And &HFFFFFFFFUI)
            Dim tmp = BitConverter.GetBytes(result And &HFFFFFFFFUI)
            Array.Reverse(tmp)
            Return tmp
        End If

    End Function

End Class
