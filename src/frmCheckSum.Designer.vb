<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckSum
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCheckSum))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCalc = New System.Windows.Forms.Button()
        Me.cbxJW = New System.Windows.Forms.CheckBox()
        Me.cbxQF = New System.Windows.Forms.CheckBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.rbtBig = New System.Windows.Forms.RadioButton()
        Me.rbtLittle = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "数据"
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(12, 28)
        Me.txtData.Multiline = True
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(469, 104)
        Me.txtData.TabIndex = 1
        '
        'txtResult
        '
        Me.txtResult.Location = New System.Drawing.Point(12, 157)
        Me.txtResult.Multiline = True
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(469, 73)
        Me.txtResult.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "结果"
        '
        'btnCalc
        '
        Me.btnCalc.Location = New System.Drawing.Point(381, 274)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(100, 30)
        Me.btnCalc.TabIndex = 4
        Me.btnCalc.Text = "计算"
        Me.btnCalc.UseVisualStyleBackColor = True
        '
        'cbxJW
        '
        Me.cbxJW.AutoSize = True
        Me.cbxJW.Location = New System.Drawing.Point(12, 236)
        Me.cbxJW.Name = "cbxJW"
        Me.cbxJW.Size = New System.Drawing.Size(48, 16)
        Me.cbxJW.TabIndex = 5
        Me.cbxJW.Text = "进位"
        Me.cbxJW.UseVisualStyleBackColor = True
        '
        'cbxQF
        '
        Me.cbxQF.AutoSize = True
        Me.cbxQF.Location = New System.Drawing.Point(84, 236)
        Me.cbxQF.Name = "cbxQF"
        Me.cbxQF.Size = New System.Drawing.Size(48, 16)
        Me.cbxQF.TabIndex = 6
        Me.cbxQF.Text = "取反"
        Me.cbxQF.UseVisualStyleBackColor = True
        '
        'lblState
        '
        Me.lblState.Image = My.Resources.Resources.information
        Me.lblState.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblState.Location = New System.Drawing.Point(12, 279)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(113, 21)
        Me.lblState.TabIndex = 7
        Me.lblState.Text = "   已复制到剪贴板"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblState.Visible = False
        '
        'rbtBig
        '
        Me.rbtBig.AutoSize = True
        Me.rbtBig.Checked = True
        Me.rbtBig.Location = New System.Drawing.Point(362, 236)
        Me.rbtBig.Name = "rbtBig"
        Me.rbtBig.Size = New System.Drawing.Size(47, 16)
        Me.rbtBig.TabIndex = 9
        Me.rbtBig.TabStop = True
        Me.rbtBig.Text = "大端"
        Me.rbtBig.UseVisualStyleBackColor = True
        '
        'rbtLittle
        '
        Me.rbtLittle.AutoSize = True
        Me.rbtLittle.Location = New System.Drawing.Point(434, 236)
        Me.rbtLittle.Name = "rbtLittle"
        Me.rbtLittle.Size = New System.Drawing.Size(47, 16)
        Me.rbtLittle.TabIndex = 10
        Me.rbtLittle.Text = "小端"
        Me.rbtLittle.UseVisualStyleBackColor = True
        '
        'frmCheckSum
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(495, 317)
        Me.Controls.Add(Me.rbtLittle)
        Me.Controls.Add(Me.rbtBig)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.cbxQF)
        Me.Controls.Add(Me.cbxJW)
        Me.Controls.Add(Me.btnCalc)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckSum"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "校验和(CheckSum)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCalc As System.Windows.Forms.Button
    Friend WithEvents cbxJW As System.Windows.Forms.CheckBox
    Friend WithEvents cbxQF As System.Windows.Forms.CheckBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents rbtBig As System.Windows.Forms.RadioButton
    Friend WithEvents rbtLittle As System.Windows.Forms.RadioButton
End Class
