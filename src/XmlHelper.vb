' Generic XML round trip for project files. XmlSerializer writes indented CRLF text with no
' declaration and no namespace attributes. XmlDeserialize returns Nothing for empty input or any
' parse or deserialization error, so callers must check the result.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization

Public Class XmlHelper
    Public Shared Function XmlSerializer(Of T)(OBJ As T) As String
        Dim sb As New StringBuilder
        Dim xs As New XmlSerializer(GetType(T))
        Dim xmlst As New XmlWriterSettings()
        xmlst.Indent = True
        xmlst.IndentChars = "    "
        xmlst.NewLineChars = vbCrLf
        xmlst.Encoding = Encoding.UTF8
        ' With the declaration omitted and output going to a StringBuilder, the Encoding setting
        ' leaves no trace in the text; the file encoding is chosen by whoever writes the string.
        xmlst.OmitXmlDeclaration = True
        Using xw As XmlWriter = XmlWriter.Create(sb, xmlst)
            Dim xn As New XmlSerializerNamespaces()
            ' The empty prefix and namespace pair stops the serializer from adding xmlns:xsi and
            ' xmlns:xsd to the root element.
            xn.Add(String.Empty, String.Empty)
            xs.Serialize(xw, OBJ, xn)
            xw.Close()
        End Using
        Return sb.ToString()
    End Function

    Public Shared Function XmlDeserialize(Of T)(XML As String) As T
        If String.IsNullOrEmpty(XML) Then Return Nothing
        Try
            Using sr As New StringReader(XML)
                Dim xstn As New XmlReaderSettings
                Using xr As XmlReader = XmlReader.Create(sr, xstn)
                    Dim xs As New XmlSerializer(GetType(T))
                    Return CType(xs.Deserialize(xr), T)
                End Using
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
