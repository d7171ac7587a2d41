' Returns the PritevioComProject folder under the user's Documents folder and creates it if it is
' missing. Creation errors are swallowed, so the path is returned even when the folder could not
' be made.
Imports System.IO

Imports System.Xml.Serialization

Public Class PathHelper

    Public Shared Function GetDefaultFolder() As String
        Dim MyDocFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dim PritevioComProject = Path.Combine(MyDocFolder, "PritevioComProject")
        Try
            If Not My.Computer.FileSystem.DirectoryExists(PritevioComProject) Then
                My.Computer.FileSystem.CreateDirectory(PritevioComProject)
            End If
        Catch ex As Exception

        End Try
        Return PritevioComProject
    End Function

End Class
