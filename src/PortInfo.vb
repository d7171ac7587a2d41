''' <summary>
''' One serial port in the port list: its name as the system gives it and its friendly name.
''' </summary>
Public Class PortInfo
    Public Property Name As String
    Public Property FriendlyName As String

    Public Overrides Function ToString() As String
        Return If(String.IsNullOrEmpty(FriendlyName), Name, FriendlyName)
    End Function
End Class
