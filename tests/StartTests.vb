Imports System.Globalization
Imports System.Threading

''' <summary>
''' Checks what a started window shows: the ribbon pages, one editor tab, the tab counter and the
''' font lists, the Ctrl shortcuts, the files named on the command line, and German texts under a
''' de-DE UI culture.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsTheRibbonOneEditorTabAndTheFontLists()
        Run(Sub()
                ' A fresh default window: another test may have used it already.
                Global.Notepad.My.MyProject.Forms.Notepad = Nothing
                Dim window As Global.Notepad.Notepad = Global.Notepad.My.MyProject.Forms.Notepad
                window.Show()
                Assert.Equal({"TabPage1", "TabPage2", "TabPage3"}, window.Ribbon_Options.TabPages.Cast(Of TabPage).Select(Function(p) p.Name))
                ' Ribbon_Tab has two pages, but the counter reports one open tab, the "New 1"
                ' editor.
                Assert.Equal(2, window.Ribbon_Tab.TabCount)
                Assert.Equal(Text("strNew") & " 1", window.Ribbon_Tab.SelectedTab.Text)
                Assert.Equal("1 " & Text("strTabOpened"), window.nbonglets.Text)
                Assert.NotNull(Editor(window))
                Assert.Contains(Editor(window).SelectionFont.Name, window.ComboBox1.Text)
                ' ComboBox2 lists 34 font sizes.
                Assert.Equal(34, window.ComboBox2.Items.Count)

                ' Each shortcut goes through the window's own key handling, as the keyboard's does;
                ' the dialogs of open, save and print are cancelled.
                Dim reached As New List(Of Object)
                For Each item As ToolStripItem In window.MenuStrip1.Items
                    AddHandler item.Click, Sub(sender, e) reached.Add(sender)
                Next
                ' ProcessCmdKey is non-public, so it is called by reflection with a WM_KEYDOWN
                ' message (&H100) and Control plus the letter, the path a real key press takes.
                Dim keyHandling = GetType(Form).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Editor(window).Focus()
                For Each key In {Keys.N, Keys.O, Keys.S, Keys.F, Keys.H, Keys.P}
                    ' O, S and P open dialogs, so each one gets an answer that closes it.
                    If key = Keys.O OrElse key = Keys.S OrElse key = Keys.P Then Answer(Sub(form) form.Close())
                    keyHandling.Invoke(window, {Message.Create(window.Handle, &H100, CType(key, IntPtr), IntPtr.Zero), Keys.Control Or key})
                Next
                ' Each key reached its own menu item's Click, in the order the keys were sent.
                Assert.Equal({window.Nshortcut, window.Oshortcut, window.Sshortcut, window.Fshortcut, window.Hshortcut, window.Pshortcut}, reached)
                ' F and H leave find-and-replace forms open, so they are closed here.
                Application.OpenForms.OfType(Of Global.Notepad.frm_findandreplace)().ToList().ForEach(Sub(form) form.Close())
            End Sub)
    End Sub

    <Fact>
    Public Sub CommandLineFilesOpenAsTextOrRichTextAndAnUnreadableOneSaysSo()
        Dim text As String = NewFile("plain.txt", "some {\b plain} 1+1 café")
        Dim rich As String = NewFile("rich.rtf", "{\rtf1\ansi {\b bold} words}")
        Run(Sub()
                Try
                    ' A .txt argument loads as literal text into a tab named without its
                    ' extension.
                    Arguments(text)
                    Dim window = Start()
                    Assert.Equal("some {\b plain} 1+1 café", Editor(window).Text)
                    Assert.Equal("plain", window.Ribbon_Tab.SelectedTab.Text)
                    window.Close()

                    ' With two arguments, the last file's tab is selected and the .rtf is parsed
                    ' as rich text.
                    Arguments(text, rich)
                    window = Start()
                    Assert.Equal("bold words", Editor(window).Text.TrimEnd())
                    Editor(window).Select(0, 4)
                    Assert.True(Editor(window).SelectionFont.Bold)
                    Assert.Equal("rich", window.Ribbon_Tab.SelectedTab.Text)
                    window.Close()

                    Dim said As New List(Of String)
                    AnswerMessage(said)
                    ' A path made without content leads to strMsgboxFile during Start.
                    Arguments(NewFile("missing.txt"))
                    window = Start()
                    Assert.Equal({Ui.Text("strMsgboxFile")}, said)
                    window.Close()
                Finally
                    ' Clears the arguments so that later starts open no files.
                    Arguments()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub AGermanUserReadsGerman()
        Run(Sub()
                Dim culture As CultureInfo = Thread.CurrentThread.CurrentUICulture
                Try
                    ' The culture is set before Start, so the window's texts are looked up in
                    ' German.
                    Thread.CurrentThread.CurrentUICulture = New CultureInfo("de-DE")
                    Dim window = Start()
                    Assert.Equal("Neu 1", window.Ribbon_Tab.SelectedTab.Text)
                    Assert.Equal("1 Registerkarte geöffnet", window.nbonglets.Text)
                    window.Close()
                Finally
                    Thread.CurrentThread.CurrentUICulture = culture
                End Try
            End Sub)
    End Sub

End Class
