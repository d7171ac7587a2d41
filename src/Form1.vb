' A serial-port terminal window that keeps one current Project (port settings, saved orders,
' message log, byte counters) and one SerialPort. Init copies the project's settings into the
' controls, and OpenPort reads the controls back into both the port and the project. Manual sends,
' saved orders and the loop timer all build a byte buffer through HexHelper, log it as a Msg, draw
' it with RichHelper and hand it to WriteData. Received bytes arrive on the port's worker thread
' and are marshalled to the UI thread. Edits to orders set the project's changed flag, which
' FormClosing checks before the window goes away.
Imports System.IO.Ports
Imports System.Text
Imports System.IO
Imports Microsoft.VisualBasic

Public Class Form1

    ''' <summary>
    ''' Set only by the constructor that takes arguments.
    ''' </summary>
    Public Property Args As String()

    ''' 当前项目
    Private CurrPrj As Project

    ''' 串口
    Private sp As SerialPort

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal args As String())
        ' Chains to the parameterless constructor so InitializeComponent runs before the arguments
        ' are stored.
        Me.New()
        Me.Args = args
    End Sub

    Private Sub cbxCom_DropDown(sender As Object, e As EventArgs) Handles cbxCom.DropDown
        ' Rebuilds the port list every time the list opens, so ports that appear after startup can
        ' be chosen.
        Me.RefreshComPort()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The project must exist before Init, which reads its fields to fill the controls.
        Me.CurrPrj = New Project
        ' Mono's TextBox brings a menu of its own, which would win over cmsSendTools.
        Me.txtSend.ContextMenu = Nothing
        Me.Init()
        FillTools()
        ' When the stored value differs from the item's current state, this raises
        ' tsmTopLevel_CheckedChanged, which applies it to the form.
        Me.tsmTopLevel.Checked = CFG.TopMost
    End Sub

    Private Sub btnSendMenu_Click(sender As Object, e As EventArgs) Handles btnSendMenu.Click
        ' Opens the menu directly below the button, aligned with its left edge.
        Me.cmsSendMenu.Show(Me.btnSendMenu, 0, Me.btnSendMenu.Height)
    End Sub

    Private Sub tsmExit_Click(sender As Object, e As EventArgs) Handles tsmExit.Click
        Me.Close()
    End Sub

    Private Sub tsmNew_Click(sender As Object, e As EventArgs) Handles tsmNew.Click
            ' Init reloads the controls from the new project's defaults and clears its changed
            ' flag.
            Me.CurrPrj = New Project
            Me.Init()
    End Sub

    Private Sub tsmOpenPrj_Click(sender As Object, e As EventArgs) Handles tsmOpenPrj.Click
        Dim ofd As New OpenFileDialog With {.Filter = "项目文件|*.prj", .InitialDirectory = PathHelper.GetDefaultFolder}

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The loaded project becomes current, and Init pushes its settings, orders and title
            ' into the form.
            Me.CurrPrj = ProjectHelper.Load(ofd.FileName)
            Me.Init()
        End If
    End Sub

    Private Sub tsmSaveAs_Click(sender As Object, e As EventArgs) Handles tsmSaveAs.Click
        Me.SaveAs()
    End Sub

    Private Sub tsmSaveOrder_Click(sender As Object, e As EventArgs) Handles tsmSaveOrder.Click
        ' Blank or whitespace-only text is ignored, matching the enable rule in
        ' cmsSendMenu_Opening.
        If Not String.IsNullOrEmpty(Me.txtSend.Text.Trim) Then
            Dim frm As New frmEditOrder(Me.CurrPrj.SendByHex, Me.txtSend.Text) With {.Text = "保存指令"}
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The order takes the name and content from the dialog's text boxes, not from the
                ' send box.
                Dim od As New Order With {.Name = frm.txtName.Text, .Ct = frm.txtCt.Text}
                Me.CurrPrj.Orders.Add(od)
                ' The grid is unbound and rebound so that it picks up the row added to the plain
                ' list.
                Me.dgvList.DataSource = Nothing
                Me.dgvList.DataSource = Me.CurrPrj.Orders
                Me.CurrPrj.changed = True
            End If
        End If
    End Sub

    Private Sub cmsSendMenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmsSendMenu.Opening
        ' Uses the same whitespace test as tsmSaveOrder_Click, so the item is never enabled for
        ' text that it would ignore.
        tsmSaveOrder.Enabled = Not String.IsNullOrEmpty(Me.txtSend.Text.Trim)
    End Sub

    Private Sub cbxSendByHex_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSendByHex.CheckedChanged
        Me.CurrPrj.SendByHex = Me.cbxSendByHex.Checked

        ' Switching modes converts the existing text between the two notations, so the box keeps
        ' describing the same bytes. An empty box needs no conversion.
        If Not String.IsNullOrEmpty(Me.txtSend.Text) Then
            If Me.CurrPrj.SendByHex = True Then
                Me.txtSend.Text = HexHelper.Str2Hex(Me.txtSend.Text)
            Else
                Me.txtSend.Text = HexHelper.Hex2Str(Me.txtSend.Text)
            End If
        End If
    End Sub

    Private Sub cbxSendWithNewLine_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSendWithNewLine.CheckedChanged
        Me.CurrPrj.SendWithNewLine = Me.cbxSendWithNewLine.Checked
    End Sub

    Private Sub dgvList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvList.CellClick
        ' Header clicks have RowIndex -1 and are skipped. Column 0 sends the order, column 4 opens
        ' the editor, and any other column copies the order into the send box.
        If e.RowIndex > -1 Then
            Dim od As Order = CType(Me.dgvList.Rows(e.RowIndex).DataBoundItem, Order)

            If e.ColumnIndex = 0 Then
                Me.SendOrder(od)
            ElseIf e.ColumnIndex = 4 Then
                Me.EditOrder(od)
            Else
                ' Order content is stored in hex notation, so it is shown as it is in hex mode and
                ' converted back to text otherwise.
                If Me.CurrPrj.SendByHex Then
                    Me.txtSend.Text = od.Ct
                Else
                    Me.txtSend.Text = HexHelper.Hex2Str(od.Ct)
                End If
            End If
        End If
    End Sub

    Private Sub tsmClearSend_Click(sender As Object, e As EventArgs) Handles tsmClearSend.Click
        Me.txtSend.Text = ""
        Me.txtSend.Focus()
    End Sub

    Private Sub tslCalc_Click(sender As Object, e As EventArgs) Handles tslCalc.Click
        Try
            Dim pro As New Process
            ' Launches the system calculator. Any failure to start it is ignored.
            pro.StartInfo.FileName = "calc"
            pro.Start()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnClearMsg_Click(sender As Object, e As EventArgs) Handles btnClearMsg.Click, tsmClearRich.Click
        ' Both the message list and the display are cleared, so later redraws through RichHelper
        ' find no old messages.
        Me.CurrPrj.Msgs.Clear()
        Me.rich.Clear()
    End Sub

    Private Sub cbxDisplayHex_CheckedChanged(sender As Object, e As EventArgs) Handles cbxDisplayHex.CheckedChanged
        Me.CurrPrj.DisplayHex = Me.cbxDisplayHex.Checked
        ' RichHelper redraws the existing log using the flag that was just updated in the project.
        RichHelper.ModifyMsg(rich, CurrPrj)
    End Sub

    Private Sub cbxDisplayTime_CheckedChanged(sender As Object, e As EventArgs) Handles cbxDisplayTime.CheckedChanged
        Me.CurrPrj.DisplayTime = Me.cbxDisplayTime.Checked
        RichHelper.ModifyTime(rich, CurrPrj)
    End Sub

    Private Sub cbxLoopSend_CheckedChanged(sender As Object, e As EventArgs) Handles cbxLoopSend.CheckedChanged
        ' Timer intervals are in milliseconds, taken from the numeric box.
        Me.Timer1.Interval = Me.nudLoopInterval.Value
        Me.Timer1.Enabled = Me.cbxLoopSend.Checked

        ' The display toggles redraw the whole log, so they are locked while the timer keeps
        ' adding lines.
        Me.cbxDisplayHex.Enabled = Not Me.cbxLoopSend.Checked
        Me.cbxDisplayTime.Enabled = Not Me.cbxLoopSend.Checked
    End Sub

    Private Sub tsmSavePrj_Click(sender As Object, e As EventArgs) Handles tsmSavePrj.Click
        ' An empty file name means the project was never saved, so SaveAs asks for a path instead.
        If Not String.IsNullOrEmpty(Me.CurrPrj.fn) Then
            If ProjectHelper.Save(Me.CurrPrj, Me.CurrPrj.fn) Then
                Me.tslState.Text = "保存项目成功"
            End If
        Else
            Me.SaveAs()
        End If
    End Sub

    Private Sub cbxCom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxCom.SelectedIndexChanged, cbxBaudrate.SelectedIndexChanged, cbxDataBits.SelectedIndexChanged, cbxStopBits.SelectedIndexChanged, cbxParity.SelectedIndexChanged
        ' Produces status text such as "COM3 9600,8,One,None". The port name comes from
        ' PortInfo.Name, and an unselected port gives an empty name.
        Dim portName As String = If(Me.cbxCom.SelectedItem Is Nothing, "", CType(Me.cbxCom.SelectedItem, PortInfo).Name)
        Me.tslCom.Text = String.Format("{0} {1},{2},{3},{4}", portName, Me.cbxBaudrate.Text, Me.cbxDataBits.Text, Me.cbxStopBits.SelectedItem, Me.cbxParity.SelectedItem)
    End Sub

    Private Sub tsmAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAbout.Click
        Dim frm As New frmAbout
        frm.ShowDialog()
    End Sub

    Private Sub btnOpenClose_Click(sender As Object, e As EventArgs) Handles btnOpenClose.Click
        ' A button that toggles: it opens when there is no port or the port is closed, and closes
        ' otherwise.
        If sp Is Nothing OrElse Not sp.IsOpen Then
            Me.OpenPort()
        Else
            Me.ClosePort()
        End If
    End Sub

    Private Sub ErrorReceived(sender As Object, e As SerialErrorReceivedEventArgs)
        ' Serial errors are only written to the debug output.
        Debug.Print("ERR" & e.ToString)
    End Sub

    ''' <summary>
    ''' Raised by SerialPort on a worker thread, not the UI thread. The message list, RecvNum and
    ''' the RichTextBox are updated through BeginInvoke, on the UI thread that sends and clears
    ''' them too. RecvNum reaches the status bar through Timer2's one-second refresh.
    ''' </summary>
    Private Sub DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)
        Try
            ' The count is read once. A zero count skips the event, and bytes that arrive after
            ' this read are not part of this buffer.
            Dim len As Integer = sp.BytesToRead

            If len > 0 Then
                ' The upper bound is len - 1, so the array holds exactly len bytes; 5 pending
                ' bytes give ba(4), indices 0 to 4.
                Dim ba(len - 1) As Byte
                Me.sp.Read(ba, 0, len)

                Dim m As New Msg(ba)

                ' BeginInvoke queues the update and returns without waiting, so this handler does
                ' not block on the UI.
                Me.BeginInvoke(Sub()
                                   Me.CurrPrj.Msgs.Add(m)
                                   ' The counter is increased on the UI thread, the same thread on
                                   ' which Timer2 reads it.
                                   CurrPrj.RecvNum += ba.Length
                                   RichHelper.AddLine(rich, CurrPrj, m)
                               End Sub)
            End If
        Catch ex As Exception
            ' Exceptions, such as a read after the port closed, are only printed to the debug
            ' output.
            Debug.Print(ex.ToString)
        End Try
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Me.UpdateSendRecvNum()
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        ' The newline is appended in the notation of the current mode: as the hex pairs " 0d 0a",
        ' or as vbCrLf text. Both give the bytes CR LF.
        If Not String.IsNullOrEmpty(Me.txtSend.Text.Trim) Then
            Dim buffer() As Byte

            If Me.cbxSendByHex.Checked Then
                buffer = HexHelper.Hex2Buf(Me.txtSend.Text & If(Me.cbxSendWithNewLine.Checked, " 0d 0a", ""))
            Else
                buffer = HexHelper.Str2Buf(Me.txtSend.Text & If(Me.cbxSendWithNewLine.Checked, vbCrLf, ""))
            End If

            ' The message is logged and drawn before the write, so it appears even when WriteData
            ' then fails.
            Dim m = New Msg(buffer) With {.IsRecv = False}
            Me.CurrPrj.Msgs.Add(m)

            RichHelper.AddLine(Me.rich, CurrPrj, m)

            ' WriteData opens the port first if it is closed.
            WriteData(buffer)
        End If
    End Sub

    Private Sub tsmFile_DropDownOpening(sender As Object, e As EventArgs) Handles tsmFile.DropDownOpening
        Try
            Me.tsmOther.DropDownItems.Clear()

            ' history.log in the startup folder holds one project path per CRLF-separated line.
            ' Empty lines are dropped and at most the first 10 are listed; 3 lines give indices 0
            ' to 2, and 15 lines give 0 to 9.
            Dim s As String = Application.StartupPath & "\history.log"
            If My.Computer.FileSystem.FileExists(s) Then
                Dim c As String = My.Computer.FileSystem.ReadAllText(s, Encoding.UTF8)
                Dim ss() As String = c.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                For i = 0 To Math.Min(10, ss.Length) - 1
                    Dim s1 As String = ss(i)
                    ' A line "dir\test.prj" is shown as "test.prj (dir)". The full path goes in
                    ' Tag for tsmOther_DropDownItemClicked.
                    Dim tsm As New ToolStripMenuItem With {.Text = String.Format("{0} ({1})", Path.GetFileName(s1), Path.GetDirectoryName(s1)), .Tag = s1}
                    Me.tsmOther.DropDownItems.Add(tsm)
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tsmOther_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles tsmOther.DropDownItemClicked
        Try
            ' The button reads "关闭" only while OpenPort has the port open, so the port is closed
            ' through the same toggle before the project is switched.
            If Me.btnOpenClose.Text.IndexOf("关闭") > -1 Then
                Me.btnOpenClose.PerformClick()
            End If

            ' Tag holds the full path stored by tsmFile_DropDownOpening. Load or Init failures are
            ' swallowed, and the previous state stays as far as it was not replaced.
            Me.CurrPrj = ProjectHelper.Load(e.ClickedItem.Tag)
            Me.Init()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tsmSendOrder_Click(sender As Object, e As EventArgs) Handles tsmSendOrder.Click
        If Me.dgvList.SelectedRows.Count > 0 Then
            ' Only the first selected row is used.
            Dim od As Order = CType(Me.dgvList.SelectedRows.Item(0).DataBoundItem, Order)
            Me.SendOrder(od)
        End If
    End Sub

    Private Sub tsmEditOrder_Click(sender As Object, e As EventArgs) Handles tsmEditOrder.Click
        If Me.dgvList.SelectedRows.Count > 0 Then
            Dim od As Order = CType(Me.dgvList.SelectedRows.Item(0).DataBoundItem, Order)
            Me.EditOrder(od)
        End If
    End Sub

    Private Sub tsmRemoveOrder_Click(sender As Object, e As EventArgs) Handles tsmRemoveOrder.Click
        If Me.dgvList.SelectedRows.Count > 0 Then
            If MessageBox.Show("您确定要删除此条指令吗?", "提示", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim od As Order = CType(Me.dgvList.SelectedRows.Item(0).DataBoundItem, Order)
                Me.CurrPrj.Orders.Remove(od)
                Me.dgvList.DataSource = Nothing
                ' A List(Of Order) does not tell the form's CurrencyManager of the removal; after the
                ' last row goes its position would point past the end when the list is bound again.
                CType(Me.BindingContext(Me.CurrPrj.Orders), CurrencyManager).Refresh()
                Me.dgvList.DataSource = Me.CurrPrj.Orders
                Me.CurrPrj.changed = True
            End If
        End If
    End Sub

    Private Sub dgvList_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvList.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Shows the order menu at the cursor, in the grid's own coordinates.
            Me.cmsOrder.Show(Me.dgvList, e.X, e.Y)
        End If
    End Sub

    Private Sub tsmCopyFromRich_Click(sender As Object, e As EventArgs) Handles tsmCopyFromRich.Click
        Me.rich.Copy()
    End Sub

    Private Sub tsmRichSaveAs_Click(sender As Object, e As EventArgs) Handles tsmRichSaveAs.Click
        Dim sfd As New SaveFileDialog With {.Filter = "文本文件|*.txt"}
        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Writes only the selected text, replacing any existing file.
            My.Computer.FileSystem.WriteAllText(sfd.FileName, Me.rich.SelectedText, False)
        End If
    End Sub

    Private Sub cmsOrder_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmsOrder.Opening
        For Each item As ToolStripItem In Me.cmsOrder.Items
            ' Every item in the menu acts on a selected order, so all of them follow the
            ' selection.
            item.Enabled = Me.dgvList.SelectedRows.Count > 0
        Next
    End Sub

    Private Sub cmsRich_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmsRich.Opening
        Me.tsmCopyFromRich.Enabled = Me.rich.SelectionLength > 0
        Me.tsmRichSaveAs.Enabled = Me.rich.SelectionLength > 0
        Me.tsmClearRich.Enabled = Me.rich.TextLength > 0
    End Sub

    Private Sub txtSend_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSend.KeyPress
        Try
            If Me.CurrPrj.SendByHex Then
                ' Hex-mode key filter. A space is rejected right after another space, backspace
                ' (8) always passes, and characters that are not hex digits are rejected.
                If Asc(e.KeyChar) = 32 Then
                    If Me.txtSend.SelectionStart > 0 AndAlso Asc(Me.txtSend.Text(Me.txtSend.SelectionStart - 1)) = 32 Then
                        e.Handled = True
                    End If
                ElseIf Asc(e.KeyChar) <> 8 Then
                    If Not HexHelper.IsHexChar(e.KeyChar) Then
                        e.Handled = True
                    ElseIf Me.txtSend.SelectionStart > 1 AndAlso Asc(Me.txtSend.Text(Me.txtSend.SelectionStart - 1)) <> 32 AndAlso Asc(Me.txtSend.Text(Me.txtSend.SelectionStart - 2)) <> 32 Then
                        Me.txtSend.SelectedText = " "
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tsmTools_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles tsmTools.DropDownItemClicked, tsmRichTools.DropDownItemClicked, tsmSendTools.DropDownItemClicked
        ' Tag holds the tool Type stored by FillTools, and a new instance is created on each
        ' click.
        If e.ClickedItem.Tag IsNot Nothing AndAlso TypeOf e.ClickedItem.Tag Is Type Then
            Dim asm As Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly
            Dim tools As ITools = asm.CreateInstance(CType(e.ClickedItem.Tag, Type).FullName)

            ' The menu that owns the submenu decides the input: the log's selected text, the send
            ' box's selected text, or an empty string from the main menu.
            If e.ClickedItem.OwnerItem.GetCurrentParent Is cmsRich Then
                tools.Show(Me.rich.SelectedText)
            ElseIf e.ClickedItem.OwnerItem.GetCurrentParent Is cmsSendTools Then
                tools.Show(Me.txtSend.SelectedText)
            Else
                tools.Show("")
            End If
        End If
    End Sub

    Private Sub tsmUndo_Click(sender As Object, e As EventArgs) Handles tsmUndo.Click
        Me.txtSend.Undo()
    End Sub

    Private Sub tsmCut_Click(sender As Object, e As EventArgs) Handles tsmCut.Click
        Me.txtSend.Cut()
    End Sub

    Private Sub tsmCopy_Click(sender As Object, e As EventArgs) Handles tsmCopy.Click
        Me.txtSend.Copy()
    End Sub

    Private Sub tsmPaste_Click(sender As Object, e As EventArgs) Handles tsmPaste.Click
        Me.txtSend.Paste()
    End Sub

    Private Sub tsmDel_Click(sender As Object, e As EventArgs) Handles tsmDel.Click
        Me.txtSend.SelectedText = ""
    End Sub

    Private Sub tsmSelectAll_Click(sender As Object, e As EventArgs) Handles tsmSelectAll.Click
        Me.txtSend.SelectAll()
    End Sub

    Private Sub tsmNotepad_Click(sender As Object, e As EventArgs) Handles tsmNotepad.Click
        Try
            Dim pro As New Process
            ' Launches Notepad. Any failure to start it is ignored.
            pro.StartInfo.FileName = "notepad"
            pro.Start()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.CurrPrj.changed Then
            ' Yes saves, to the known file or through SaveAs. Cancel sets e.Cancel and keeps the
            ' form open. No lets it close without saving.
            Dim dr = MessageBox.Show("当前项目已修改,是否保存?", "提示", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If dr = Windows.Forms.DialogResult.Yes Then
                If Not String.IsNullOrEmpty(Me.CurrPrj.fn) Then
                    If ProjectHelper.Save(Me.CurrPrj, Me.CurrPrj.fn) Then
                        Me.tslState.Text = "保存项目成功"
                    End If
                Else
                    Me.SaveAs()
                End If
            ElseIf dr = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handling the event stops the grid from showing its default data-error dialog.
    ''' </summary>
    Private Sub dgvList_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvList.DataError

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick presses Send. An empty box stops the loop by unchecking the box, and its
        ' handler disables the timer and unlocks the display toggles.
        If Not String.IsNullOrEmpty(Me.txtSend.Text.Trim) Then
            Me.btnSend.PerformClick()
        Else
            Me.cbxLoopSend.Checked = False
        End If
    End Sub

    Private Sub nudLoopInterval_ValueChanged(sender As Object, e As EventArgs) Handles nudLoopInterval.ValueChanged
        ' Keeps a running loop's interval in step with the numeric box.
        Me.Timer1.Interval = Me.nudLoopInterval.Value
    End Sub

    Private Sub cmsSendTools_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmsSendTools.Opening
        Try
            ' Clipboard access can throw, so the whole update is guarded.
            Me.tsmUndo.Enabled = Me.txtSend.CanUndo

            Me.tsmCut.Enabled = Me.txtSend.SelectionLength > 0
            Me.tsmCopy.Enabled = Me.txtSend.SelectionLength > 0
            Me.tsmDel.Enabled = Me.txtSend.SelectionLength > 0

            Me.tsmPaste.Enabled = My.Computer.Clipboard.ContainsText
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tsmTopLevel_CheckedChanged(sender As Object, e As EventArgs) Handles tsmTopLevel.CheckedChanged
        ' The config is written only when the value really changes, then the value is applied to
        ' the form.
        If CFG.TopMost <> Me.tsmTopLevel.Checked Then
            CFG.TopMost = Me.tsmTopLevel.Checked
            ConfigHelper.Save(CFG)
        End If
        Me.TopMost = CFG.TopMost
    End Sub

    Public Sub RefreshComPort()
        ' The previous choice is kept by matching the items' display text.
        Dim s As String = Me.cbxCom.Text
        Me.cbxCom.Items.Clear()
        Me.cbxCom.Items.AddRange(Func.GetPorts)

        If Not String.IsNullOrEmpty(s) Then
            For i = 0 To Me.cbxCom.Items.Count - 1
                If Me.cbxCom.Items(i).ToString = s Then
                    Me.cbxCom.SelectedIndex = i
                    Return
                End If
            Next
        End If

        ' When the previous text does not match, the project's port is tried by name, then the
        ' first port. With no ports at all, nothing is selected.
        If Me.cbxCom.Items.Count > 0 Then
            If Not String.IsNullOrEmpty(Me.CurrPrj.Com) Then
                s = Me.CurrPrj.Com
                For i = 0 To Me.cbxCom.Items.Count - 1
                    If CType(Me.cbxCom.Items(i), PortInfo).Name = s Then
                        Me.cbxCom.SelectedIndex = i
                        Return
                    End If
                Next
            End If
            Me.cbxCom.SelectedIndex = 0
        End If
    End Sub

    Public Sub Init()
        ' RefreshComPort favours the port shown before. The loop below then prefers the project's
        ' port when it is present.
        Me.RefreshComPort()

        If Not String.IsNullOrEmpty(Me.CurrPrj.Com) Then
            For i = 0 To Me.cbxCom.Items.Count - 1
                If CType(Me.cbxCom.Items(i), PortInfo).Name = Me.CurrPrj.Com Then
                    Me.cbxCom.SelectedIndex = i
                    Exit For
                End If
            Next
        End If

        ' An empty setting defaults to 9600 baud, 8 data bits, no parity, one stop bit and no
        ' handshake, and the default is written back into the project. A baud rate missing from
        ' the list is added as a new item, while other unknown values fall back to the first item.
        If String.IsNullOrEmpty(Me.CurrPrj.Baudrate) Then Me.CurrPrj.Baudrate = "9600"
        Me.cbxBaudrate.SelectedIndex = Me.cbxBaudrate.Items.IndexOf(Me.CurrPrj.Baudrate)
        If Me.cbxBaudrate.SelectedIndex = -1 Then
            Me.cbxBaudrate.Items.Add(Me.CurrPrj.Baudrate)
            Me.cbxBaudrate.SelectedIndex = Me.cbxBaudrate.Items.Count - 1
        End If

        If String.IsNullOrEmpty(Me.CurrPrj.DataBit) Then Me.CurrPrj.DataBit = "8"
        Me.cbxDataBits.SelectedIndex = Me.cbxDataBits.Items.IndexOf(Me.CurrPrj.DataBit)
        If Me.cbxDataBits.SelectedIndex = -1 Then Me.cbxDataBits.SelectedIndex = 0

        If String.IsNullOrEmpty(Me.CurrPrj.Parity) Then Me.CurrPrj.Parity = "None"
        Me.cbxParity.SelectedIndex = Me.cbxParity.Items.IndexOf(Me.CurrPrj.Parity)
        If Me.cbxParity.SelectedIndex = -1 Then Me.cbxParity.SelectedIndex = 0

        If String.IsNullOrEmpty(Me.CurrPrj.StopBits) Then Me.CurrPrj.StopBits = "One"
        Me.cbxStopBits.SelectedIndex = Me.cbxStopBits.Items.IndexOf(Me.CurrPrj.StopBits)
        If Me.cbxStopBits.SelectedIndex = -1 Then Me.cbxStopBits.SelectedIndex = 0

        If String.IsNullOrEmpty(Me.CurrPrj.Handshake) Then Me.CurrPrj.Handshake = "None"
        Me.cbxHandshake.SelectedIndex = Me.cbxHandshake.Items.IndexOf(Me.CurrPrj.Handshake)
        If Me.cbxHandshake.SelectedIndex = -1 Then Me.cbxHandshake.SelectedIndex = 0

        ' Each assignment that changes a box raises its CheckedChanged handler, which writes the
        ' value back to the project. For hex sending, that handler also converts any text already
        ' in the send box.
        Me.cbxSendByHex.Checked = Me.CurrPrj.SendByHex
        Me.cbxSendWithNewLine.Checked = Me.CurrPrj.SendWithNewLine
        Me.cbxDisplayHex.Checked = Me.CurrPrj.DisplayHex
        Me.cbxDisplayTime.Checked = Me.CurrPrj.DisplayTime
        Me.cbxRTS.Checked = Me.CurrPrj.RTS
        Me.cbxDTR.Checked = Me.CurrPrj.DTR

        ' Only the designer's columns are shown, which keeps the column indices used in
        ' dgvList_CellClick stable.
        Me.dgvList.AutoGenerateColumns = False
        Me.dgvList.DataSource = Nothing
        Me.dgvList.DataSource = Me.CurrPrj.Orders

        Me.UpdateSendRecvNum()

        ' Cleared after every control update, so a freshly loaded or new project starts out
        ' unmodified.
        Me.CurrPrj.changed = False

        ' An unsaved project shows "未命名" in the title.
        Me.Text = String.Format("{0} - {1}", My.Application.Info.Title, If(String.IsNullOrEmpty(Me.CurrPrj.fn), "未命名", Path.GetFileName(Me.CurrPrj.fn)))
    End Sub

    Public Sub UpdateSendRecvNum()
        ' Func.AutoUnit formats the byte counts for the status bar.
        Me.tslSendRecv.Text = String.Format("发送 {0} 接收 {1}", Func.AutoUnit(Me.CurrPrj.SendNum), Func.AutoUnit(Me.CurrPrj.RecvNum))
    End Sub

    Private Sub FillTools()
        Dim asm As Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly

        For Each tp As Type In asm.GetTypes
            ' Matches types by the interface name only. An instance is created just to read its
            ' Text, and each match adds one item to each of the three tool menus, all tagged with
            ' the Type.
            If tp.GetInterface(GetType(ITools).Name) IsNot Nothing Then
                Dim tools As ITools = asm.CreateInstance(tp.FullName)

                Dim tsm As New ToolStripMenuItem With {.Text = tools.Text, .Tag = tp}
                Me.tsmTools.DropDownItems.Add(tsm)

                Dim tsmRich As New ToolStripMenuItem With {.Text = tools.Text, .Tag = tp}
                Me.tsmRichTools.DropDownItems.Add(tsmRich)

                Dim tsmSend As New ToolStripMenuItem With {.Text = tools.Text, .Tag = tp}
                Me.tsmSendTools.DropDownItems.Add(tsmSend)
            End If
        Next
    End Sub

    Public Sub SetControlState(ByVal v As Boolean)
        ' Locks or unlocks only the direct ComboBox and CheckBox children of tlbCom, so port
        ' settings cannot change while the port is open.
        For Each c As Control In Me.tlbCom.Controls
            If TypeOf c Is ComboBox OrElse TypeOf c Is CheckBox Then
                c.Enabled = v
            End If
        Next
    End Sub

    Private Sub OpenPort()
        Try
            ' Handlers are detached before the old port is closed, so no event from the old
            ' instance reaches the form.
            If sp IsNot Nothing Then
                RemoveHandler sp.DataReceived, AddressOf DataReceived
                RemoveHandler sp.ErrorReceived, AddressOf ErrorReceived
                If sp.IsOpen Then sp.Close()
                sp = Nothing
            End If
        Catch ex As Exception

        End Try

        Try
            sp = New SerialPort
            ' Each setting is read from its control, applied to the port and written back to the
            ' project in normalised form; baud text "115200" becomes 115200 and is stored as
            ' "115200". Non-numeric baud text gives 0, which the port rejects. Enum.Parse needs
            ' the exact enum names, such as "None" or "One".
            sp.PortName = CType(Me.cbxCom.SelectedItem, PortInfo).Name
            Me.CurrPrj.Com = sp.PortName
            sp.BaudRate = CInt(Val(Me.cbxBaudrate.Text))
            Me.CurrPrj.Baudrate = CStr(sp.BaudRate)
            sp.Parity = CType([Enum].Parse(GetType(Parity), Me.cbxParity.Text), Parity)
            Me.CurrPrj.Parity = sp.Parity.ToString
            sp.DataBits = CInt(Val(Me.cbxDataBits.Text))
            Me.CurrPrj.DataBit = CStr(sp.DataBits)
            sp.StopBits = CType([Enum].Parse(GetType(StopBits), Me.cbxStopBits.Text), StopBits)
            Me.CurrPrj.StopBits = sp.StopBits.ToString
            sp.Handshake = CType([Enum].Parse(GetType(Handshake), Me.cbxHandshake.Text), Handshake)
            Me.CurrPrj.Handshake = sp.Handshake.ToString
            sp.RtsEnable = Me.cbxRTS.Checked
            Me.CurrPrj.RTS = sp.RtsEnable
            sp.DtrEnable = Me.cbxDTR.Checked
            Me.CurrPrj.DTR = sp.DtrEnable

            ' Reads and writes time out after 500 ms. DataReceived is raised once a single byte is
            ' buffered. The read buffer is 1048576 bytes (1024 * 1024).
            sp.ReadTimeout = 500
            sp.WriteTimeout = 500
            sp.ReceivedBytesThreshold = 1
            sp.ReadBufferSize = 1048576

            AddHandler sp.DataReceived, AddressOf DataReceived
            AddHandler sp.ErrorReceived, AddressOf ErrorReceived

            sp.Open()

            ' Reached only after Open succeeds. On any failure the message goes to the status bar
            ' and the controls stay unlocked.
            Me.btnOpenClose.Image = My.Resources.nav_plain_green
            Me.tslCom.Image = My.Resources.nav_plain_green
            Me.btnOpenClose.Text = "关闭"
            Me.SetControlState(False)
            Me.tslState.Text = "打开端口成功"
        Catch ex As Exception
            Me.tslState.Text = ex.Message
        End Try
    End Sub

    Private Sub ClosePort()
        Try
            ' The SerialPort object is kept after closing, and the next OpenPort discards it.
            If sp IsNot Nothing AndAlso sp.IsOpen Then sp.Close()
            Me.tslState.Text = "串口已关闭"
            Me.btnOpenClose.Image = My.Resources.nav_plain_red
            Me.tslCom.Image = My.Resources.nav_plain_red
            Me.btnOpenClose.Text = "打开"
            Me.SetControlState(True)
        Catch ex As Exception
            Me.tslState.Text = ex.Message
        End Try
    End Sub

    Public Function WriteData(ByVal bt As Byte()) As Boolean
        Try
            ' Sends open the port on demand. If opening fails, the write throws and the catch
            ' reports it.
            If sp Is Nothing OrElse Not sp.IsOpen Then Me.OpenPort()
            sp.Write(bt, 0, bt.Length)
            ' Only bytes that were written without an exception are counted.
            Me.CurrPrj.SendNum += bt.Length
            Return True
        Catch ex As Exception
            Me.tslState.Text = ex.Message
        End Try
        Return False
    End Function

    Public Sub EditOrder(ByVal od As Order)
        ' The dialog edits the same Order object in place, so refreshing the grid is enough and no
        ' rebinding is needed.
        Dim frm As New frmEditOrder(Me.CurrPrj.SendByHex, od) With {.Text = "修改指令"}
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            od.Ct = frm.txtCt.Text
            od.Name = frm.txtName.Text
            Me.dgvList.Refresh()
            Me.CurrPrj.changed = True
        End If
    End Sub

    Public Sub SendOrder(ByVal od As Order)
        Dim buffer() As Byte

        ' The stored content is hex notation. Hex mode parses it directly, while text mode first
        ' turns it back into text and then encodes it. The newline is added in the matching
        ' notation.
        If Me.cbxSendByHex.Checked Then
            buffer = HexHelper.Hex2Buf(od.Ct & If(Me.cbxSendWithNewLine.Checked, " 0d 0a", ""))
        Else
            buffer = HexHelper.Str2Buf(HexHelper.Hex2Str(od.Ct) & If(Me.cbxSendWithNewLine.Checked, vbCrLf, ""))
        End If

        Dim m = New Msg(buffer) With {.IsRecv = False}
        Me.CurrPrj.Msgs.Add(m)

        RichHelper.AddLine(Me.rich, CurrPrj, m)

        WriteData(buffer)
    End Sub

    Public Sub SaveAs()
        Dim sfd As New SaveFileDialog With {.Filter = "项目文件|*.prj", .InitialDirectory = PathHelper.GetDefaultFolder}

        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The file name and title change only when the save succeeds. A cancelled dialog
            ' leaves the project untouched.
            Dim ok As Boolean = ProjectHelper.Save(Me.CurrPrj, sfd.FileName)
            If ok Then
                Me.CurrPrj.fn = sfd.FileName
                Me.Text = String.Format("{0} - {1}", My.Application.Info.Title, Path.GetFileName(Me.CurrPrj.fn))
                MessageBox.Show("保存项目成功!", "提示", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        End If
    End Sub

End Class
