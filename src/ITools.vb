''' <summary>
''' Contract for a tool that computes text from bytes, shows optional hex input, and exposes Text.
''' </summary>
Public Interface ITools
    Function Calc(ByVal buf() As Byte) As String
    Sub Show(Optional Hex As String = "")
    Property Text As String
End Interface
