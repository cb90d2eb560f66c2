Imports System.IO

''' <summary>
''' Loads and saves files through the window's open and save commands, and through drag and drop
''' onto the editor, checking tab captions, editor text, formatting and the messages shown. Files
''' are made with NewFile before the window starts, and each dialog or message box is answered
''' before the click that opens it. The lists passed as said are compared with the Text lookups of
''' the expected messages.
''' </summary>
Public Class FileTests

    <Fact>
    Public Sub OpenPutsEachFileIntoANewTabByItsExtension()
        ' Braces, a backslash, "1+1" and a non-ASCII letter show that a .txt file loads as literal
        ' text and keeps its characters.
        Dim plain As String = NewFile("notes.txt", "plain {\b words} 1+1 café")
        Dim page As String = NewFile("page.html", "<p>markup</p>")
        Dim rich As String = NewFile("letter.rtf", "{\rtf1\ansi {\i tilted} end}")
        ' The .log file still gets a tab, named "data", though its text is not loaded.
        Dim other As String = NewFile("data.log", "not shown")
        Run(Sub()
                Dim window = Start()
                For Each file As String In {plain, page, rich, other}
                    AnswerFile(window.OpenFileDialog1, file)
                    window.Oshortcut.PerformClick()
                Next
                ' Each open adds a tab named after the file without its extension, after the
                ' initial "New 1".
                Assert.Equal({"New 1", "notes", "page", "letter", "data"}, Captions(window))
                Assert.Equal("", Editor(window).Text)
                ' Ribbon_Tab indexes run one ahead of the caption list: 2 is notes, 3 page and 4
                ' letter.
                window.Ribbon_Tab.SelectTab(4)
                ' The .rtf is parsed, so only its visible text remains and "til" reads italic.
                Assert.Equal("tilted end", Editor(window).Text.TrimEnd())
                Editor(window).Select(0, 3)
                Assert.True(Editor(window).SelectionFont.Italic)
                window.Ribbon_Tab.SelectTab(3)
                Assert.Equal("<p>markup</p>", Editor(window).Text)
                window.Ribbon_Tab.SelectTab(2)
                Assert.Equal("plain {\b words} 1+1 café", Editor(window).Text)
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesTextOrRtfByExtensionAndNamesTheTab()
        Dim plain As String = NewFile("saved.txt")
        Dim rich As String = NewFile("saved.rtf")
        Dim other As String = NewFile("saved.log")
        ' An upper-case extension still counts as text, and the tab is named "LOUD".
        Dim loud As String = NewFile("LOUD.TXT")
        Run(Sub()
                Dim window = Start()
                Dim box = Editor(window)
                box.Text = "kept words"
                box.Select(0, 4)
                Click(window.btn_gras)
                AnswerFile(window.SaveFileDialog1, plain)
                Click(window.btn_enregistrer)
                ' Even with bold on "kept", a .txt save writes plain text followed by a line
                ' ending.
                Assert.Equal("kept words" & Environment.NewLine, File.ReadAllText(plain))
                Assert.Equal("saved", window.Ribbon_Tab.SelectedTab.Text)

                ' Saving as .rtf and reopening brings the bold back, which shows that the
                ' formatting was written.
                AnswerFile(window.SaveFileDialog1, rich)
                window.Sshortcut.PerformClick()
                AnswerFile(window.OpenFileDialog1, rich)
                Click(window.btn_ouvrir)
                Assert.Equal("kept words", Editor(window).Text.TrimEnd())
                Editor(window).Select(0, 4)
                Assert.True(Editor(window).SelectionFont.Bold)

                AnswerFile(window.SaveFileDialog1, loud)
                Click(window.btn_enregistrer)
                Assert.Equal(Editor(window).Text & Environment.NewLine, File.ReadAllText(loud))
                Dim said As New List(Of String)
                ' A .log target is refused: no file is written, a single error message appears,
                ' and the caption stays at the last successful save.
                AnswerFile(window.SaveFileDialog1, other, said)
                Click(window.btn_enregistrer)
                Assert.False(File.Exists(other))
                Assert.Equal({Text("strMsgboxError")}, said)
                Assert.Equal("LOUD", window.Ribbon_Tab.SelectedTab.Text)
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFilesLoadByTypeAndAnUnknownTypeSaysSo()
        Dim plain As String = NewFile("dropped.txt", "dropped 1+1 café")
        Dim rich As String = NewFile("dropped.rtf", "{\rtf1\ansi {\b strong} text}")
        Dim picture As String = NewFile("dropped.png")
        Using image As New Bitmap(4, 4)
            image.Save(picture)
        End Using
        Dim other As String = NewFile("dropped.zip", "PK")
        Run(Sub()
                Dim window = Start()
                Dim box = Editor(window)
                ' Wraps one path as FileDrop data, with Copy allowed and no effect chosen yet.
                Dim drop = Function(file As String) New DragEventArgs(New DataObject(DataFormats.FileDrop, {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
                Dim entering = drop(plain)
                Raise(box, "OnDragEnter", entering)
                ' A file drag is accepted with Copy, while plain text data is refused with None
                ' even though Copy is offered.
                Assert.Equal(DragDropEffects.Copy, entering.Effect)
                entering = New DragEventArgs(New DataObject(DataFormats.Text, "words"), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
                Raise(box, "OnDragEnter", entering)
                Assert.Equal(DragDropEffects.None, entering.Effect)

                Raise(box, "OnDragDrop", drop(plain))
                Assert.Equal("dropped 1+1 café", box.Text)
                ' After a drop, the caption keeps the extension, unlike open and save.
                Assert.Equal("dropped.txt", window.Ribbon_Tab.SelectedTab.Text)
                Raise(box, "OnDragDrop", drop(rich))
                Assert.Equal("strong text", box.Text.TrimEnd())
                Assert.Equal("dropped.rtf", window.Ribbon_Tab.SelectedTab.Text)
                ' Mono's RichTextBox cannot paste a bitmap (CanPaste is False): the picture goes no
                ' further than the clipboard, and says nothing.
                Raise(box, "OnDragDrop", drop(picture))

                Dim said As New List(Of String)
                AnswerMessage(said)
                ' A .zip reports strMsgboxNoType and leaves the earlier text in place.
                Raise(box, "OnDragDrop", drop(other))
                Assert.Equal({Text("strMsgboxNoType")}, said)
                Assert.Equal("strong text", box.Text.TrimEnd())
                window.Close()
            End Sub)
    End Sub

End Class
