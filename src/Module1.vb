' Starts the application. It hooks UI-thread and app-domain unhandled-exception events to log
' files beside the executable, starts the updater on a background task, loads the shared CFG, then
' runs Form1, passing the command-line arguments when any are given.
Imports AutoUpdate

Module Module1
    Private updater As AutoUpdateHelper
    Public CFG As Config
    Sub Main(args() As String)
        AddHandler Application.ThreadException, AddressOf ThreadException
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf UnhandledException

        ' Runs on a thread-pool task, so the form opens without waiting for the updater.
        Task.Factory.StartNew(Sub()
                                  updater = New AutoUpdateHelper("https://updates.example/download/serialtool", "update.xml", 18000)
                                  Call updater.Start()
                              End Sub)

        Application.EnableVisualStyles()
        ' CFG is loaded before Form1 is created, so it is ready when form code runs.
        CFG = ConfigHelper.Load
        If args.Length = 0 Then
            Application.Run(New Form1())
        Else
            Application.Run(New Form1(args))
        End If

    End Sub

    Public Sub ThreadException(sender As Object, e As Threading.ThreadExceptionEventArgs)
        writelog("ThreadError.txt", e.Exception.ToString)
    End Sub
    Public Sub UnhandledException(sender As Object, e As UnhandledExceptionEventArgs)
        writelog("UnhandError.txt", e.IsTerminating.ToString & vbTab & e.ExceptionObject.ToString)
    End Sub

    Public Sub writelog(fn As String, s As String)
        Try
            ' Appends one timestamped line; if the write fails, the message is shown in a message
            ' box instead.
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\" & fn, Now.ToString & " - " & s & vbCrLf, True)
        Catch ex As Exception
            MsgBox(s)
        End Try
    End Sub

End Module
