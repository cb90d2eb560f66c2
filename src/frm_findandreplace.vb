''' <summary>
''' The find and replace window. It works on the editor of the selected tab of the main window,
''' the Notepad default instance.
''' </summary>
Public Class frm_findandreplace

    Private man As New System.Resources.ResourceManager("Notepad.NotepadStrings", GetType(frm_findandreplace).Assembly)

    Private Function Editor() As RichTextBoxPrintCtrl
        For Each ctrl As Object In Notepad.Ribbon_Tab.SelectedTab.Controls
            If TypeOf ctrl Is RichTextBoxPrintCtrl Then Return ctrl
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Selects the next match from the caret onward. An empty field finds nothing.
    ''' </summary>
    Private Function FindNext(ByVal what As String) As Boolean
        Dim box As RichTextBoxPrintCtrl = Editor()
        If what = "" Then Return False
        Dim found As Integer = box.Find(what, box.SelectionStart + box.SelectionLength, RichTextBoxFinds.None)
        If found < 0 Then Return False
        box.Select(found, what.Length)
        ' The match stays in sight while this window has the focus.
        box.HideSelection = False
        Return True
    End Function

    Private Sub btn_findnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_findnext.Click
        If Not FindNext(txt_find.Text) Then MsgBox(man.GetString("strNotFound"))
    End Sub

    ''' <summary>
    ''' Replaces the selected match, then finds the next one.
    ''' </summary>
    Private Sub btn_replace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_replace.Click
        Dim box As RichTextBoxPrintCtrl = Editor()
        If txt_search.Text <> "" AndAlso String.Equals(box.SelectedText, txt_search.Text, StringComparison.CurrentCultureIgnoreCase) Then
            box.SelectedText = txt_replace.Text
        End If
        If Not FindNext(txt_search.Text) Then MsgBox(man.GetString("strNotFound"))
    End Sub

    Private Sub btn_replaceall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_replaceall.Click
        Dim box As RichTextBoxPrintCtrl = Editor()
        Dim count As Integer = 0
        box.Select(0, 0)
        ' Each search starts after the text just put in, so a replacement that holds the searched
        ' text is not replaced again.
        While FindNext(txt_search.Text)
            box.SelectedText = txt_replace.Text
            count += 1
        End While
        If count = 0 Then MsgBox(man.GetString("strNoMatches"))
    End Sub

End Class
