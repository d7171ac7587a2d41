' Stand-in for the AutoUpdate library, which can't be had here: just the members that Module1
' calls. Start fetches <address>/<file name> over HTTPS, reads the version that the XML holds
' (<update><Version>1.2.0.0</Version></update>) and, where it is newer than the running
' program's, tells the user in a message box. Where the server can't be reached or the file
' can't be read it does nothing.
Imports System.IO
Imports System.Net

Namespace Global.AutoUpdate
    Public Class AutoUpdateHelper
        Private ReadOnly Address As String
        Private ReadOnly FileName As String
        Private ReadOnly Timeout As Integer

        ''' <summary>
        ''' Timeout is in milliseconds.
        ''' </summary>
        Public Sub New(ByVal address As String, ByVal fileName As String, ByVal timeout As Integer)
            Me.Address = address
            Me.FileName = fileName
            Me.Timeout = timeout
        End Sub

        Public Sub Start()
            Try
                Dim req As WebRequest = WebRequest.Create(Address.TrimEnd("/"c) & "/" & FileName)
                req.Timeout = Timeout
                Dim xml As String
                Using resp As WebResponse = req.GetResponse(), sr As New StreamReader(resp.GetResponseStream())
                    xml = sr.ReadToEnd()
                End Using
                Dim newVersion As New Version(XDocument.Parse(xml).Descendants("Version").First().Value.Trim())
                If newVersion > Reflection.Assembly.GetEntryAssembly().GetName().Version Then
                    MessageBox.Show(String.Format("发现新版本 {0}，请到 {1} 下载。", newVersion, Address), "更新", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
            End Try
        End Sub
    End Class
End Namespace
