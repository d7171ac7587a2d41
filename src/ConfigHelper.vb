''' <summary>
''' Reads and writes the shared Config as XML in config.xml beside the executable. Load returns a
''' default Config when the file is missing or any read or parse step throws; Save overwrites the
''' file and returns True, or False on any failure.
''' </summary>
Public Class ConfigHelper
    Public Shared Function Load() As Config
        Dim f_Cfg As String
        f_Cfg = Application.StartupPath & "\config.xml"
        Try
            If My.Computer.FileSystem.FileExists(f_Cfg) Then
                Return XmlHelper.XmlDeserialize(Of Config)(My.Computer.FileSystem.ReadAllText(f_Cfg))
            End If
        Catch ex As Exception
        End Try
        Return New Config
    End Function

    Friend Shared Function Save(ByVal config As Config) As Boolean
        Try
            Dim f_Cfg As String
            f_Cfg = Application.StartupPath & "\config.xml"
            Call My.Computer.FileSystem.WriteAllText(f_Cfg, XmlHelper.XmlSerializer(Of Config)(config), False)
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function
End Class
