''' <summary>
''' Hosts a TableLayoutPanel as a tool strip item available in the designer, and exposes the panel's
''' own column style collection, so edits through Columns change its layout.
''' </summary>
<System.Windows.Forms.Design.ToolStripItemDesignerAvailabilityAttribute(System.Windows.Forms.Design.ToolStripItemDesignerAvailability.All)>
Public Class ToolStripTable
    Inherits ToolStripControlHost

    Public Sub New()
        MyBase.New(New TableLayoutPanel())
    End Sub

    Public ReadOnly Property Columns As System.Windows.Forms.TableLayoutColumnStyleCollection
        Get
            Return CType(Control, TableLayoutPanel).ColumnStyles
        End Get
    End Property

End Class
