''' <summary>
''' A saved command. Ct holds its bytes as hex text, such as "01 03 00 00".
''' </summary>
Public Class Order
    Public Property Name As String
    Public Property Ct As String
    Public Property Remark As String
End Class
