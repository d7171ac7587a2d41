''' <summary>
''' One message in the log: its bytes, when it was made, and whether it was received or sent.
''' </summary>
Public Class Msg
    Public Property Buf As Byte()
    Public Property Tm As DateTime
    Public Property IsRecv As Boolean = True

    ''' <summary>
    ''' For XmlSerializer, which reads the messages of a saved project.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal buf As Byte())
        Me.Buf = buf
        Me.Tm = Now
    End Sub
End Class
