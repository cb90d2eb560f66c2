''' <summary>
''' Exercises the find-and-replace form and the about box opened from the main window. The find,
''' replace and plain search commands open frm_findandreplace with RibbonControl1 on pages 1, 2 and
''' 0 respectively. Each open form is taken as the last frm_findandreplace in Application.OpenForms,
''' and its buttons act on the default Notepad instance's selected editor.
''' </summary>
Public Class FormsTests

    <Fact>
    Public Sub FindAndReplaceWorkOnTheMainWindowsEditor()
        Run(Sub()
                ' The default instance from My.Forms is the window whose editor the finder acts on
                ' here.
                Dim window As Global.Notepad.Notepad = Global.Notepad.My.MyProject.Forms.Notepad
                window.Show()
                Click(window.btn_nouveau)
                Dim box = Editor(window)
                box.Text = "alpha beta Alpha gamma"
                box.Select(0, 0)
                Dim said As New List(Of String)

                Click(window.btn_recherche)
                Dim finder = Application.OpenForms.OfType(Of Global.Notepad.frm_findandreplace).Last()
                Assert.Equal(1, finder.RibbonControl1.SelectedIndex)
                finder.txt_find.Text = "alpha"
                finder.btn_findnext.PerformClick()
                ' Find next searches from the caret and ignores case: first "alpha" at 0, then
                ' "Alpha" at 11.
                Assert.Equal({0, 5}, {box.SelectionStart, box.SelectionLength})
                finder.btn_findnext.PerformClick()
                Assert.Equal({11, 5}, {box.SelectionStart, box.SelectionLength})
                AnswerMessage(said)
                ' A third search finds nothing after 11 and does not wrap; an empty search term
                ' also reports strNotFound.
                finder.btn_findnext.PerformClick()
                finder.txt_find.Text = ""
                AnswerMessage(said)
                finder.btn_findnext.PerformClick()
                Assert.Equal({Text("strNotFound"), Text("strNotFound")}, said)
                finder.Close()

                Click(window.btn_remplace)
                Dim replacer = Application.OpenForms.OfType(Of Global.Notepad.frm_findandreplace).Last()
                Assert.Equal(2, replacer.RibbonControl1.SelectedIndex)
                replacer.txt_search.Text = "alpha"
                replacer.txt_replace.Text = "omega"
                box.Select(0, 0)
                replacer.btn_replace.PerformClick()
                replacer.btn_replace.PerformClick()
                ' After two clicks only the first match is replaced, and the next one, "Alpha" at
                ' 11, is left selected.
                Assert.Equal("omega beta Alpha gamma", box.Text)
                Assert.Equal({11, 5}, {box.SelectionStart, box.SelectionLength})
                ' Replace all also ignores case, so "Alpha" becomes "omega".
                replacer.btn_replaceall.PerformClick()
                Assert.Equal("omega beta omega gamma", box.Text)
                said.Clear()
                AnswerMessage(said)
                replacer.btn_replaceall.PerformClick()
                Assert.Equal({Text("strNoMatches")}, said)
                replacer.txt_search.Text = "omega"
                replacer.txt_replace.Text = "omega omega"
                ' Replacement text containing the search term is not matched again: each "omega"
                ' becomes "omega omega" once.
                replacer.btn_replaceall.PerformClick()
                Assert.Equal("omega omega beta omega omega gamma", box.Text)
                replacer.Close()

                window.Fshortcut.PerformClick()
                Dim plain = Application.OpenForms.OfType(Of Global.Notepad.frm_findandreplace).Last()
                Assert.Equal(0, plain.RibbonControl1.SelectedIndex)
                plain.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub TheFirstRibbonTabOpensTheAboutBoxAndOkClosesIt()
        Run(Sub()
                Dim window = Start()
                window.Ribbon_Options.SelectTab(1)
                window.Ribbon_Options.SelectTab(0)
                Dim about = Application.OpenForms.OfType(Of Global.Notepad.AboutBox).Single()
                Assert.Equal(Text("strAbout"), about.Text)
                Assert.Contains(GetType(Global.Notepad.Notepad).Assembly.GetName().Version.ToString(), about.lbl_about.Text)
                about.btn_ok.PerformClick()
                Assert.Empty(Application.OpenForms.OfType(Of Global.Notepad.AboutBox))
                window.Close()
            End Sub)
    End Sub

End Class
