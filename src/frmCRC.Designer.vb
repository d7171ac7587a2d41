<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCRC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCRC))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCalc = New System.Windows.Forms.Button()
        Me.lblState = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbxName = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPoly = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbxWidth = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtInit = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtXorOut = New System.Windows.Forms.TextBox()
        Me.cbxRefin = New System.Windows.Forms.CheckBox()
        Me.cbxRefout = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 107)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "数据"
        '
        'txtData
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtData, 4)
        Me.txtData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtData.Location = New System.Drawing.Point(3, 122)
        Me.txtData.Multiline = True
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(488, 109)
        Me.txtData.TabIndex = 1
        '
        'txtResult
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtResult, 4)
        Me.txtResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtResult.Location = New System.Drawing.Point(3, 254)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(488, 21)
        Me.txtResult.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 239)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "结果"
        '
        'btnCalc
        '
        Me.btnCalc.Location = New System.Drawing.Point(408, 293)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(100, 30)
        Me.btnCalc.TabIndex = 4
        Me.btnCalc.Text = "计算"
        Me.btnCalc.UseVisualStyleBackColor = True
        '
        'lblState
        '
        Me.lblState.Image = My.Resources.Resources.information
        Me.lblState.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblState.Location = New System.Drawing.Point(12, 298)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(390, 21)
        Me.lblState.TabIndex = 7
        Me.lblState.Text = "   已复制到剪贴板"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblState.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtResult, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtData, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbxName, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPoly, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cbxWidth, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtInit, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtXorOut, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cbxRefin, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cbxRefout, 3, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(14, 9)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(494, 278)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 26)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "参数模型"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxName
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbxName, 3)
        Me.cbxName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxName.FormattingEnabled = True
        Me.cbxName.Location = New System.Drawing.Point(80, 3)
        Me.cbxName.Name = "cbxName"
        Me.cbxName.Size = New System.Drawing.Size(411, 20)
        Me.cbxName.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 27)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "多项式(HEX)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPoly
        '
        Me.txtPoly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPoly.Location = New System.Drawing.Point(80, 29)
        Me.txtPoly.Name = "txtPoly"
        Me.txtPoly.Size = New System.Drawing.Size(164, 21)
        Me.txtPoly.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(250, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 27)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "宽度"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxWidth
        '
        Me.cbxWidth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbxWidth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxWidth.FormattingEnabled = True
        Me.cbxWidth.Location = New System.Drawing.Point(327, 29)
        Me.cbxWidth.Name = "cbxWidth"
        Me.cbxWidth.Size = New System.Drawing.Size(164, 20)
        Me.cbxWidth.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(3, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 27)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "初始值(HEX)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInit
        '
        Me.txtInit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInit.Location = New System.Drawing.Point(80, 56)
        Me.txtInit.Name = "txtInit"
        Me.txtInit.Size = New System.Drawing.Size(164, 21)
        Me.txtInit.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(250, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 27)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "异或值(HEX)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtXorOut
        '
        Me.txtXorOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtXorOut.Location = New System.Drawing.Point(327, 56)
        Me.txtXorOut.Name = "txtXorOut"
        Me.txtXorOut.Size = New System.Drawing.Size(164, 21)
        Me.txtXorOut.TabIndex = 13
        '
        'cbxRefin
        '
        Me.cbxRefin.AutoSize = True
        Me.cbxRefin.Location = New System.Drawing.Point(80, 83)
        Me.cbxRefin.Name = "cbxRefin"
        Me.cbxRefin.Size = New System.Drawing.Size(138, 16)
        Me.cbxRefin.TabIndex = 14
        Me.cbxRefin.Text = "输入数据反转(REFIN)"
        Me.cbxRefin.UseVisualStyleBackColor = True
        '
        'cbxRefout
        '
        Me.cbxRefout.AutoSize = True
        Me.cbxRefout.Location = New System.Drawing.Point(327, 83)
        Me.cbxRefout.Name = "cbxRefout"
        Me.cbxRefout.Size = New System.Drawing.Size(144, 16)
        Me.cbxRefout.TabIndex = 15
        Me.cbxRefout.Text = "输出数据反转(REFOUT)"
        Me.cbxRefout.UseVisualStyleBackColor = True
        '
        'frmCRC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 335)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.btnCalc)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCRC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CRC校验"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCalc As System.Windows.Forms.Button
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbxName As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPoly As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbxWidth As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtInit As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtXorOut As System.Windows.Forms.TextBox
    Friend WithEvents cbxRefin As System.Windows.Forms.CheckBox
    Friend WithEvents cbxRefout As System.Windows.Forms.CheckBox
End Class
