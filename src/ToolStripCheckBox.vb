<System.Windows.Forms.Design.ToolStripItemDesignerAvailabilityAttribute(System.Windows.Forms.Design.ToolStripItemDesignerAvailability.All)>
<System.ComponentModel.DefaultEvent("CheckedChanged")>
<System.ComponentModel.DefaultProperty("Checked")>
Public Class ToolStripCheckBox
    Inherits ToolStripControlHost
    'Expose ToolStripCheckBox events
    Public Event CheckedChanged(sender As Object, e As EventArgs)
    'Constructor calls base class constructor to create a CheckBox
    Public Sub New()
        ' The hosted control is always a CheckBox, so every CType to CheckBox below holds.
        MyBase.New(New CheckBox())
        ' Transparent lets the strip's background show behind the box.
        Control.BackColor = Color.Transparent
        AddHandler CType(Control, CheckBox).CheckedChanged, AddressOf Checked_Changed
    End Sub

    'Plumb through properties and honor property changes
    Public Property Checked As Boolean
        Get
            Return CType(Control, CheckBox).Checked
        End Get
        Set(value As Boolean)
            ' Assigning the current value raises no CheckedChanged.
            CType(Control, CheckBox).Checked = value
        End Set
    End Property

    Protected Overrides Sub OnSubscribeControlEvents(c As Control)
        'Remember to call base class method
        MyBase.OnSubscribeControlEvents(c)
    End Sub

    Protected Overrides Sub OnUnsubscribeControlEvents(c As Control)
        'Remember to call base class method
        MyBase.OnUnsubscribeControlEvents(c)
    End Sub

    ''' <summary>
    ''' The sender passed on is the inner CheckBox, not this ToolStripCheckBox.
    ''' </summary>
    Private Sub Checked_Changed(sender As Object, e As EventArgs)
        'Raise the CheckedChanged event on the host control
        RaiseEvent CheckedChanged(sender, e)
    End Sub
End Class
