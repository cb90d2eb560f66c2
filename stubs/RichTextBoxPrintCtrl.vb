Imports System.Drawing.Printing

' Stand-in for the outside printable RichTextBox, which no registry serves: the editor control,
' with Print drawing a page of its text.
Public Class RichTextBoxPrintCtrl
    Inherits RichTextBox

    ''' <summary>
    ''' The selection's font. On Mono the getter takes a selection's length from the last Select
    ''' made in code, not from a selection made with the mouse or the keyboard, and so reads other
    ''' text once the font has split its runs; the setter selects the same range again, so that the
    ''' getter then reads the font just set.
    ''' </summary>
    Public Shadows Property SelectionFont As Font
        Get
            Return MyBase.SelectionFont
        End Get
        Set(ByVal value As Font)
            Dim start As Integer = SelectionStart, length As Integer = SelectionLength
            MyBase.SelectionFont = value
            [Select](start, length)
        End Set
    End Property

    ''' <summary>
    ''' Draws the text from charFrom within e.MarginBounds, as many whole lines as fit, and returns
    ''' the index of the first character not drawn (charTo once all of it fits).
    ''' </summary>
    Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
        Dim rest As String = Text.Substring(charFrom, charTo - charFrom)
        Dim fitted, lines As Integer
        ' In points, text lands where it was measured on a printer's page too, not only on the
        ' screen; the margins come in hundredths of an inch.
        e.Graphics.PageUnit = GraphicsUnit.Point
        Dim area As New RectangleF(e.MarginBounds.X * 0.72F, e.MarginBounds.Y * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
        Using format As New StringFormat(StringFormatFlags.LineLimit)
            e.Graphics.MeasureString(rest, Font, area.Size, format, fitted, lines)
            e.Graphics.DrawString(rest.Substring(0, fitted), Font, Brushes.Black, area, format)
        End Using
        ' A page too small for one line would otherwise ask for pages without end.
        If fitted = 0 Then Return charTo
        Return charFrom + fitted
    End Function

End Class
