' Loads and saves Project objects as XML text through XmlHelper and keeps a list of the ten most
' recently used project paths. A load and a successful save both move their path to the top of
' that list.
Imports System.Collections.Generic
Imports System.Text
Imports System.IO

Imports System.Xml.Serialization

Public Class ProjectHelper

    Public Shared Function Load(fn) As Project
        ' XmlDeserialize returns Nothing for empty or unreadable XML, so the assignments below
        ' then throw; Load catches nothing, so read and parse errors reach the caller.
        Dim prj As Project = XmlHelper.XmlDeserialize(Of Project)(My.Computer.FileSystem.ReadAllText(fn))
        ' The changed flag and the send and receive counters are reset whatever the file held, so
        ' a freshly loaded project starts clean.
        prj.changed = False
        prj.SendNum = 0
        prj.RecvNum = 0
        prj.fn = fn
        SaveHistory(fn)
        Return prj
    End Function

    Friend Shared Function Save(currPrj As Project, fn As String) As Boolean
        Try
            My.Computer.FileSystem.WriteAllText(fn, XmlHelper.XmlSerializer(Of Project)(currPrj), False)
            currPrj.changed = False
            SaveHistory(fn)
            Return True
        Catch ex As Exception
            ' A failed write shows the exception text in a dialog and returns False, leaving
            ' changed as it was.
            MessageBox.Show("保存项目失败!" & vbCrLf & ex.Message, "提示", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Return False
    End Function

    Public Shared Sub SaveHistory(file As String)
        Try
            ' history.log sits beside the executable and holds one path per CRLF-separated line in
            ' UTF-8.
            Dim History As String = Application.StartupPath & "\history.log"
            Dim HistoryList As List(Of String) = New List(Of String)
            If My.Computer.FileSystem.FileExists(History) Then
                Dim txt = My.Computer.FileSystem.ReadAllText(History, Encoding.UTF8)
                Dim lines = txt.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                HistoryList.AddRange(lines)
            End If
            ' Remove followed by Insert moves an existing path to the front without duplicating
            ' it; the comparison is case-sensitive.
            HistoryList.Remove(file)
            HistoryList.Insert(0, file)
            If HistoryList.Count > 10 Then
                HistoryList.RemoveRange(10, HistoryList.Count - 10)
            End If
            My.Computer.FileSystem.WriteAllText(History, String.Join(vbCrLf, HistoryList), False, Encoding.UTF8)
        Catch ex As Exception

        End Try

    End Sub
End Class
