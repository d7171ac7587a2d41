''' <summary>
''' Pairs a display name with a value; ToString returns Name, and the two-argument constructor takes
''' the value first.
''' </summary>
Public Class CRCConfig
    Property Name As String
    Property Value As String

    Sub New()
    End Sub

    Sub New(ByVal n As String)
        Name = n
    End Sub

    Sub New(ByVal v As String, ByVal n As String)
        Name = n
        Value = v
    End Sub

    Public Overrides Function ToString() As String
        Return Name
    End Function

End Class
