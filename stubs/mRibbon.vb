' Stand-in for the outside ribbon library (namespace mRibbon), which no registry serves: a tab
' control, its tab pages, captioned button groups and two kinds of buttons, painted in one colour
' scheme shared by every ribbon. Only the members that the editor calls.
Namespace mRibbon

    Public Enum ColorScheme
        WindowsXP
        Office2003
        Custom
        Blue
        Gray
        [Default]
    End Enum

    ''' <summary>
    ''' A tab control whose tab headers, pages and groups paint in the shared colour scheme.
    ''' </summary>
    Public Class RibbonControl
        Inherits TabControl

        Public Shared Property ColorScheme As ColorScheme = ColorScheme.Default
        ''' <summary>The background colour of the Custom and Default schemes.</summary>
        Public Shared Property Color As Color = SystemColors.Control

        ''' <summary>WindowsXP looks as Blue does, Office2003 as Gray does; the others paint with Color.</summary>
        Friend Shared ReadOnly Property SchemeColor As Color
            Get
                Select Case ColorScheme
                    Case ColorScheme.Blue, ColorScheme.WindowsXP
                        Return Drawing.Color.FromArgb(191, 219, 255)
                    Case ColorScheme.Gray, ColorScheme.Office2003
                        Return Drawing.Color.FromArgb(200, 200, 204)
                    Case Else
                        Return Color
                End Select
            End Get
        End Property

        Public Sub New()
            DrawMode = TabDrawMode.OwnerDrawFixed
        End Sub

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            Using back As New SolidBrush(If(e.Index = SelectedIndex, ControlPaint.Light(SchemeColor), SchemeColor))
                e.Graphics.FillRectangle(back, e.Bounds)
            End Using
            TextRenderer.DrawText(e.Graphics, TabPages(e.Index).Text, Font, e.Bounds, Drawing.Color.Black)
            MyBase.OnDrawItem(e)
        End Sub

        ''' <summary>A scheme change repaints the pages and groups too, not only the headers.</summary>
        Protected Overrides Sub OnInvalidated(ByVal e As InvalidateEventArgs)
            MyBase.OnInvalidated(e)
            For Each page As Control In Controls
                page.Invalidate(True)
            Next
        End Sub
    End Class

    Public Class RibbonTab
        Inherits TabPage

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            Using back As New SolidBrush(RibbonControl.SchemeColor)
                e.Graphics.FillRectangle(back, ClientRectangle)
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' A group of buttons with its caption along the bottom edge and a small launcher button in
    ''' the bottom right corner, which raises OnPopup.
    ''' </summary>
    Public Class RibbonGroup
        Inherits Panel

        Public Event OnPopup(ByVal sender As Object)

        Private launcher As New Button With {.Size = New Size(15, 15), .FlatStyle = FlatStyle.Flat}

        Public Sub New()
            AddHandler launcher.Click, Sub() RaiseEvent OnPopup(Me)
            Controls.Add(launcher)
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            launcher.Location = New Point(Width - 17, Height - 17)
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            Using back As New SolidBrush(ControlPaint.Light(RibbonControl.SchemeColor))
                e.Graphics.FillRectangle(back, ClientRectangle)
            End Using
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, ControlPaint.Dark(RibbonControl.SchemeColor), ButtonBorderStyle.Solid)
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(0, Height - 18, Width - 17, 17), ForeColor)
        End Sub
    End Class

    Public Class RibbonButton
        Inherits Button

        Public Property IsPressed As Boolean

        Public Property IsFlat As Boolean
            Get
                Return FlatStyle = FlatStyle.Flat
            End Get
            Set(ByVal value As Boolean)
                FlatStyle = If(value, FlatStyle.Flat, FlatStyle.Standard)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A small picture button with a raised border and its caption over the picture; IsPressed
    ''' shows it sunken and highlighted. A click leaves IsPressed as it is.
    ''' </summary>
    Public Class RibbonItem
        Inherits PictureBox

        Private pressed As Boolean

        Public Property IsPressed As Boolean
            Get
                Return pressed
            End Get
            Set(ByVal value As Boolean)
                pressed = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If pressed Then e.Graphics.FillRectangle(SystemBrushes.Highlight, ClientRectangle)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(pressed, SystemColors.HighlightText, ForeColor))
            ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, If(pressed, Border3DStyle.SunkenOuter, Border3DStyle.RaisedInner))
        End Sub
    End Class

End Namespace
