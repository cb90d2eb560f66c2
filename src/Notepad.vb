Imports Vista
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Notepad
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Item_CloseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Item_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Item_UpperCase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item_LowerCase As System.Windows.Forms.ToolStripMenuItem

    '/---Compteur d'onglet -----------------\ 
    Dim nbOnglet As Integer = 0
    Dim closedTabIndex As Integer
    Dim nextCharToPrint As Integer

    ''' <summary>
    ''' Every control field above stays Nothing until InitializeComponent assigns it, so any setup
    ''' added here must come after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Mono registers a menu item's shortcut only when the item already sits in its strip,
        ' which is not yet so while InitializeComponent applies them: they are set again here.
        For Each item As ToolStripMenuItem In MenuStrip1.Items
            Dim shortcut As Keys = item.ShortcutKeys
            item.ShortcutKeys = Keys.None
            item.ShortcutKeys = shortcut
        Next
    End Sub

    'Form réécrit la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form still releases its own resources even if
        ' disposing the components throws.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then. AndAlso also skips the call when components was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must run exactly once on every path, including after an exception, or the
            ' form's window handle and base resources are not released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
