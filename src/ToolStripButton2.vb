''' <summary>
''' Wraps a Button as a tool strip item that the designer offers in every tool strip type, and
''' passes the button's image and image alignment straight through.
''' </summary>
<System.Windows.Forms.Design.ToolStripItemDesignerAvailabilityAttribute(System.Windows.Forms.Design.ToolStripItemDesignerAvailability.All)>
Public Class ToolStripButton2
    Inherits ToolStripControlHost

    Public Sub New()
        MyBase.New(New Button())
    End Sub

    Public Property Img As System.Drawing.Image
        Get
            ' Control holds the Button handed to the base constructor, so this cast succeeds.
            Return CType(Control, Button).Image
        End Get
        Set(value As System.Drawing.Image)
            CType(Control, Button).Image = value
        End Set
    End Property

    Public Property ImgAlign As System.Drawing.ContentAlignment
        Get
            Return CType(Control, Button).ImageAlign
        End Get
        Set(value As System.Drawing.ContentAlignment)
            CType(Control, Button).ImageAlign = value
        End Set
    End Property

End Class
