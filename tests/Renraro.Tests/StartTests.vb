''' <summary>
''' Starts the main window the way the program's start does, then checks its title and the serial
''' and display defaults it shows.
''' </summary>
Public Class StartTests
    <Fact>
    Sub MainWindowOpensWithDefaults()
        Dim f = StartForm1()
        Try
            ' The title comes from the entry assembly, Renraro.exe when started, the runner here.
            Assert.Equal(My.Application.Info.Title & " - 未命名", f.Text)
            ' Reading the attribute from Form1's own assembly checks the program's title without
            ' depending on which assembly started the run.
            Assert.Equal("Renraro", GetType(Form1).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyTitleAttribute), False).Cast(Of Reflection.AssemblyTitleAttribute).Single.Title)
            Assert.Equal("9600", f.cbxBaudrate.Text)
            Assert.Equal("8", f.cbxDataBits.Text)
            Assert.Equal("None", f.cbxParity.Text)
            Assert.Equal("One", f.cbxStopBits.Text)
            Assert.Equal("None", f.cbxHandshake.Text)
            Assert.True(f.cbxSendByHex.Checked AndAlso f.cbxDisplayHex.Checked AndAlso f.cbxDisplayTime.Checked)
        Finally
            Finish(f)
        End Try
    End Sub
End Class
