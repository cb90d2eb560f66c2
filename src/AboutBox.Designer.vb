<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox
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
        Me.lbl_about = New System.Windows.Forms.Label
        Me.btn_ok = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbl_about
        '
        Me.lbl_about.Location = New System.Drawing.Point(12, 12)
        Me.lbl_about.Name = "lbl_about"
        Me.lbl_about.Size = New System.Drawing.Size(300, 60)
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(222, 80)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(90, 26)
        Me.btn_ok.Text = "OK"
        '
        'AboutBox
        '
        Me.AcceptButton = Me.btn_ok
        Me.ClientSize = New System.Drawing.Size(324, 118)
        Me.Controls.Add(Me.lbl_about)
        Me.Controls.Add(Me.btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_about As System.Windows.Forms.Label
    Friend WithEvents btn_ok As System.Windows.Forms.Button
End Class
