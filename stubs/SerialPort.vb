' Stand-in for the two members of System.IO.Ports.SerialPort that Mono lacks: setting
' ReceivedBytesThreshold throws NotImplementedException there, and DataReceived is never raised.
' Form1's New SerialPort takes this class before the imported one. ReceivedBytesThreshold is kept
' as a plain value, and DataReceived is raised from a background poll whenever bytes wait while
' the port is open. All else is Mono's own SerialPort.
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading

Public Class SerialPort
    Inherits System.IO.Ports.SerialPort

    Public Shadows Property ReceivedBytesThreshold As Integer = 1

    Public Shadows Event DataReceived As SerialDataReceivedEventHandler

    Public Shadows Sub Open()
        MyBase.Open()
        Dim t As New Thread(AddressOf Poll) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Poll()
        Dim e = CType(Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Object() {SerialData.Chars}, Nothing), SerialDataReceivedEventArgs)
        Try
            While IsOpen
                If BytesToRead > 0 Then RaiseEvent DataReceived(Me, e)
                Thread.Sleep(10)
            End While
        Catch ex As Exception
            ' The port was closed between the checks.
        End Try
    End Sub
End Class
