''' <summary>
''' The menus of Form1: the check tools, the log's and the input's context menus, calculator and
''' notepad, about, and the error log.
''' </summary>
Public Class MenuTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new MenuTests for each test, so every test gets its own freshly shown Form1,
    ''' and Dispose hands it to Finish.
    ''' </summary>
    Private ReadOnly f As Form1 = StartForm1()

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish(f)
    End Sub

    ''' <summary>
    ''' Searches every nested control of the form, not just its direct children, for the one with
    ''' this Name; First throws when none matches, which fails the test.
    ''' </summary>
    Private Shared Function Box(frm As Form, name As String) As String
        Return AllControls(frm).First(Function(c) c.Name = name).Text
    End Function

    <Fact>
    Sub EachToolOpensFromEachMenuWithTheSelectedHex()
        ' The same hex is selected in both the log and the input, so the tools opened from either
        ' context menu get "01 02 03" as their data.
        f.rich.Text = "01 02 03"
        f.rich.SelectAll()
        f.txtSend.Text = "01 02 03"
        f.txtSend.SelectAll()
        For Each menu In {f.tsmTools, f.tsmRichTools, f.tsmSendTools}
            ' The tools submenus belong to the context menus once those are opened.
            f.cmsRich.Show(f.rich, 0, 0)
            f.cmsSendTools.Show(f.txtSend, 0, 0)
            ' Tools are picked out by a Tag that holds their form's Type; sorting the names
            ' ordinally makes the check independent of the menu order.
            Dim tools = menu.DropDownItems.Cast(Of ToolStripItem).Where(Function(i) TypeOf i.Tag Is Type).ToList
            Assert.Equal({"frmBCC", "frmCRC", "frmCheckSum", "frmLRC"}, tools.Select(Function(i) CType(i.Tag, Type).Name).OrderBy(Function(n) n, StringComparer.Ordinal))
            For Each item In tools
                item.PerformClick()
                Pump()
                ' Single fails if the tool's form is open twice, which is why each form is closed
                ' before the next item is clicked.
                Dim frm = Application.OpenForms.Cast(Of Form).Single(Function(x) x.GetType Is item.Tag)
                Assert.Equal(item.Text, frm.Text)
                ' Opened from the main menu, a tool starts empty; opened from a context menu, it
                ' takes the selection, computes at once and puts the result on the clipboard.
                If menu Is f.tsmTools Then
                    Assert.Equal("", Box(frm, "txtData"))
                Else
                    Assert.Equal("01 02 03", Box(frm, "txtData"))
                    Assert.NotEqual("", Box(frm, "txtResult"))
                    Assert.Equal(Box(frm, "txtResult"), Clipboard.GetText)
                End If
                frm.Close()
            Next
        Next
    End Sub

    <Fact>
    Sub LogMenuCopiesAndSavesTheSelection()
        Dim fn = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".txt")
        f.rich.Text = "AB CD EF"
        f.cmsRich.Show(f.rich, 0, 0)
        ' With nothing selected, neither item may be enabled.
        Assert.False(f.tsmCopyFromRich.Enabled Or f.tsmRichSaveAs.Enabled)
        f.cmsRich.Close()
        f.rich.Select(3, 2)
        f.cmsRich.Show(f.rich, 0, 0)
        Assert.True(f.tsmCopyFromRich.Enabled And f.tsmRichSaveAs.Enabled)
        f.cmsRich.Close()
        f.tsmCopyFromRich.PerformClick()
        Assert.Equal("CD", Clipboard.GetText)
        ' The save dialog is modal, so its answer is queued before the click that opens it.
        ChooseFile(fn)
        f.tsmRichSaveAs.PerformClick()
        Assert.Equal("CD", File.ReadAllText(fn))
        File.Delete(fn)
    End Sub

    ''' <summary>
    ''' Opens the input's menu as a right click does, with WM_CONTEXTMENU through the input box's
    ''' WndProc, and clicks the item where it is enabled.
    ''' </summary>
    Private Function Use(item As ToolStripItem) As Boolean
        Const Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' Mono's own TextBox menu, which the ContextMenu property does not show, would open instead, and
        ' its menu loop ends the runner's X connection; so it is looked for before the right click.
        Assert.Null(GetType(Control).GetField("context_menu", Flags).GetValue(f.txtSend))
        Dim m = Message.Create(f.txtSend.Handle, &H7B, f.txtSend.Handle, New IntPtr(-1))
        GetType(Control).GetMethod("WndProc", Flags).Invoke(f.txtSend, {m})
        Assert.True(f.cmsSendTools.Visible)
        ' Enabled is read before the click, so the caller learns the state the menu showed rather
        ' than the state after the action.
        Dim enabled = item.Enabled
        item.PerformClick()
        f.cmsSendTools.Close()
        Return enabled
    End Function

    <Fact>
    Sub InputMenuEditsTheInput()
        f.cbxSendByHex.Checked = False
        f.txtSend.Text = "abcdef"
        f.txtSend.Select(0, 0)
        ' Or, unlike OrElse, runs all three Use calls, each opening the menu anew; with an empty
        ' selection, cut, copy and delete must each be disabled.
        Assert.False(Use(f.tsmCut) Or Use(f.tsmCopy) Or Use(f.tsmDel))
        f.txtSend.Select(0, 3)
        Assert.True(Use(f.tsmCut))
        Assert.Equal("def", f.txtSend.Text)
        Assert.Equal("abc", Clipboard.GetText)
        Assert.True(Use(f.tsmUndo))
        Assert.Equal("abcdef", f.txtSend.Text)
        Assert.True(Use(f.tsmSelectAll))
        Assert.Equal(6, f.txtSend.SelectionLength)
        ' Paste replaces all six selected characters with "abc", which is still on the clipboard
        ' from the cut.
        Assert.True(Use(f.tsmPaste))
        Assert.Equal("abc", f.txtSend.Text)
        f.txtSend.Select(0, 1)
        Assert.True(Use(f.tsmCopy))
        Assert.True(Use(f.tsmDel))
        Assert.Equal("bc", f.txtSend.Text)
        ' The clipboard still holds "a" from the copy, so delete removed the text without copying
        ' it.
        Assert.Equal("a", Clipboard.GetText)
    End Sub

    <Fact>
    Sub CalculatorAndNotepadStart()
        Dim dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N"))).FullName
        Dim path0 = Environment.GetEnvironmentVariable("PATH")
        Try
            For Each prog In {"calc", "notepad"}
                ' Each fake program is a shell script that only touches a marker file, so the test
                ' sees that the menu started it without a real calculator or notepad.
                File.WriteAllText(Path.Combine(dir, prog), "#!/bin/sh" & vbLf & "touch """ & dir & "/" & prog & ".ran""" & vbLf)
                Process.Start("chmod", "+x " & Path.Combine(dir, prog)).WaitForExit()
            Next
            ' Putting the directory first in PATH makes Process.Start find these scripts before
            ' any system program of the same name; the Finally puts PATH back.
            Environment.SetEnvironmentVariable("PATH", dir & ":" & path0)
            f.tslCalc.PerformClick()
            f.tsmNotepad.PerformClick()
            Assert.True(WaitFor(Function() File.Exists(dir & "/calc.ran") AndAlso File.Exists(dir & "/notepad.ran")))
        Finally
            Environment.SetEnvironmentVariable("PATH", path0)
            Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Sub AboutBoxOpensAndCloses()
        Dim version As String = Nothing
        ' The about box is modal, so the handler is queued before the click; it reads the version
        ' label and closes the box, which lets PerformClick return.
        WhenShown(Of frmAbout)(Sub(a)
                                   version = a.lblVersion.Text
                                   a.btnOK.PerformClick()
                               End Sub)
        f.tsmAbout.PerformClick()
        Assert.Equal("版本 " & My.Application.Info.Version.ToString, version)
        Assert.Empty(Application.OpenForms.OfType(Of frmAbout))
    End Sub

    <Fact>
    Sub UnhandledErrorInAHandlerIsLogged()
        Dim log = Path.Combine(Application.StartupPath, "ThreadError.txt")
        File.Delete(log)
        ' With this handler attached, an exception from a form's handler reaches
        ' Module1.ThreadException, which the test expects to write the log file.
        AddHandler Application.ThreadException, AddressOf Module1.ThreadException
        Try
            ' Bad hex pasted into the input fails when 发送 is clicked.
            f.txtSend.Text = "zz"
            ' Click posts the mouse messages instead of calling PerformClick, so the
            ' FormatException rises inside the message loop and goes to
            ' Application.ThreadException rather than into the test.
            Click(f.btnSend)
            Assert.True(WaitFor(Function() File.Exists(log)))
            Assert.Contains("FormatException", File.ReadAllText(log))
        Finally
            RemoveHandler Application.ThreadException, AddressOf Module1.ThreadException
            File.Delete(log)
        End Try
    End Sub
End Class
