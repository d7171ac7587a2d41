''' <summary>
''' Computes an XOR checksum over bytes parsed from hex text. Show loads the text and triggers the
''' button click, whose handler converts the hex with HexHelper.Hex2Buf and passes the bytes to
''' Calc, which fills and copies the result.
''' </summary>
Public Class frmBCC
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
        Try
            ' Starting at 0 means an empty buffer yields "00"; for 01 02 03, 01 Xor 02 = 03 and 03
            ' Xor 03 = 00.
            Dim bcc As Byte = 0
            For i = 0 To buf.Length - 1
                bcc = bcc Xor buf(i)
            Next
            txtResult.Text = String.Format("{0:X2}", bcc)
            My.Computer.Clipboard.SetText(txtResult.Text)
            lblState.Visible = True
        Catch ex As Exception
        End Try
        ' If anything throws, the label stays hidden and whatever the result box already holds is
        ' returned.
        Return txtResult.Text
    End Function

    Private Sub btnCalc_Click(sender As Object, e As EventArgs) Handles btnCalc.Click
        Calc(HexHelper.Hex2Buf(txtData.Text))
    End Sub

End Class
