''' <summary>
''' Projects, and always on top, through Form1 and the program's helpers.
''' </summary>
Public Class ProjectTests
    Implements IDisposable

    ''' <summary>
    ''' A unique temp directory per test keeps the project files apart; Dispose deletes it with
    ''' everything in it.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "renraro-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly history As String = Path.Combine(Application.StartupPath, "history.log")

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' The recent list lives in history.log beside the program, so it is removed before and
        ' after each test to start empty.
        File.Delete(history)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dir, True)
        File.Delete(history)
    End Sub

    <Fact>
    Sub NewOpenSaveRecentAndCloseQuestion()
        Dim fn = Path.Combine(dir, "a.prj")
        Dim f = StartForm1()
        Try
            f.txtSend.Text = "01 02"
            ' The edit dialog is confirmed with no name typed, and the command is still saved as a
            ' row.
            WhenShown(Of frmEditOrder)(Sub(d) d.btnOK.PerformClick())
            f.tsmSaveOrder.PerformClick()
            ChooseFile(fn)
            Answer("OK")
            f.tsmSaveAs.PerformClick()
            Assert.True(File.Exists(fn))
            Assert.EndsWith(" - a.prj", f.Text)
            ' With the file deleted, the plain save, which has no dialog queued, must write it
            ' again to the name Save As chose.
            File.Delete(fn)
            f.tsmSavePrj.PerformClick()
            Assert.Equal("保存项目成功", f.tslState.Text)
            Assert.True(File.Exists(fn))

            f.tsmNew.PerformClick()
            Assert.Equal(0, f.dgvList.Rows.Count)
            ChooseFile(fn)
            f.tsmOpenPrj.PerformClick()
            Assert.EndsWith(" - a.prj", f.Text)
            Assert.Equal(1, f.dgvList.Rows.Count)

            f.cbxSendWithNewLine.Checked = True
            f.tsmSavePrj.PerformClick()
            Assert.Equal("保存项目成功", f.tslState.Text)
            ' Reading the file back shows that the changed option was written, not just shown.
            Assert.True(ProjectHelper.Load(fn).SendWithNewLine)

            f.tsmNew.PerformClick()
            ' The recent entries are listed once the File menu drops down, and the first reads
            ' "a.prj (<folder>)".
            f.tsmFile.ShowDropDown()
            Pump()
            Assert.Equal("a.prj (" & dir & ")", f.tsmOther.DropDownItems(0).Text)
            f.tsmOther.DropDownItems(0).PerformClick()
            Pump()
            Assert.EndsWith(" - a.prj", f.Text)

            f.cbxSendWithNewLine.Checked = False
            ' Changing an option leaves unsaved changes, so closing asks; Cancel keeps the window
            ' open and No closes it without saving.
            Answer("Cancel")
            f.Close()
            Pump()
            Assert.True(f.Visible)
            Answer("No")
            f.Close()
            Pump()
            Assert.False(f.Visible)
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Sub ProjectKeepsOrdersAndMessages()
        Dim fn = Path.Combine(dir, "b.prj")
        Dim prj As New Project
        prj.Orders.Add(New Order With {.Name = "read", .Ct = "01 03 00 00"})
        prj.Msgs.Add(New Msg(New Byte() {1, 2}))
        prj.Msgs.Add(New Msg(New Byte() {3}) With {.IsRecv = False})
        prj.DataBit = "7"
        Assert.True(ProjectHelper.Save(prj, fn))
        ' A successful save clears changed, and a loaded project starts unchanged too.
        Assert.False(prj.changed)

        Dim back = ProjectHelper.Load(fn)
        Assert.Equal("read", back.Orders.Single.Name)
        Assert.Equal("01 03 00 00", back.Orders.Single.Ct)
        Assert.Equal({1, 2}, back.Msgs(0).Buf.Select(Function(b) CInt(b)))
        Assert.True(back.Msgs(0).IsRecv)
        Assert.False(back.Msgs(1).IsRecv)
        Assert.Equal("7", back.DataBit)
        Assert.False(back.changed)
    End Sub

    <Fact>
    Sub RecentListIsNewestFirstAndHoldsTen()
        For i = 1 To 12
            ProjectHelper.SaveHistory("p" & i)
        Next
        ' Saving p5 again moves it to the front instead of adding a second entry.
        ProjectHelper.SaveHistory("p5")
        Dim lines = File.ReadAllText(history).Split({vbCrLf}, StringSplitOptions.None)
        ' Of the twelve names, p1 and p2 fell off the end, leaving ten, newest first, joined by
        ' CRLF with nothing after the last.
        Assert.Equal({"p5", "p12", "p11", "p10", "p9", "p8", "p7", "p6", "p4", "p3"}, lines)
    End Sub

    <Fact>
    Sub AlwaysOnTopSurvivesARestart()
        Dim cfgFile = Path.Combine(Application.StartupPath, "config.xml")
        Dim f = StartForm1()
        Try
            f.tsmTopLevel.Checked = True
            Assert.True(f.TopMost)
            ' The setting is in config.xml as soon as the item is checked, before the form closes.
            Assert.True(ConfigHelper.Load.TopMost)
            Finish(f)
            ' StartForm1 reloads CFG from config.xml, so the new form must read the setting back.
            f = StartForm1()
            Assert.True(f.tsmTopLevel.Checked)
            Assert.True(f.TopMost)
        Finally
            Finish(f)
            File.Delete(cfgFile)
        End Try
    End Sub
End Class
