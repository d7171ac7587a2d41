' Helpers that format byte counts with a size unit and list serial ports, pairing each port name
' with its device friendly name from ComHardInfo.
Imports System.Collections.Generic

Public Class Func

    Private Shared Unit = {" Byte", " Kb", " Mb", " Gb", " Tb"}

    Public Shared Function AutoUnit(Num As Double) As String
        Dim i = 0
        ' The value is divided while it is strictly above 1024: 1536 becomes "1.5 Kb", but exactly
        ' 1024 stays "1024 Byte".
        While Num > 1024
            Num /= 1024
            i += 1
        End While
        Return Num.ToString("0.##") & Unit(i)
    End Function

    Public Shared Function GetPorts() As PortInfo()
        Dim ports As List(Of PortInfo) = New List(Of PortInfo)
        For Each port As String In My.Computer.Ports.SerialPortNames
            Dim pt As PortInfo = New PortInfo()
            pt.Name = port
            pt.FriendlyName = ComHardInfo.get_com_name(port)
            ports.Add(pt)
        Next
        Return ports.ToArray
    End Function

End Class
