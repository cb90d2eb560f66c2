<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_dialog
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
        Me.lbl_task = New System.Windows.Forms.Label
        Me.btn_save = New System.Windows.Forms.Button
        Me.btn_notsave = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbl_task
        '
        Me.lbl_task.Location = New System.Drawing.Point(12, 12)
        Me.lbl_task.Name = "lbl_task"
        Me.lbl_task.Size = New System.Drawing.Size(400, 48)
        '
        'btn_save
        '
        Me.btn_save.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btn_save.Location = New System.Drawing.Point(12, 66)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(400, 36)
        Me.btn_save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_notsave
        '
        Me.btn_notsave.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.btn_notsave.Location = New System.Drawing.Point(12, 108)
        Me.btn_notsave.Name = "btn_notsave"
        Me.btn_notsave.Size = New System.Drawing.Size(400, 36)
        Me.btn_notsave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_cancel
        '
        Me.btn_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_cancel.Location = New System.Drawing.Point(322, 156)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(90, 26)
        Me.btn_cancel.Text = "Cancel"
        '
        'frm_dialog
        '
        Me.AcceptButton = Me.btn_save
        Me.CancelButton = Me.btn_cancel
        Me.ClientSize = New System.Drawing.Size(424, 194)
        Me.Controls.Add(Me.lbl_task)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.btn_notsave)
        Me.Controls.Add(Me.btn_cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_dialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Notepad"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_task As System.Windows.Forms.Label
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_notsave As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
End Class
