<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tlbCom = New System.Windows.Forms.TableLayoutPanel()
        Me.btnOpenClose = New System.Windows.Forms.Button()
        Me.cbxDTR = New System.Windows.Forms.CheckBox()
        Me.cbxRTS = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbxCom = New Renraro.ComboBoxEx()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbxBaudrate = New System.Windows.Forms.ComboBox()
        Me.cbxDataBits = New System.Windows.Forms.ComboBox()
        Me.cbxParity = New System.Windows.Forms.ComboBox()
        Me.cbxStopBits = New System.Windows.Forms.ComboBox()
        Me.cbxHandshake = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rich = New System.Windows.Forms.RichTextBox()
        Me.cmsRich = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmCopyFromRich = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRichSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmClearRich = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmRichTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnClearMsg = New System.Windows.Forms.Button()
        Me.cbxDisplayTime = New System.Windows.Forms.CheckBox()
        Me.cbxDisplayHex = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnSendMenu = New System.Windows.Forms.Button()
        Me.txtSend = New System.Windows.Forms.TextBox()
        Me.cmsSendTools = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmSendTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgvList = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Columnname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.cbxLoopSend = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.nudLoopInterval = New System.Windows.Forms.NumericUpDown()
        Me.cbxSendByHex = New System.Windows.Forms.CheckBox()
        Me.cbxSendWithNewLine = New System.Windows.Forms.CheckBox()
        Me.cmsOrder = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmSendOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmEditOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRemoveOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOpenPrj = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSavePrj = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmOther = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.tslCalc = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmNotepad = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTopLevel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tslState = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslSendRecv = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslCom = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmsSendMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmSaveOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmClearSend = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.tlbCom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.cmsRich.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.cmsSendTools.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLoopInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsOrder.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStripContainer1.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.cmsSendMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlbCom
        '
        Me.tlbCom.AutoSize = True
        Me.tlbCom.BackColor = System.Drawing.Color.White
        Me.tlbCom.ColumnCount = 8
        Me.tlbCom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlbCom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlbCom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlbCom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlbCom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlbCom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlbCom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlbCom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlbCom.Controls.Add(Me.btnOpenClose, 7, 0)
        Me.tlbCom.Controls.Add(Me.cbxDTR, 6, 1)
        Me.tlbCom.Controls.Add(Me.cbxRTS, 6, 0)
        Me.tlbCom.Controls.Add(Me.Label1, 0, 0)
        Me.tlbCom.Controls.Add(Me.cbxCom, 1, 0)
        Me.tlbCom.Controls.Add(Me.Label2, 2, 0)
        Me.tlbCom.Controls.Add(Me.Label3, 4, 0)
        Me.tlbCom.Controls.Add(Me.Label4, 0, 1)
        Me.tlbCom.Controls.Add(Me.Label5, 2, 1)
        Me.tlbCom.Controls.Add(Me.Label6, 4, 1)
        Me.tlbCom.Controls.Add(Me.cbxBaudrate, 3, 0)
        Me.tlbCom.Controls.Add(Me.cbxDataBits, 5, 0)
        Me.tlbCom.Controls.Add(Me.cbxParity, 1, 1)
        Me.tlbCom.Controls.Add(Me.cbxStopBits, 3, 1)
        Me.tlbCom.Controls.Add(Me.cbxHandshake, 5, 1)
        Me.tlbCom.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlbCom.Location = New System.Drawing.Point(0, 0)
        Me.tlbCom.Name = "tlbCom"
        Me.tlbCom.RowCount = 2
        Me.tlbCom.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlbCom.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlbCom.Size = New System.Drawing.Size(815, 52)
        Me.tlbCom.TabIndex = 0
        '
        'btnOpenClose
        '
        Me.btnOpenClose.Image = Global.Renraro.My.Resources.Resources.nav_plain_red
        Me.btnOpenClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOpenClose.Location = New System.Drawing.Point(461, 3)
        Me.btnOpenClose.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnOpenClose.Name = "btnOpenClose"
        Me.tlbCom.SetRowSpan(Me.btnOpenClose, 2)
        Me.btnOpenClose.Size = New System.Drawing.Size(80, 46)
        Me.btnOpenClose.TabIndex = 15
        Me.btnOpenClose.Text = "打开"
        Me.btnOpenClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOpenClose.UseVisualStyleBackColor = True
        '
        'cbxDTR
        '
        Me.cbxDTR.AutoSize = True
        Me.cbxDTR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxDTR.Location = New System.Drawing.Point(414, 29)
        Me.cbxDTR.Name = "cbxDTR"
        Me.cbxDTR.Size = New System.Drawing.Size(42, 20)
        Me.cbxDTR.TabIndex = 19
        Me.cbxDTR.Text = "DTR"
        Me.cbxDTR.UseVisualStyleBackColor = True
        '
        'cbxRTS
        '
        Me.cbxRTS.AutoSize = True
        Me.cbxRTS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxRTS.Location = New System.Drawing.Point(414, 3)
        Me.cbxRTS.Name = "cbxRTS"
        Me.cbxRTS.Size = New System.Drawing.Size(42, 20)
        Me.cbxRTS.TabIndex = 18
        Me.cbxRTS.Text = "RTS"
        Me.cbxRTS.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "串口号"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxCom
        '
        Me.cbxCom.AutoDropDownListWidth = True
        Me.cbxCom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxCom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxCom.DropDownWidth = 200
        Me.cbxCom.FormattingEnabled = True
        Me.cbxCom.Location = New System.Drawing.Point(50, 3)
        Me.cbxCom.Name = "cbxCom"
        Me.cbxCom.Size = New System.Drawing.Size(80, 20)
        Me.cbxCom.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(136, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 26)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "波特率"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(269, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 26)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "数据位"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 26)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "校验位"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(136, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 26)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "停止位"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(269, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 26)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "握手协议"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxBaudrate
        '
        Me.cbxBaudrate.FormattingEnabled = True
        Me.cbxBaudrate.Items.AddRange(New Object() {"150", "300", "600", "1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200", "128000", "256000", "460800", "921600"})
        Me.cbxBaudrate.Location = New System.Drawing.Point(183, 3)
        Me.cbxBaudrate.Name = "cbxBaudrate"
        Me.cbxBaudrate.Size = New System.Drawing.Size(80, 20)
        Me.cbxBaudrate.TabIndex = 7
        '
        'cbxDataBits
        '
        Me.cbxDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDataBits.FormattingEnabled = True
        Me.cbxDataBits.Items.AddRange(New Object() {"8", "7", "6", "5"})
        Me.cbxDataBits.Location = New System.Drawing.Point(328, 3)
        Me.cbxDataBits.Name = "cbxDataBits"
        Me.cbxDataBits.Size = New System.Drawing.Size(80, 20)
        Me.cbxDataBits.TabIndex = 8
        '
        'cbxParity
        '
        Me.cbxParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxParity.FormattingEnabled = True
        Me.cbxParity.Items.AddRange(New Object() {"None", "Even", "Odd", "Mark", "Space"})
        Me.cbxParity.Location = New System.Drawing.Point(50, 29)
        Me.cbxParity.Name = "cbxParity"
        Me.cbxParity.Size = New System.Drawing.Size(80, 20)
        Me.cbxParity.TabIndex = 9
        '
        'cbxStopBits
        '
        Me.cbxStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxStopBits.FormattingEnabled = True
        Me.cbxStopBits.Items.AddRange(New Object() {"None", "One", "Two", "OnePointFive"})
        Me.cbxStopBits.Location = New System.Drawing.Point(183, 29)
        Me.cbxStopBits.Name = "cbxStopBits"
        Me.cbxStopBits.Size = New System.Drawing.Size(80, 20)
        Me.cbxStopBits.TabIndex = 10
        '
        'cbxHandshake
        '
        Me.cbxHandshake.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxHandshake.FormattingEnabled = True
        Me.cbxHandshake.Items.AddRange(New Object() {"None", "RequestToSend", "XOnXOff"})
        Me.cbxHandshake.Location = New System.Drawing.Point(328, 29)
        Me.cbxHandshake.Name = "cbxHandshake"
        Me.cbxHandshake.Size = New System.Drawing.Size(80, 20)
        Me.cbxHandshake.TabIndex = 11
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel3.SetColumnSpan(Me.Panel1, 6)
        Me.Panel1.Controls.Add(Me.rich)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(438, 377)
        Me.Panel1.TabIndex = 13
        '
        'rich
        '
        Me.rich.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rich.ContextMenuStrip = Me.cmsRich
        Me.rich.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rich.Location = New System.Drawing.Point(0, 0)
        Me.rich.Name = "rich"
        Me.rich.Size = New System.Drawing.Size(436, 375)
        Me.rich.TabIndex = 12
        Me.rich.Text = ""
        '
        'cmsRich
        '
        Me.cmsRich.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmCopyFromRich, Me.tsmRichSaveAs, Me.ToolStripSeparator5, Me.tsmClearRich, Me.ToolStripSeparator6, Me.tsmRichTools})
        Me.cmsRich.Name = "cmsRich"
        Me.cmsRich.Size = New System.Drawing.Size(117, 104)
        '
        'tsmCopyFromRich
        '
        Me.tsmCopyFromRich.Name = "tsmCopyFromRich"
        Me.tsmCopyFromRich.Size = New System.Drawing.Size(116, 22)
        Me.tsmCopyFromRich.Text = "复制(&C)"
        '
        'tsmRichSaveAs
        '
        Me.tsmRichSaveAs.Name = "tsmRichSaveAs"
        Me.tsmRichSaveAs.Size = New System.Drawing.Size(116, 22)
        Me.tsmRichSaveAs.Text = "另存(&S)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(113, 6)
        '
        'tsmClearRich
        '
        Me.tsmClearRich.Name = "tsmClearRich"
        Me.tsmClearRich.Size = New System.Drawing.Size(116, 22)
        Me.tsmClearRich.Text = "清空"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(113, 6)
        '
        'tsmRichTools
        '
        Me.tsmRichTools.Name = "tsmRichTools"
        Me.tsmRichTools.Size = New System.Drawing.Size(116, 22)
        Me.tsmRichTools.Text = "工具"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 52)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(815, 416)
        Me.SplitContainer1.SplitterDistance = 444
        Me.SplitContainer1.TabIndex = 1
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 6
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.btnClearMsg, 5, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.cbxDisplayTime, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.cbxDisplayHex, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(444, 416)
        Me.TableLayoutPanel3.TabIndex = 14
        '
        'btnClearMsg
        '
        Me.btnClearMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClearMsg.Location = New System.Drawing.Point(366, 383)
        Me.btnClearMsg.Margin = New System.Windows.Forms.Padding(0, 0, 3, 3)
        Me.btnClearMsg.Name = "btnClearMsg"
        Me.btnClearMsg.Size = New System.Drawing.Size(75, 30)
        Me.btnClearMsg.TabIndex = 16
        Me.btnClearMsg.Text = "清空"
        Me.btnClearMsg.UseVisualStyleBackColor = True
        '
        'cbxDisplayTime
        '
        Me.cbxDisplayTime.AutoSize = True
        Me.cbxDisplayTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxDisplayTime.Location = New System.Drawing.Point(69, 386)
        Me.cbxDisplayTime.Name = "cbxDisplayTime"
        Me.cbxDisplayTime.Size = New System.Drawing.Size(48, 27)
        Me.cbxDisplayTime.TabIndex = 15
        Me.cbxDisplayTime.Text = "时间"
        Me.cbxDisplayTime.UseVisualStyleBackColor = True
        '
        'cbxDisplayHex
        '
        Me.cbxDisplayHex.AutoSize = True
        Me.cbxDisplayHex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxDisplayHex.Location = New System.Drawing.Point(3, 386)
        Me.cbxDisplayHex.Name = "cbxDisplayHex"
        Me.cbxDisplayHex.Size = New System.Drawing.Size(60, 27)
        Me.cbxDisplayHex.TabIndex = 14
        Me.cbxDisplayHex.Text = "16进制"
        Me.cbxDisplayHex.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 7
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.btnSendMenu, 6, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSend, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.dgvList, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnSend, 5, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.cbxLoopSend, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.nudLoopInterval, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cbxSendByHex, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.cbxSendWithNewLine, 1, 3)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(367, 416)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(75, 268)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 27)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "周期:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSendMenu
        '
        Me.btnSendMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSendMenu.Image = Global.Renraro.My.Resources.Resources.navigate_down
        Me.btnSendMenu.Location = New System.Drawing.Point(334, 383)
        Me.btnSendMenu.Margin = New System.Windows.Forms.Padding(0, 0, 3, 3)
        Me.btnSendMenu.Name = "btnSendMenu"
        Me.btnSendMenu.Size = New System.Drawing.Size(30, 30)
        Me.btnSendMenu.TabIndex = 3
        Me.btnSendMenu.UseVisualStyleBackColor = True
        '
        'txtSend
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtSend, 7)
        Me.txtSend.ContextMenuStrip = Me.cmsSendTools
        Me.txtSend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSend.Location = New System.Drawing.Point(3, 298)
        Me.txtSend.Multiline = True
        Me.txtSend.Name = "txtSend"
        Me.txtSend.Size = New System.Drawing.Size(361, 82)
        Me.txtSend.TabIndex = 0
        '
        'cmsSendTools
        '
        Me.cmsSendTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmUndo, Me.ToolStripSeparator7, Me.tsmCut, Me.tsmCopy, Me.tsmPaste, Me.tsmDel, Me.ToolStripSeparator8, Me.tsmSelectAll, Me.ToolStripSeparator9, Me.tsmSendTools})
        Me.cmsSendTools.Name = "cmsSendTools"
        Me.cmsSendTools.Size = New System.Drawing.Size(118, 176)
        '
        'tsmUndo
        '
        Me.tsmUndo.Name = "tsmUndo"
        Me.tsmUndo.ShowShortcutKeys = False
        Me.tsmUndo.Size = New System.Drawing.Size(117, 22)
        Me.tsmUndo.Text = "撤消(&U)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(114, 6)
        '
        'tsmCut
        '
        Me.tsmCut.Name = "tsmCut"
        Me.tsmCut.ShortcutKeyDisplayString = ""
        Me.tsmCut.Size = New System.Drawing.Size(117, 22)
        Me.tsmCut.Text = "剪切(&T)"
        '
        'tsmCopy
        '
        Me.tsmCopy.Name = "tsmCopy"
        Me.tsmCopy.Size = New System.Drawing.Size(117, 22)
        Me.tsmCopy.Text = "复制(&C)"
        '
        'tsmPaste
        '
        Me.tsmPaste.Name = "tsmPaste"
        Me.tsmPaste.Size = New System.Drawing.Size(117, 22)
        Me.tsmPaste.Text = "粘贴(&P)"
        '
        'tsmDel
        '
        Me.tsmDel.Name = "tsmDel"
        Me.tsmDel.Size = New System.Drawing.Size(117, 22)
        Me.tsmDel.Text = "删除(&D)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(114, 6)
        '
        'tsmSelectAll
        '
        Me.tsmSelectAll.Name = "tsmSelectAll"
        Me.tsmSelectAll.Size = New System.Drawing.Size(117, 22)
        Me.tsmSelectAll.Text = "全选(&A)"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(114, 6)
        '
        'tsmSendTools
        '
        Me.tsmSendTools.Name = "tsmSendTools"
        Me.tsmSendTools.Size = New System.Drawing.Size(117, 22)
        Me.tsmSendTools.Text = "工具"
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AllowUserToResizeColumns = False
        Me.dgvList.AllowUserToResizeRows = False
        Me.dgvList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvList.BackgroundColor = System.Drawing.Color.White
        Me.dgvList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Columnname, Me.Column1, Me.Column2, Me.Column4})
        Me.TableLayoutPanel2.SetColumnSpan(Me.dgvList, 7)
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.Location = New System.Drawing.Point(3, 3)
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        Me.dgvList.RowHeadersVisible = False
        Me.dgvList.RowTemplate.Height = 23
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(361, 262)
        Me.dgvList.TabIndex = 1
        '
        'Column3
        '
        Me.Column3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.NullValue = CType(resources.GetObject("DataGridViewCellStyle1.NullValue"), Object)
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column3.HeaderText = ""
        Me.Column3.Image = Global.Renraro.My.Resources.Resources.bullet_triangle_glass_green
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 30
        '
        'Columnname
        '
        Me.Columnname.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Columnname.DataPropertyName = "Name"
        Me.Columnname.HeaderText = "名称"
        Me.Columnname.Name = "Columnname"
        Me.Columnname.ReadOnly = True
        Me.Columnname.Width = 54
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column1.DataPropertyName = "Ct"
        Me.Column1.HeaderText = "数据"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column2.DataPropertyName = "Remark"
        Me.Column2.HeaderText = "备注"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Visible = False
        '
        'Column4
        '
        Me.Column4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.NullValue = CType(resources.GetObject("DataGridViewCellStyle2.NullValue"), Object)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column4.HeaderText = ""
        Me.Column4.Image = Global.Renraro.My.Resources.Resources.document_edit
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 30
        '
        'btnSend
        '
        Me.btnSend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSend.Image = Global.Renraro.My.Resources.Resources.bullet_triangle_glass_green
        Me.btnSend.Location = New System.Drawing.Point(259, 383)
        Me.btnSend.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 30)
        Me.btnSend.TabIndex = 2
        Me.btnSend.Text = "发送"
        Me.btnSend.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'cbxLoopSend
        '
        Me.cbxLoopSend.AutoSize = True
        Me.cbxLoopSend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxLoopSend.Location = New System.Drawing.Point(3, 271)
        Me.cbxLoopSend.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.cbxLoopSend.Name = "cbxLoopSend"
        Me.cbxLoopSend.Size = New System.Drawing.Size(72, 21)
        Me.cbxLoopSend.TabIndex = 4
        Me.cbxLoopSend.Text = "定时发送"
        Me.cbxLoopSend.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(220, 268)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 27)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "毫秒"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudLoopInterval
        '
        Me.nudLoopInterval.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nudLoopInterval.Location = New System.Drawing.Point(165, 271)
        Me.nudLoopInterval.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.nudLoopInterval.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.nudLoopInterval.Minimum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nudLoopInterval.Name = "nudLoopInterval"
        Me.nudLoopInterval.Size = New System.Drawing.Size(55, 21)
        Me.nudLoopInterval.TabIndex = 6
        Me.nudLoopInterval.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'cbxSendByHex
        '
        Me.cbxSendByHex.AutoSize = True
        Me.cbxSendByHex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxSendByHex.Location = New System.Drawing.Point(3, 386)
        Me.cbxSendByHex.Name = "cbxSendByHex"
        Me.cbxSendByHex.Size = New System.Drawing.Size(69, 27)
        Me.cbxSendByHex.TabIndex = 8
        Me.cbxSendByHex.Text = "16进制"
        Me.cbxSendByHex.UseVisualStyleBackColor = True
        '
        'cbxSendWithNewLine
        '
        Me.cbxSendWithNewLine.AutoSize = True
        Me.cbxSendWithNewLine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxSendWithNewLine.Location = New System.Drawing.Point(78, 386)
        Me.cbxSendWithNewLine.Name = "cbxSendWithNewLine"
        Me.cbxSendWithNewLine.Size = New System.Drawing.Size(84, 27)
        Me.cbxSendWithNewLine.TabIndex = 9
        Me.cbxSendWithNewLine.Text = "换行符\r\n"
        Me.cbxSendWithNewLine.UseVisualStyleBackColor = True
        '
        'cmsOrder
        '
        Me.cmsOrder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSendOrder, Me.ToolStripSeparator4, Me.tsmEditOrder, Me.tsmRemoveOrder})
        Me.cmsOrder.Name = "ContextMenuStrip1"
        Me.cmsOrder.Size = New System.Drawing.Size(101, 76)
        '
        'tsmSendOrder
        '
        Me.tsmSendOrder.Image = Global.Renraro.My.Resources.Resources.bullet_triangle_glass_green
        Me.tsmSendOrder.Name = "tsmSendOrder"
        Me.tsmSendOrder.Size = New System.Drawing.Size(100, 22)
        Me.tsmSendOrder.Text = "发送"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(97, 6)
        '
        'tsmEditOrder
        '
        Me.tsmEditOrder.Image = Global.Renraro.My.Resources.Resources.document_edit
        Me.tsmEditOrder.Name = "tsmEditOrder"
        Me.tsmEditOrder.Size = New System.Drawing.Size(100, 22)
        Me.tsmEditOrder.Text = "编辑"
        '
        'tsmRemoveOrder
        '
        Me.tsmRemoveOrder.Image = Global.Renraro.My.Resources.Resources.delete
        Me.tsmRemoveOrder.Name = "tsmRemoveOrder"
        Me.tsmRemoveOrder.Size = New System.Drawing.Size(100, 22)
        Me.tsmRemoveOrder.Text = "删除"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFile, Me.tsmTools, Me.tsmWindow, Me.tsmHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(815, 25)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsmFile
        '
        Me.tsmFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmNew, Me.tsmOpenPrj, Me.tsmSavePrj, Me.tsmSaveAs, Me.ToolStripSeparator1, Me.tsmOther, Me.ToolStripSeparator3, Me.tsmExit})
        Me.tsmFile.Name = "tsmFile"
        Me.tsmFile.Size = New System.Drawing.Size(44, 21)
        Me.tsmFile.Text = "文件"
        '
        'tsmNew
        '
        Me.tsmNew.Image = Global.Renraro.My.Resources.Resources.document
        Me.tsmNew.Name = "tsmNew"
        Me.tsmNew.Size = New System.Drawing.Size(160, 22)
        Me.tsmNew.Text = "新建项目"
        '
        'tsmOpenPrj
        '
        Me.tsmOpenPrj.Name = "tsmOpenPrj"
        Me.tsmOpenPrj.Size = New System.Drawing.Size(160, 22)
        Me.tsmOpenPrj.Text = "打开项目"
        '
        'tsmSavePrj
        '
        Me.tsmSavePrj.Image = Global.Renraro.My.Resources.Resources.floppy_disks
        Me.tsmSavePrj.Name = "tsmSavePrj"
        Me.tsmSavePrj.Size = New System.Drawing.Size(160, 22)
        Me.tsmSavePrj.Text = "保存"
        '
        'tsmSaveAs
        '
        Me.tsmSaveAs.Name = "tsmSaveAs"
        Me.tsmSaveAs.Size = New System.Drawing.Size(160, 22)
        Me.tsmSaveAs.Text = "项目另存为"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(157, 6)
        '
        'tsmOther
        '
        Me.tsmOther.Name = "tsmOther"
        Me.tsmOther.Size = New System.Drawing.Size(160, 22)
        Me.tsmOther.Text = "最近使用的项目"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(157, 6)
        '
        'tsmExit
        '
        Me.tsmExit.Name = "tsmExit"
        Me.tsmExit.Size = New System.Drawing.Size(160, 22)
        Me.tsmExit.Text = "退出"
        '
        'tsmTools
        '
        Me.tsmTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslCalc, Me.tsmNotepad, Me.ToolStripSeparator10})
        Me.tsmTools.Name = "tsmTools"
        Me.tsmTools.Size = New System.Drawing.Size(44, 21)
        Me.tsmTools.Text = "工具"
        '
        'tslCalc
        '
        Me.tslCalc.Name = "tslCalc"
        Me.tslCalc.Size = New System.Drawing.Size(112, 22)
        Me.tslCalc.Text = "计算器"
        '
        'tsmNotepad
        '
        Me.tsmNotepad.Name = "tsmNotepad"
        Me.tsmNotepad.Size = New System.Drawing.Size(112, 22)
        Me.tsmNotepad.Text = "记事本"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(109, 6)
        '
        'tsmWindow
        '
        Me.tsmWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmTopLevel})
        Me.tsmWindow.Name = "tsmWindow"
        Me.tsmWindow.Size = New System.Drawing.Size(44, 21)
        Me.tsmWindow.Text = "窗口"
        '
        'tsmTopLevel
        '
        Me.tsmTopLevel.CheckOnClick = True
        Me.tsmTopLevel.Name = "tsmTopLevel"
        Me.tsmTopLevel.Size = New System.Drawing.Size(124, 22)
        Me.tsmTopLevel.Text = "总在最前"
        '
        'tsmHelp
        '
        Me.tsmHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAbout})
        Me.tsmHelp.Name = "tsmHelp"
        Me.tsmHelp.Size = New System.Drawing.Size(44, 21)
        Me.tsmHelp.Text = "帮助"
        '
        'tsmAbout
        '
        Me.tsmAbout.Name = "tsmAbout"
        Me.tsmAbout.Size = New System.Drawing.Size(100, 22)
        Me.tsmAbout.Text = "关于"
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.BottomToolStripPanel
        '
        Me.ToolStripContainer1.BottomToolStripPanel.Controls.Add(Me.StatusStrip1)
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.SplitContainer1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.tlbCom)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(815, 468)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(815, 519)
        Me.ToolStripContainer1.TabIndex = 3
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslState, Me.ToolStripStatusLabel1, Me.tslSendRecv, Me.tslCom})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(815, 26)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 0
        '
        'tslState
        '
        Me.tslState.Name = "tslState"
        Me.tslState.Size = New System.Drawing.Size(48, 21)
        Me.tslState.Text = " Ready"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(647, 21)
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.Text = " "
        '
        'tslSendRecv
        '
        Me.tslSendRecv.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tslSendRecv.Margin = New System.Windows.Forms.Padding(0, 3, 3, 2)
        Me.tslSendRecv.Name = "tslSendRecv"
        Me.tslSendRecv.Size = New System.Drawing.Size(86, 21)
        Me.tslSendRecv.Text = "发送 0 接收 0"
        '
        'tslCom
        '
        Me.tslCom.Image = Global.Renraro.My.Resources.Resources.nav_plain_red
        Me.tslCom.Name = "tslCom"
        Me.tslCom.Size = New System.Drawing.Size(16, 21)
        '
        'cmsSendMenu
        '
        Me.cmsSendMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSaveOrder, Me.ToolStripSeparator2, Me.tsmClearSend})
        Me.cmsSendMenu.Name = "ContextMenuStrip1"
        Me.cmsSendMenu.Size = New System.Drawing.Size(125, 54)
        '
        'tsmSaveOrder
        '
        Me.tsmSaveOrder.Name = "tsmSaveOrder"
        Me.tsmSaveOrder.Size = New System.Drawing.Size(124, 22)
        Me.tsmSaveOrder.Text = "保存指令"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(121, 6)
        '
        'tsmClearSend
        '
        Me.tsmClearSend.Name = "tsmClearSend"
        Me.tsmClearSend.Size = New System.Drawing.Size(124, 22)
        Me.tsmClearSend.Text = "清空输入"
        '
        'Timer1
        '
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.NullValue = CType(resources.GetObject("DataGridViewCellStyle3.NullValue"), Object)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        Me.DataGridViewImageColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Image = Global.Renraro.My.Resources.Resources.bullet_triangle_glass_green
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 30
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.NullValue = CType(resources.GetObject("DataGridViewCellStyle4.NullValue"), Object)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        Me.DataGridViewImageColumn2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewImageColumn2.HeaderText = "Column4"
        Me.DataGridViewImageColumn2.Image = Global.Renraro.My.Resources.Resources.document_edit
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.Width = 30
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 519)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Renraro"
        Me.tlbCom.ResumeLayout(False)
        Me.tlbCom.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.cmsRich.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.cmsSendTools.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLoopInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsOrder.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStripContainer1.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.cmsSendMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlbCom As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxCom As Renraro.ComboBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbxBaudrate As System.Windows.Forms.ComboBox
    Friend WithEvents cbxDataBits As System.Windows.Forms.ComboBox
    Friend WithEvents cbxParity As System.Windows.Forms.ComboBox
    Friend WithEvents cbxStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents cbxHandshake As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rich As System.Windows.Forms.RichTextBox
    Friend WithEvents btnOpenClose As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents cbxDTR As System.Windows.Forms.CheckBox
    Friend WithEvents cbxRTS As System.Windows.Forms.CheckBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tslState As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtSend As System.Windows.Forms.TextBox
    Friend WithEvents dgvList As System.Windows.Forms.DataGridView
    Friend WithEvents btnSendMenu As System.Windows.Forms.Button
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents cmsSendMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cbxLoopSend As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nudLoopInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmsOrder As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbxSendByHex As System.Windows.Forms.CheckBox
    Friend WithEvents cbxSendWithNewLine As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnClearMsg As System.Windows.Forms.Button
    Friend WithEvents cbxDisplayTime As System.Windows.Forms.CheckBox
    Friend WithEvents cbxDisplayHex As System.Windows.Forms.CheckBox
    Friend WithEvents tsmNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOpenPrj As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSaveOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents tslCalc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmClearSend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslSendRecv As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslCom As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsmSavePrj As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOther As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents tsmSendOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmEditOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRemoveOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsRich As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmCopyFromRich As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmClearRich As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmRichSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRichTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsSendTools As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmSendTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmNotepad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Columnname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents tsmWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTopLevel As System.Windows.Forms.ToolStripMenuItem

End Class
