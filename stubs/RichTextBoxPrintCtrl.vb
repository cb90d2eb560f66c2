Imports System.Drawing.Printing

' Stand-in for the outside printable RichTextBox, which no registry serves: the editor control,
' with Print drawing a page of its text.
Public Class RichTextBoxPrintCtrl
    Inherits RichTextBox

    ''' <summary>
    ''' Draws the text from charFrom within e.MarginBounds, as many whole lines as fit, and returns
    ''' the index of the first character not drawn (charTo once all of it fits).
    ''' </summary>
    Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
        Dim rest As String = Text.Substring(charFrom, charTo - charFrom)
        Dim fitted, lines As Integer
        Using format As New StringFormat(StringFormatFlags.LineLimit)
            e.Graphics.MeasureString(rest, Font, e.MarginBounds.Size, format, fitted, lines)
            e.Graphics.DrawString(rest.Substring(0, fitted), Font, Brushes.Black, e.MarginBounds, format)
        End Using
        ' A page too small for one line would otherwise ask for pages without end.
        If fitted = 0 Then Return charTo
        Return charFrom + fitted
    End Function

End Class
