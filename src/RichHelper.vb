' Renders project messages into a RichTextBox, one line per message, optionally prefixed by a
' colored 26-character stamp "[yyyy-MM-dd HH:mm:ss.ff R]", with T for sent data. AddLine appends a
' new message. ModifyMsg and ModifyTime rewrite existing lines in place when display options
' change, assuming line i shows currPrj.Msgs(i). Both walk the text by a running offset that adds
' each line's length plus one for its line feed.
Imports System.Linq
Imports System.Drawing

Public Class RichHelper

    Public Shared Sub AddLine(rich As RichTextBox, prj As Project, msg As Msg)
        If prj.DisplayTime Then
            ' The selection is collapsed to the end so that the appended text and the later color
            ' change land after the existing content.
            rich.SelectionStart = rich.TextLength
            rich.SelectionLength = 0
            Dim StartIndex = rich.SelectionStart
            rich.AppendText(String.Format("[{0} {1}]", msg.Tm.ToString("yyyy-MM-dd HH:mm:ss.ff"), If(msg.IsRecv, "R", "T")))
            ' The stamp just appended is reselected to color it: magenta for received, blue for
            ' sent.
            rich.SelectionStart = StartIndex
            rich.SelectionLength = rich.TextLength - StartIndex
            rich.SelectionColor = If(msg.IsRecv, Color.Magenta, Color.Blue)
        End If
        rich.SelectionStart = rich.TextLength
        rich.SelectionLength = 0
        ' The color is reset to black before the body is appended, so the body does not take on
        ' the stamp's color.
        rich.SelectionColor = Color.Black
        If prj.DisplayHex Then
            rich.AppendText(String.Format("{0}{1}", HexHelper.Buf2Hex(msg.Buf), vbLf))
        Else
            rich.AppendText(String.Format("{0}{1}", HexHelper.Buf2String(msg.Buf), vbLf))
        End If
        rich.ScrollToCaret()
    End Sub

    Friend Shared Sub ModifyMsg(rich As RichTextBox, currPrj As Project)
        Dim StartIndex As Integer = 0
        Dim EndIndex As Integer = 0
        Dim TopIndex As Integer = 0

        For i = 0 To Math.Min(currPrj.Msgs.Count, rich.Lines.Count) - 1
            ' A line counts as stamped when it is longer than 25 characters with "[" at index 0
            ' and "]" at index 25, so only the text after the stamp is replaced.
            If rich.Lines(i).Length > 25 AndAlso rich.Lines(i)(0) = "[" AndAlso rich.Lines(i)(25) = "]" Then
                TopIndex = 26
            Else
                TopIndex = 0
            End If
            EndIndex = StartIndex + rich.Lines(i).Length
            TopIndex += StartIndex
            rich.SelectionStart = TopIndex
            rich.SelectionLength = EndIndex - TopIndex
            If currPrj.DisplayHex Then
                rich.SelectedText = HexHelper.Buf2Hex(currPrj.Msgs(i).Buf)
            Else
                rich.SelectedText = HexHelper.Buf2String(currPrj.Msgs(i).Buf)
            End If
            ' Lines is read again after the replacement, so the offset uses the new length: a
            ' 31-character line moves the next start by 32.
            StartIndex += rich.Lines(i).Length + 1
        Next

    End Sub

    Friend Shared Sub ModifyTime(rich As RichTextBox, currPrj As Project)
        Dim StartIndex As Integer = 0
        Dim EndIndex As Integer = 0
        Dim TopIndex As Integer = 0

        For i As Integer = 0 To Math.Min(currPrj.Msgs.Count, rich.Lines.Count) - 1
            If i < rich.Lines.Count Then
                TopIndex = 0
                ' The selection spans only the existing 26-character stamp, or nothing when there
                ' is none, so the new stamp is inserted or the old one removed without touching
                ' the body.
                If rich.Lines(i).Length > 25 AndAlso rich.Lines(i)(0) = "[" AndAlso rich.Lines(i)(25) = "]" Then
                    EndIndex = 26
                Else
                    EndIndex = 0
                End If
                EndIndex = StartIndex + EndIndex
                TopIndex += StartIndex
                rich.SelectionStart = TopIndex
                rich.SelectionLength = EndIndex - TopIndex
                If currPrj.DisplayTime Then
                    ' The color is set on the selection before SelectedText is assigned, so the
                    ' inserted stamp takes that color.
                    rich.SelectionColor = If(currPrj.Msgs(i).IsRecv, Color.Magenta, Color.Blue)
                    rich.SelectedText = String.Format("[{0} {1}]", currPrj.Msgs(i).Tm.ToString("yyyy-MM-dd HH:mm:ss.ff"), If(currPrj.Msgs(i).IsRecv, "R", "T"))
                Else
                    rich.SelectedText = ""
                End If
                StartIndex += rich.Lines(i).Length + 1
            End If
        Next
    End Sub

End Class
