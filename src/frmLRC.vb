''' <summary>
''' Computes an LRC over bytes parsed from hex text. Show loads the text and triggers the button
''' click, whose handler converts the hex with HexHelper.Hex2Buf and passes the bytes to Calc; Calc
''' shows the result, copies it and reveals the state label.
''' </summary>
Public Class frmLRC
    Implements Renraro.ITools

    Public Overrides Property Text() As String Implements ITools.Text
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = value
        End Set
    End Property

    Overloads Sub Show(Optional Hex As String = "") Implements ITools.Show
        txtData.Text = Hex
        MyBase.Show()
        If Not String.IsNullOrEmpty(txtData.Text) Then
            btnCalc.PerformClick()
        End If
    End Sub


    Function Calc(buf() As Byte) As String Implements ITools.Calc
        lblState.Visible = False
        ' A UInteger sum holds totals above 255, and only its low byte is used below.
        Dim lrc As UInteger
        Try
            For i = 0 To buf.Length - 1
                lrc += buf(i)
            Next
            ' The result is the two's complement of the sum's low byte: bytes 01 02 03 sum to 6,
            ' 06 Xor FF = F9, plus 1 gives FA; a zero sum gives 100 And FF = 00.
            txtResult.Text = String.Format("{0:X2}", (((lrc And &HFF) Xor &HFF) + 1) And &HFF)
            My.Computer.Clipboard.SetText(txtResult.Text)
            lblState.Visible = True
        Catch ex As Exception
        End Try
        Return txtResult.Text
    End Function

    Private Sub btnCalc_Click(sender As Object, e As EventArgs) Handles btnCalc.Click
        Calc(HexHelper.Hex2Buf(txtData.Text))
    End Sub

End Class
