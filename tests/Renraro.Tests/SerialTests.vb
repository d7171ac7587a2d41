Imports System.IO.Ports

''' <summary>
''' The port list, open and close, send, receive, display and loop send, with the device stand-in
''' of stubs/serial-device.sh running: Form1's port is /dev/ttyUSB0, and the device's side is read
''' and written here.
''' </summary>
Public Class SerialTests
    Implements IDisposable

    Private ReadOnly f As Form1 = StartForm1()
    ''' <summary>
    ''' The device's end of the link, opened by the test itself; reads give up after three seconds.
    ''' </summary>
    Private ReadOnly dev As New System.IO.Ports.SerialPort(Device) With {.ReadTimeout = 3000}

    Public Sub New()
        dev.Open()
        ' Discarding leftover input keeps bytes from an earlier test out of this test's reads.
        dev.DiscardInBuffer()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish(f)
        dev.Close()
    End Sub

    Private Sub SelectPort()
        ' The list is rebuilt before the port is picked by its system name, since its shown text
        ' is the friendly name.
        f.RefreshComPort()
        f.cbxCom.SelectedItem = f.cbxCom.Items.Cast(Of PortInfo).First(Function(p) p.Name = Port)
    End Sub

    Private Function ReadDevice(n As Integer) As String
        ' Waits up to three seconds for n bytes, then reads everything waiting, which can be more
        ' than n.
        WaitFor(Function() dev.BytesToRead >= n, 3000)
        Dim buf(dev.BytesToRead - 1) As Byte
        dev.Read(buf, 0, buf.Length)
        Return HexHelper.Buf2Hex(buf)
    End Function

    Private Function Send(text As String) As String
        f.txtSend.Text = text
        f.btnSend.PerformClick()
        Return ReadDevice(1)
    End Function

    <Fact>
    Sub PortListShowsFriendlyNameAndSettings()
        SelectPort()
        Dim pt = CType(f.cbxCom.SelectedItem, PortInfo)
        ' The friendly name is a pseudo-terminal followed by the port name in brackets.
        Assert.Matches("^/dev/pts/\d+ \(/dev/ttyUSB0\)$", pt.ToString)
        ' The status bar shows the port, baud rate, data bits, stop bits and parity.
        Assert.Equal("/dev/ttyUSB0 9600,8,One,None", f.tslCom.Text)
    End Sub

    <Fact>
    Sub OpenLocksSettingsAndCloseUnlocks()
        SelectPort()
        f.btnOpenClose.PerformClick()
        Assert.Equal("打开端口成功", f.tslState.Text)
        Assert.Equal("关闭", f.btnOpenClose.Text)
        Assert.False(f.cbxBaudrate.Enabled Or f.cbxCom.Enabled Or f.cbxRTS.Enabled)
        f.btnOpenClose.PerformClick()
        Assert.Equal("串口已关闭", f.tslState.Text)
        Assert.Equal("打开", f.btnOpenClose.Text)
        Assert.True(f.cbxBaudrate.Enabled And f.cbxCom.Enabled And f.cbxRTS.Enabled)
    End Sub

    <Fact>
    Sub PortThatCannotOpenShowsItsError()
        ' A port with no friendly name that cannot be opened: the status must show some error
        ' text, and the button stays 打开.
        f.cbxCom.Items.Add(New PortInfo With {.Name = "/dev/ttyUSB9"})
        f.cbxCom.SelectedIndex = f.cbxCom.Items.Count - 1
        f.btnOpenClose.PerformClick()
        Assert.NotEqual("打开端口成功", f.tslState.Text)
        Assert.NotEqual("", f.tslState.Text)
        Assert.Equal("打开", f.btnOpenClose.Text)
    End Sub

    <Fact>
    Sub SendsHexAndTextAndLogsThem()
        SelectPort()
        f.cbxSendWithNewLine.Checked = True
        ' The test never opens the port, yet the device gets the bytes, and 换行符 adds 0D 0A.
        Assert.Equal("AB 01 0D 0A", Send("AB 01"))
        Assert.Matches("^\[.{22} T\]AB 01 0D 0A$", f.rich.Lines(0))
        ' Character 1 lies inside the time prefix; sent lines are blue, received ones magenta.
        f.rich.Select(1, 1)
        Assert.Equal(Color.Blue.ToArgb, f.rich.SelectionColor.ToArgb)

        f.cbxSendWithNewLine.Checked = False
        f.cbxSendByHex.Checked = False
        Assert.Equal("68 69", Send("hi"))

        ' Empty input sends nothing.
        f.txtSend.Text = "  "
        f.btnSend.PerformClick()
        Assert.Equal(2, f.rich.Lines.Count(Function(l) l <> ""))
        f.UpdateSendRecvNum()
        ' Six bytes were sent, four and then two; the blank input added nothing.
        Assert.Equal("发送 6 Byte 接收 0 Byte", f.tslSendRecv.Text)
    End Sub

    <Fact>
    Sub HexModeConvertsTheInputWhenToggled()
        f.txtSend.Text = "68 69"
        f.cbxSendByHex.Checked = False
        ' Turning hex mode off shows the input's bytes as text, and turning it back on shows them
        ' as hex again.
        Assert.Equal("hi", f.txtSend.Text)
        f.cbxSendByHex.Checked = True
        Assert.Equal("68 69", f.txtSend.Text)
    End Sub

    <Fact>
    Sub ReceivedBytesAreLoggedAndCounted()
        SelectPort()
        f.btnOpenClose.PerformClick()
        dev.Write(New Byte() {1, 2, 3}, 0, 3)
        Assert.True(WaitFor(Function() f.rich.Text.Contains("01 02 03")))
        Assert.Matches("^\[.{22} R\]01 02 03$", f.rich.Lines(0))
        f.rich.Select(1, 1)
        Assert.Equal(Color.Magenta.ToArgb, f.rich.SelectionColor.ToArgb)
        ' The counter is polled for up to three seconds rather than read once after the log line
        ' appears.
        Assert.True(WaitFor(Function() f.tslSendRecv.Text = "发送 0 Byte 接收 3 Byte", 3000))
    End Sub

    <Fact>
    Sub DisplayOptionsRewriteTheLog()
        SelectPort()
        f.btnOpenClose.PerformClick()
        dev.Write("ok")
        Assert.True(WaitFor(Function() f.rich.Text.Contains("6F 6B")))
        f.cbxDisplayHex.Checked = False
        ' Display options rewrite lines already logged: text instead of hex, then without and with
        ' the time prefix.
        Assert.Matches("^\[.{22} R\]ok$", f.rich.Lines(0))
        f.cbxDisplayTime.Checked = False
        Assert.Equal("ok", f.rich.Lines(0))
        f.cbxDisplayTime.Checked = True
        Assert.Matches("^\[.{22} R\]ok$", f.rich.Lines(0))
        f.btnClearMsg.PerformClick()
        Assert.Equal("", f.rich.Text)
    End Sub

    <Fact>
    Sub LoopSendRepeatsAndStopsOnEmptyInput()
        SelectPort()
        f.nudLoopInterval.Value = 50
        f.txtSend.Text = "55"
        f.cbxLoopSend.Checked = True
        Assert.True(WaitFor(Function() dev.BytesToRead >= 3))
        ' At least three sends are waited for, and more may have arrived, so only the first eight
        ' characters, three bytes, are compared.
        Assert.Equal("55 55 55", ReadDevice(3).Substring(0, 8))
        f.txtSend.Text = ""
        ' Emptying the input during loop send unchecks loop send and stops Timer1.
        Assert.True(WaitFor(Function() Not f.cbxLoopSend.Checked))
        Assert.False(f.Timer1.Enabled)
    End Sub
End Class
