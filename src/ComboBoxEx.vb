' Widens the combo box's drop-down list so the longest item text fits, when AutoDropDownListWidth
' is set; the width is recomputed each time the list opens.
Imports System.Drawing
Imports System.Windows.Forms

Public Class ComboBoxEx
    Inherits ComboBox

    Property AutoDropDownListWidth As Boolean


    Protected Overrides Sub OnDropDown(e As EventArgs)
        MyBase.OnDropDown(e)
        If AutoDropDownListWidth Then AdjustComboBoxDropDownListWidth()
    End Sub

    Private Sub AdjustComboBoxDropDownListWidth()
        Using g As Graphics = CreateGraphics()
            Dim font As Font = Me.Font
            Dim width As Integer
            Dim vertScrollBarWidth As Integer

            Try
                ' The control's own width is the minimum, so the list is never narrower than the
                ' box.
                width = Me.Width
                ' Room for a scroll bar is added only when items exceed MaxDropDownItems.
                vertScrollBarWidth = If((Items.Count > Me.MaxDropDownItems), System.Windows.Forms.SystemInformation.VerticalScrollBarWidth, 0)

                For Each s In Items
                    If s IsNot Nothing Then
                        Dim newWidth As Integer = CInt((g.MeasureString(s.ToString().Trim(), font).Width + vertScrollBarWidth))
                        If width < newWidth Then
                            width = newWidth
                        End If
                    End If
                Next

                ' Never shrinks: a DropDownWidth of 300 against a measured 250 stays 300.
                Me.DropDownWidth = If((Me.DropDownWidth > width), Me.DropDownWidth, width)
            Catch
            End Try

        End Using
    End Sub
End Class
