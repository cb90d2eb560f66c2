Imports System.IO

Public Class TabTests

    ''' <summary>
    ''' Returns the default instance of the shared ask-before-closing dialog, which belongs to the
    ''' window thread that Run uses, so a test reads the same form the program showed.
    ''' </summary>
    Private Shared Function Dialog() As Global.Notepad.frm_dialog
        Return Global.Notepad.My.MyProject.Forms.frm_dialog
    End Function

    <Fact>
    Public Sub NewTabFromRibbonShortcutAndTabMenuEachWithItsGutter()
        Run(Sub()
                Dim window = Start()
                Click(window.btn_nouveau)
                window.Nshortcut.PerformClick()
                window.Item_New.PerformClick()
                Assert.Equal(5, window.Ribbon_Tab.TabCount)
                Assert.Equal(4, window.Ribbon_Tab.SelectedIndex)
                Assert.Equal("4 " & Text("strTabsOpened"), window.nbonglets.Text)
                Assert.Equal(Text("strNew") & " 4", window.Ribbon_Tab.SelectedTab.Text)
                Assert.Same(Editor(window), window.Ribbon_Tab.SelectedTab.Controls.OfType(Of LineNumbers_For_RichTextBox)().Single().ParentRichTextBox)
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingEmptyTabsKeepsATabSelectedAndTheCountRight()
        Run(Sub()
                Dim window = Start()
                Click(window.btn_nouveau)
                Click(window.btn_nouveau)
                ' With editor tabs New 1 to New 3 at indices 1 to 3, index 2 is New 2, the middle
                ' one.
                window.Ribbon_Tab.SelectTab(2)
                Click(window.btn_suppronglet)
                ' Lets queued window messages run before the tab list and the counter label are
                ' read.
                Application.DoEvents()
                Assert.Equal({"New 1", "New 3"}, Captions(window))
                Assert.Equal(1, window.Ribbon_Tab.SelectedIndex)
                Assert.Equal("2 " & Text("strTabsOpened"), window.nbonglets.Text)
                window.Ribbon_Tab.SelectTab(2)
                window.Item_Close.PerformClick()
                Application.DoEvents()
                Assert.Equal(1, window.Ribbon_Tab.SelectedIndex)
                ' A count of one uses the singular resource key, not the plural one.
                Assert.Equal("1 " & Text("strTabOpened"), window.nbonglets.Text)
                ' Closing the only editor tab leaves two pages, because a fresh tab is made; the
                ' new-tab number keeps counting, so it is New 4 and not New 1.
                Click(window.btn_suppronglet)
                Application.DoEvents()
                Assert.Equal(2, window.Ribbon_Tab.TabCount)
                Assert.Equal("New 4", window.Ribbon_Tab.SelectedTab.Text)
                Assert.Equal("1 " & Text("strTabOpened"), window.nbonglets.Text)
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingATabWithTextAsksAndSaveDontSaveAndCancelDoWhatTheySay()
        ' NewFile makes only the folder when no content is given, so the file exists later only if
        ' the save writes it.
        Dim target As String = NewFile("kept.txt")
        Run(Sub()
                Dim window = Start()
                Click(window.btn_nouveau)
                Editor(window).Text = "draft"
                ' The answer is armed before the click, because the modal dialog blocks Click
                ' until it closes; the timer fires inside that modal loop.
                Answer(Sub(form) Dialog().btn_cancel.PerformClick())
                Click(window.btn_suppronglet)
                Assert.Equal(3, window.Ribbon_Tab.TabCount)
                Assert.Equal("""New 2"" " & Text("strNonSavedModif") & vbNewLine & Text("strWhatDo"), Dialog().lbl_task.Text)

                ' Save, then a cancelled save dialog or a type that is not written, keeps the tab.
                Dim unlisted As String = NewFile("kept.log")
                Dim said As New List(Of String)
                ' Nothing cancels the save-file dialog; the .log path is accepted, and only that
                ' pass expects a message box, so said ends with one entry.
                For Each path As String In {Nothing, unlisted}
                    Answer(Sub(form)
                               AnswerFile(window.SaveFileDialog1, path, If(path Is Nothing, Nothing, said))
                               Dialog().btn_save.PerformClick()
                           End Sub)
                    Click(window.btn_suppronglet)
                    Application.DoEvents()
                Next
                Assert.Equal({"New 1", "New 2"}, Captions(window))
                Assert.Equal("draft", Editor(window).Text)
                ' The save to the .log path never creates the file.
                Assert.False(File.Exists(unlisted))
                Assert.Equal({Text("strMsgboxError")}, said)

                Answer(Sub(form)
                           AnswerFile(window.SaveFileDialog1, target)
                           Dialog().btn_save.PerformClick()
                       End Sub)
                Click(window.btn_suppronglet)
                Application.DoEvents()
                ' The saved text ends with a line break after "draft".
                Assert.Equal("draft" & Environment.NewLine, File.ReadAllText(target))
                Assert.Equal({"New 1"}, Captions(window))

                Editor(window).Text = "dropped"
                Answer(Sub(form) Dialog().btn_notsave.PerformClick())
                Click(window.btn_suppronglet)
                Application.DoEvents()
                ' Closing the last editor tab without saving makes a fresh tab; the counter went
                ' up to 2 earlier, so this one is New 3 and it is empty.
                Assert.Equal({"New 3"}, Captions(window))
                Assert.Equal("", Editor(window).Text)
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub CloseAllAnsweringDontSaveLeavesOneFreshTab()
        Run(Sub()
                Dim window = Start()
                Editor(window).Text = "one"
                Click(window.btn_nouveau)
                Editor(window).Text = "two"
                Click(window.btn_nouveau)
                Editor(window).Text = "three"
                Dim answered As Integer = 0
                ' Each answer timer is disposed after one use, so the handler arms the next answer
                ' before clicking, but only until the third dialog, one per tab with text.
                Dim dontSave As Action(Of Form) = Sub(form)
                                                      answered += 1
                                                      If answered < 3 Then Answer(dontSave)
                                                      Dialog().btn_notsave.PerformClick()
                                                  End Sub
                Answer(dontSave)
                ' The focus is in the last tab's editor, as after typing in it.
                Editor(window).Focus()
                window.Item_CloseAll.PerformClick()
                Application.DoEvents()
                Assert.Equal(3, answered)
                Assert.Equal(2, window.Ribbon_Tab.TabCount)
                Assert.Equal(1, window.Ribbon_Tab.SelectedIndex)
                Assert.Equal("", Editor(window).Text)
                Assert.Equal("1 " & Text("strTabOpened"), window.nbonglets.Text)
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub DuplicateCopiesTheTextIntoANewTab()
        Run(Sub()
                Dim window = Start()
                Editor(window).Text = "twice"
                window.Item_Duplicate.PerformClick()
                Assert.Equal(3, window.Ribbon_Tab.TabCount)
                Assert.Equal(2, window.Ribbon_Tab.SelectedIndex)
                ' TrimEnd lets the copy carry trailing whitespace, such as a final line break,
                ' without failing the check.
                Assert.Equal("twice", Editor(window).Text.TrimEnd())
                window.Close()
            End Sub)
    End Sub

End Class
