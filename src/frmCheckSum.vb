''' <summary>
''' Tool window that computes an additive checksum of bytes entered as hex and shows the result as
''' hex. Show fills the input and clicks btnCalc, whose handler parses the text with
''' HexHelper.Hex2Buf and passes the bytes to Calc. Calc sizes the result by the sum: one byte up to
''' FF, then 2, 4 or 8 bytes. cbxQF inverts the bits, rbtBig reverses the byte order, and the result
''' is copied to the clipboard.
''' </summary>
Public Class frmCheckSum
    Implements ITools

    Public Overrides Property Text As String Implements ITools.Text
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = value
        End Set
    End Property

    Public Overloads Sub Show(Optional Hex As String = "") Implements ITools.Show
        Me.txtData.Text = Hex
        MyBase.Show()
        ' The calculation runs automatically only when hex text was passed in.
        If Not String.IsNullOrEmpty(txtData.Text) Then
            btnCalc.PerformClick()
        End If
    End Sub

    Public Function Calc(ByVal buf() As Byte) As String Implements ITools.Calc
        lblState.Visible = False
        Try
            Dim sum As ULong = 0
            For i = 0 To buf.Length - 1
                sum += buf(i)
                ' Without cbxJW the sum keeps only its low 8 bits at each step, so FF plus 02
                ' gives 01; with it checked, the full sum 101 is kept and produces a two-byte
                ' result.
                If Not cbxJW.Checked Then
                    sum = sum And &HFF
                End If
            Next
            If sum <= &HFF Then
                Dim r As Byte = 0
                If cbxQF.Checked Then
                    ' Not inverts all eight bits: a sum of 01 becomes FE.
                    r = Not CByte(sum)
                Else
                    r = CByte(sum)
                End If
                txtResult.Text = String.Format("{0:X2}", r)
            ElseIf sum <= &HFFFFUL Then
                Dim r As UInt16 = 0
                If cbxQF.Checked Then
                    r = Not CUShort(sum)
                Else
                    r = CUShort(sum)
                End If
                ' BitConverter returns the bytes in machine order, so on a little-endian machine
                ' 0x0123 yields 23 01, and the reversal gives 01 23.
                buf = BitConverter.GetBytes(r)
                If rbtBig.Checked Then
                    Array.Reverse(buf)
                End If
                txtResult.Text = HexHelper.Buf2Hex(buf)
            ElseIf sum <= &HFFFFFFFFUI Then
                Dim r As UInt32 = 0
                If cbxQF.Checked Then
                    r = Not CUInt(sum)
                Else
                    r = CUInt(sum)
                End If
                buf = BitConverter.GetBytes(r)
                If rbtBig.Checked Then
                    Array.Reverse(buf)
                End If
                txtResult.Text = HexHelper.Buf2Hex(buf)
            Else
                Dim r As ULong = 0
                If cbxQF.Checked Then
                    r = Not sum
                Else
                    r = sum
                End If
                buf = BitConverter.GetBytes(r)
                If rbtBig.Checked Then
                    Array.Reverse(buf)
                End If
                txtResult.Text = HexHelper.Buf2Hex(buf)
            End If
            ' The clipboard copy and lblState only happen when no exception occurs; errors are
            ' swallowed, and txtResult then keeps its previous text, which is what Calc returns.
            My.Computer.Clipboard.SetText(txtResult.Text)
            lblState.Visible = True
        Catch ex As Exception

        End Try
        Return txtResult.Text
    End Function

    Private Sub btnCalc_Click(sender As Object, e As EventArgs) Handles btnCalc.Click
        Calc(HexHelper.Hex2Buf(Me.txtData.Text))
    End Sub
End Class
