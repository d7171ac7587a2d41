''' <summary>
''' Converts between text, bytes and hexadecimal strings, using UTF-8 for text. Buf2Hex writes each
''' byte as two uppercase digits with single spaces between them, so bytes 10 and 255 give "0A FF".
''' Hex2Buf first strips spaces and tabs, then reads digit pairs: an odd trailing digit is dropped
''' ("A1B" gives one byte), and a pair that is not hex makes Convert.ToByte throw. IsHexChar accepts
''' only 0-9, A-F and a-f.
''' </summary>
Public Class HexHelper

    Public Shared Function Hex2Str(ByVal hex As String) As String
        Return System.Text.Encoding.UTF8.GetString(Hex2Buf(hex))
    End Function

    Public Shared Function Hex2Buf(ByVal hex As String) As Byte()
        hex = hex.Replace(" ", "")
        hex = hex.Replace(vbTab, "")
        Dim list As List(Of Byte) = New List(Of Byte)
        For i As Integer = 0 To hex.Length - 2 Step 2
            list.Add(Convert.ToByte(hex.Substring(i, 2), 16))
        Next
        Return list.ToArray()
    End Function

    Friend Shared Function Str2Hex(text As String) As String
        Return Buf2Hex(System.Text.Encoding.UTF8.GetBytes(text))
    End Function

    Public Shared Function Buf2Hex(ByVal buf As Byte()) As String
        Dim s As System.Text.StringBuilder = New System.Text.StringBuilder
        For i As Integer = 0 To buf.Length - 1
            s.Append(String.Format("{0:X2} ", buf(i)))
        Next
        Return s.ToString().Trim()
    End Function

    Friend Shared Function Buf2String(buf As Byte()) As String
        Return System.Text.Encoding.UTF8.GetString(buf)
    End Function

    Friend Shared Function Str2Buf(text As String) As Byte()
        Return System.Text.Encoding.UTF8.GetBytes(text)
    End Function

    Friend Shared Function IsHexChar(keyChar As Char) As Boolean
        Dim na As Integer
        na = Asc(keyChar)
        If na >= Asc("0"c) AndAlso na <= Asc("9"c) Then Return True
        If na >= Asc("A"c) AndAlso na <= Asc("F"c) Then Return True
        If na >= Asc("a"c) AndAlso na <= Asc("f"c) Then Return True
        Return False
    End Function
End Class
