''' <summary>
''' Saved commands, through Form1 and frmEditOrder as a user drives them.
''' </summary>
Public Class OrderTests
    Implements IDisposable

    Private ReadOnly f As Form1 = StartForm1()

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish(f)
    End Sub

    ''' <summary>
    ''' Queued before the click that opens the modal edit dialog: the name is typed and OK is
    ''' pressed, which keeps the content.
    ''' </summary>
    Private Sub FillDialog(name As String)
        WhenShown(Of frmEditOrder)(Sub(d)
                                       d.txtName.Text = name
                                       d.btnOK.PerformClick()
                                   End Sub)
    End Sub

    Private Function LastLine() As String
        ' The log ends with a line break, so its last element is empty and the last message is the
        ' one before it.
        Return f.rich.Lines(f.rich.Lines.Length - 2)
    End Function

    <Fact>
    Sub SaveSendEditCopyAndDeleteACommand()
        f.cbxSendByHex.Checked = False
        f.txtSend.Text = "Hello"
        FillDialog("hi")
        f.tsmSaveOrder.PerformClick()
        Assert.Equal(1, f.dgvList.Rows.Count)
        Assert.Equal("hi", f.dgvList.Rows(0).Cells(1).Value)
        ' "Hello", typed in text mode, is kept as hex, one pair per byte.
        Assert.Equal("48 65 6C 6C 6F", f.dgvList.Rows(0).Cells(2).Value)

        ' The send icon in text mode, then the context menu in hex mode, both with 换行符.
        f.cbxSendWithNewLine.Checked = True
        ' Column 0 is the send icon; the logged line ends with 0D 0A because 换行符 is checked.
        ClickCell(f.dgvList, 0, 0)
        Assert.EndsWith("]48 65 6C 6C 6F 0D 0A", LastLine())
        f.cbxSendByHex.Checked = True
        f.dgvList.Rows(0).Selected = True
        f.tsmSendOrder.PerformClick()
        Assert.EndsWith("]48 65 6C 6C 6F 0D 0A", LastLine())

        FillDialog("hello")
        f.tsmEditOrder.PerformClick()
        Assert.Equal("hello", f.dgvList.Rows(0).Cells(1).Value)

        f.cbxSendByHex.Checked = False
        f.txtSend.Text = ""
        ' Clicking the content cell copies the command back into the input, shown as text since
        ' hex mode is off.
        ClickCell(f.dgvList, 2, 0)
        Assert.Equal("Hello", f.txtSend.Text)

        ' Answering "No" to the delete question keeps the row; "Yes" removes it.
        Answer("No")
        f.tsmRemoveOrder.PerformClick()
        Assert.Equal(1, f.dgvList.Rows.Count)
        Answer("Yes")
        f.tsmRemoveOrder.PerformClick()
        Assert.Equal(0, f.dgvList.Rows.Count)

        ' With two saved, deleting the last leaves the first to send from its icon.
        f.cbxSendByHex.Checked = True
        For Each ct In {"AA BB", "CC DD"}
            f.txtSend.Text = ct
            FillDialog(ct)
            f.tsmSaveOrder.PerformClick()
        Next
        ' The current cell moves to the second row, so the delete removes "CC DD" and leaves "AA
        ' BB" at row 0.
        f.dgvList.CurrentCell = f.dgvList.Rows(1).Cells(1)
        ClickCell(f.dgvList, 1, 1)
        Answer("Yes")
        f.tsmRemoveOrder.PerformClick()
        Assert.Equal(1, f.dgvList.Rows.Count)
        ClickCell(f.dgvList, 0, 0)
        Assert.EndsWith("]AA BB 0D 0A", LastLine())
    End Sub
End Class
