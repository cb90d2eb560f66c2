' Setting ParentRichTextBox hooks the editor's text, scroll, resize, font and selection events to
' Follow, which widens this control to fit the last line's number when AutoSizing is on and then
' repaints. OnPaint starts at the line under the editor's top-left corner and works down the
' control's height, sizing each row by where the next line starts.
Imports System.Drawing.Drawing2D

' Stand-in for the outside line-number gutter, which no registry serves: a control beside its
' RichTextBox that draws the numbers of the editor's visible lines and follows its edits and
' scrolling. The look properties that only exist to be set are plain properties.
Public Class LineNumbers_For_RichTextBox
    Inherits Control

    Public Enum LineNumberDockSide
        Left
        Right
    End Enum

    Private WithEvents editor As RichTextBox

    Public Property _SeeThroughMode_ As Boolean
    Public Property AutoSizing As Boolean
    Public Property DockSide As LineNumberDockSide
    Public Property Show_LineNrs As Boolean = True
    Public Property LineNrs_Alignment As ContentAlignment = ContentAlignment.TopRight
    Public Property LineNrs_AntiAlias As Boolean
    Public Property LineNrs_AsHexadecimal As Boolean
    Public Property LineNrs_ClippedByItemRectangle As Boolean
    Public Property LineNrs_LeadingZeroes As Boolean
    Public Property LineNrs_Offset As Size
    Public Property Show_BackgroundGradient As Boolean
    Public Property BackgroundGradient_AlphaColor As Color
    Public Property BackgroundGradient_BetaColor As Color
    Public Property BackgroundGradient_Direction As LinearGradientMode
    Public Property Show_BorderLines As Boolean
    Public Property BorderLines_Color As Color
    Public Property BorderLines_Style As DashStyle
    Public Property BorderLines_Thickness As Single
    Public Property Show_GridLines As Boolean
    Public Property GridLines_Color As Color
    Public Property GridLines_Style As DashStyle
    Public Property GridLines_Thickness As Single = 1
    Public Property Show_MarginLines As Boolean
    Public Property MarginLines_Color As Color
    Public Property MarginLines_Side As LineNumberDockSide
    Public Property MarginLines_Style As DashStyle
    Public Property MarginLines_Thickness As Single = 1

    Public Property ParentRichTextBox As RichTextBox
        Get
            Return editor
        End Get
        Set(ByVal value As RichTextBox)
            editor = value
            Follow(Me, EventArgs.Empty)
        End Set
    End Property

    Public Sub New()
        DoubleBuffered = True
        ResizeRedraw = True
    End Sub

    Private Function LineText(ByVal number As Integer, ByVal digits As Integer) As String
        Dim text As String = If(LineNrs_AsHexadecimal, number.ToString("X"), number.ToString())
        Return If(LineNrs_LeadingZeroes, text.PadLeft(digits, "0"c), text)
    End Function

    Private Function LineCount() As Integer
        Return editor.GetLineFromCharIndex(editor.TextLength) + 1
    End Function

    ''' <summary>Fits the width to the widest number, then redraws.</summary>
    Private Sub Follow(ByVal sender As Object, ByVal e As EventArgs) Handles editor.TextChanged, editor.VScroll, editor.Resize, editor.FontChanged, editor.SelectionChanged
        If editor Is Nothing Then Return
        If AutoSizing Then
            Width = TextRenderer.MeasureText(LineText(LineCount(), 0), Font).Width + Padding.Horizontal
        End If
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If Show_BackgroundGradient AndAlso Width > 0 AndAlso Height > 0 Then
            Using brush As New LinearGradientBrush(ClientRectangle, BackgroundGradient_AlphaColor, BackgroundGradient_BetaColor, BackgroundGradient_Direction)
                e.Graphics.FillRectangle(brush, ClientRectangle)
            End Using
        End If
        If editor Is Nothing Then Return

        ' ContentAlignment's flags run left, centre, right within each row of three.
        Dim flags As Integer = LineNrs_Alignment
        Dim format As New StringFormat With {
            .Alignment = If((flags And &H111) <> 0, StringAlignment.Near, If((flags And &H222) <> 0, StringAlignment.Center, StringAlignment.Far)),
            .LineAlignment = If(flags < &H10, StringAlignment.Near, If(flags < &H100, StringAlignment.Center, StringAlignment.Far))}
        Dim gridPen As New Pen(GridLines_Color, GridLines_Thickness) With {.DashStyle = GridLines_Style}
        Dim total As Integer = LineCount()
        Dim digits As Integer = LineText(total, 0).Length
        Dim line As Integer = editor.GetLineFromCharIndex(editor.GetCharIndexFromPosition(New Point(0, 0)))
        Dim top As Integer = editor.GetPositionFromCharIndex(editor.GetFirstCharIndexFromLine(line)).Y
        While line < total AndAlso top < Height
            Dim bottom As Integer = top + editor.Font.Height
            If line + 1 < total Then bottom = editor.GetPositionFromCharIndex(editor.GetFirstCharIndexFromLine(line + 1)).Y
            Dim box As New Rectangle(Padding.Left, top, Width - Padding.Horizontal, bottom - top)
            If Show_LineNrs Then e.Graphics.DrawString(LineText(line + 1, digits), Font, Brushes.Black, box, format)
            If Show_GridLines Then e.Graphics.DrawLine(gridPen, 0, bottom - 1, Width, bottom - 1)
            line += 1
            top = bottom
        End While
        If Show_MarginLines Then
            Using marginPen As New Pen(MarginLines_Color, MarginLines_Thickness) With {.DashStyle = MarginLines_Style}
                Dim x As Integer = If(MarginLines_Side = LineNumberDockSide.Right, Width - 1, 0)
                e.Graphics.DrawLine(marginPen, x, 0, x, Height)
            End Using
        End If
        gridPen.Dispose()
        format.Dispose()
    End Sub

End Class
