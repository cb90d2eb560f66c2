''' <summary>
''' Shown when the first ribbon tab is chosen: strAbout as its title, strAboutBox with the
''' program's version, and OK to close it.
''' </summary>
Public Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim man As New System.Resources.ResourceManager("Notepad.NotepadStrings", GetType(AboutBox).Assembly)
        Me.Text = man.GetString("strAbout")
        lbl_about.Text = String.Format(man.GetString("strAboutBox"), My.Application.Info.Version)
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Me.Close()
    End Sub

End Class
