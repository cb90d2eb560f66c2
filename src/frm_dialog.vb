''' <summary>
''' CloseTab's question before a tab with text is closed: Save gives DialogResult.OK, Don't save
''' DialogResult.Ignore and Cancel DialogResult.Cancel.
''' </summary>
Public Class frm_dialog

    Private Sub frm_dialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim man As New System.Resources.ResourceManager("Notepad.NotepadStrings", GetType(frm_dialog).Assembly)
        btn_save.Text = man.GetString("strSaveDescription")
        btn_notsave.Text = man.GetString("strNotSaveDescription")
    End Sub

End Class
