<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_findandreplace
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RibbonControl1 = New mRibbon.RibbonControl
        Me.TabPage1 = New mRibbon.RibbonTab
        Me.TabPage2 = New mRibbon.RibbonTab
        Me.lbl_find = New System.Windows.Forms.Label
        Me.txt_find = New System.Windows.Forms.TextBox
        Me.btn_findnext = New System.Windows.Forms.Button
        Me.TabPage3 = New mRibbon.RibbonTab
        Me.lbl_search = New System.Windows.Forms.Label
        Me.txt_search = New System.Windows.Forms.TextBox
        Me.lbl_replace = New System.Windows.Forms.Label
        Me.txt_replace = New System.Windows.Forms.TextBox
        Me.btn_replace = New System.Windows.Forms.Button
        Me.btn_replaceall = New System.Windows.Forms.Button
        Me.RibbonControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.Controls.Add(Me.TabPage1)
        Me.RibbonControl1.Controls.Add(Me.TabPage2)
        Me.RibbonControl1.Controls.Add(Me.TabPage3)
        Me.RibbonControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonControl1.Name = "RibbonControl1"
        '
        'TabPage1
        '
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Notepad"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lbl_find)
        Me.TabPage2.Controls.Add(Me.txt_find)
        Me.TabPage2.Controls.Add(Me.btn_findnext)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Find"
        '
        'lbl_find
        '
        Me.lbl_find.Location = New System.Drawing.Point(8, 14)
        Me.lbl_find.Name = "lbl_find"
        Me.lbl_find.Size = New System.Drawing.Size(90, 20)
        Me.lbl_find.Text = "Find what:"
        '
        'txt_find
        '
        Me.txt_find.Location = New System.Drawing.Point(100, 11)
        Me.txt_find.Name = "txt_find"
        Me.txt_find.Size = New System.Drawing.Size(200, 20)
        '
        'btn_findnext
        '
        Me.btn_findnext.Location = New System.Drawing.Point(310, 9)
        Me.btn_findnext.Name = "btn_findnext"
        Me.btn_findnext.Size = New System.Drawing.Size(100, 26)
        Me.btn_findnext.Text = "Find next"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lbl_search)
        Me.TabPage3.Controls.Add(Me.txt_search)
        Me.TabPage3.Controls.Add(Me.lbl_replace)
        Me.TabPage3.Controls.Add(Me.txt_replace)
        Me.TabPage3.Controls.Add(Me.btn_replace)
        Me.TabPage3.Controls.Add(Me.btn_replaceall)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Replace"
        '
        'lbl_search
        '
        Me.lbl_search.Location = New System.Drawing.Point(8, 14)
        Me.lbl_search.Name = "lbl_search"
        Me.lbl_search.Size = New System.Drawing.Size(90, 20)
        Me.lbl_search.Text = "Find what:"
        '
        'txt_search
        '
        Me.txt_search.Location = New System.Drawing.Point(100, 11)
        Me.txt_search.Name = "txt_search"
        Me.txt_search.Size = New System.Drawing.Size(200, 20)
        '
        'lbl_replace
        '
        Me.lbl_replace.Location = New System.Drawing.Point(8, 46)
        Me.lbl_replace.Name = "lbl_replace"
        Me.lbl_replace.Size = New System.Drawing.Size(90, 20)
        Me.lbl_replace.Text = "Replace with:"
        '
        'txt_replace
        '
        Me.txt_replace.Location = New System.Drawing.Point(100, 43)
        Me.txt_replace.Name = "txt_replace"
        Me.txt_replace.Size = New System.Drawing.Size(200, 20)
        '
        'btn_replace
        '
        Me.btn_replace.Location = New System.Drawing.Point(310, 9)
        Me.btn_replace.Name = "btn_replace"
        Me.btn_replace.Size = New System.Drawing.Size(100, 26)
        Me.btn_replace.Text = "Replace"
        '
        'btn_replaceall
        '
        Me.btn_replaceall.Location = New System.Drawing.Point(310, 41)
        Me.btn_replaceall.Name = "btn_replaceall"
        Me.btn_replaceall.Size = New System.Drawing.Size(100, 26)
        Me.btn_replaceall.Text = "Replace all"
        '
        'frm_findandreplace
        '
        Me.ClientSize = New System.Drawing.Size(430, 110)
        Me.Controls.Add(Me.RibbonControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_findandreplace"
        Me.Text = "Find and replace"
        Me.TopMost = True
        Me.RibbonControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RibbonControl1 As mRibbon.RibbonControl
    Friend WithEvents TabPage1 As mRibbon.RibbonTab
    Friend WithEvents TabPage2 As mRibbon.RibbonTab
    Friend WithEvents lbl_find As System.Windows.Forms.Label
    Friend WithEvents txt_find As System.Windows.Forms.TextBox
    Friend WithEvents btn_findnext As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As mRibbon.RibbonTab
    Friend WithEvents lbl_search As System.Windows.Forms.Label
    Friend WithEvents txt_search As System.Windows.Forms.TextBox
    Friend WithEvents lbl_replace As System.Windows.Forms.Label
    Friend WithEvents txt_replace As System.Windows.Forms.TextBox
    Friend WithEvents btn_replace As System.Windows.Forms.Button
    Friend WithEvents btn_replaceall As System.Windows.Forms.Button
End Class
