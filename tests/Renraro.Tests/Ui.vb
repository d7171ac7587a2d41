Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Renraro's forms as Module1.Main starts them, pumping the message queue between steps.
''' </summary>
Module Ui
    Public Const Device As String = "/tmp/renraro-device"
    Public Const Port As String = "/dev/ttyUSB0"

    ''' <summary>
    ''' CFG first, then the form, as Module1.Main does.
    ''' </summary>
    Function StartForm1() As Form1
        CFG = ConfigHelper.Load
        Dim f As New Form1()
        f.Show()
        Pump()
        Return f
    End Function

    ''' <summary>
    ''' Closes the port and the menus that a test left open, and removes the form without the
    ''' question about saving. Mono fails to paint a menu whose form is gone, and with no handler
    ''' for that error it ends the application, closing the next test's forms.
    ''' </summary>
    Sub Finish(f As Form1)
        If f.btnOpenClose.Text = "关闭" Then f.btnOpenClose.PerformClick()
        f.cmsRich.Close()
        f.cmsSendTools.Close()
        f.tsmFile.HideDropDown()
        f.Dispose()
        Pump()
    End Sub

    Sub Pump(Optional ms As Integer = 100)
        WaitFor(Function() False, ms)
    End Sub

    Function WaitFor(cond As Func(Of Boolean), Optional ms As Integer = 5000) As Boolean
        Dim until = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            If cond() Then Return True
            Threading.Thread.Sleep(10)
        Loop While Now < until
        Return False
    End Function

    ''' <summary>
    ''' Runs act on the first open form that matches as soon as it shows, for modal dialogs.
    ''' </summary>
    Sub WhenShown(match As Func(Of Form, Boolean), act As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim frm = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso match(x))
                               If frm IsNot Nothing Then
                                   t.Stop()
                                   act(frm)
                               End If
                           End Sub
        t.Start()
    End Sub

    Sub WhenShown(Of T As Form)(act As Action(Of T))
        WhenShown(Function(x) TypeOf x Is T, Sub(x) act(CType(x, T)))
    End Sub

    ''' <summary>
    ''' Presses the button of the next message box whose text contains buttonText.
    ''' </summary>
    Sub Answer(buttonText As String)
        WhenShown(Function(x) x.GetType.Name = "MessageBoxForm",
                  Sub(x) AllControls(x).OfType(Of Button).First(Function(b) b.Text.Contains(buttonText)).PerformClick())
    End Sub

    Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>
    ''' Raises a grid's CellClick as a mouse click on that cell does.
    ''' </summary>
    Sub ClickCell(dgv As DataGridView, col As Integer, row As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {New DataGridViewCellEventArgs(col, row)})
        Pump()
    End Sub
    ''' <summary>
    ''' Types the file name into the next open or save dialog and confirms it.
    ''' </summary>
    Sub ChooseFile(fn As String)
        WhenShown(Function(x) x.GetType.Name = "DialogForm",
                  Sub(x)
                      AllControls(x).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fn
                      AllControls(x).OfType(Of Button).First(Function(b) b.Text.Contains("Save") OrElse b.Text.Contains("Open")).PerformClick()
                  End Sub)
    End Sub

    ''' <summary>
    ''' Posts a left click to the control, so that its handler runs from the message loop.
    ''' </summary>
    Sub Click(c As Control)
        Dim xplat = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
        Dim msg = GetType(Control).Assembly.GetType("System.Windows.Forms.Msg")
        Dim post = xplat.GetMethod("PostMessage", BindingFlags.NonPublic Or BindingFlags.Static, Nothing, {GetType(IntPtr), msg, GetType(IntPtr), GetType(IntPtr)}, Nothing)
        Dim pos = New IntPtr((c.Height \ 2) << 16 Or (c.Width \ 2))
        post.Invoke(Nothing, {c.Handle, [Enum].ToObject(msg, &H201), New IntPtr(1), pos})
        post.Invoke(Nothing, {c.Handle, [Enum].ToObject(msg, &H202), IntPtr.Zero, pos})
    End Sub
End Module
