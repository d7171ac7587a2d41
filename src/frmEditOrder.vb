''' <summary>
''' Names and edits a saved command. The content is shown in the current send mode, and on OK
''' txtCt holds it as hex text, the form an Order keeps.
''' </summary>
Public Class frmEditOrder

    Private SendByHex As Boolean

    Public Sub New(ByVal sendByHex As Boolean, ByVal ct As String)
        InitializeComponent()
        Me.SendByHex = sendByHex
        Me.txtCt.Text = ct
    End Sub

    Public Sub New(ByVal sendByHex As Boolean, ByVal od As Order)
        Me.New(sendByHex, If(sendByHex, od.Ct, HexHelper.Hex2Str(od.Ct)))
        Me.txtName.Text = od.Name
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not Me.SendByHex Then
            Me.txtCt.Text = HexHelper.Str2Hex(Me.txtCt.Text)
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
