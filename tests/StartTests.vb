Imports System.Globalization
Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub StartShowsTheRibbonOneEditorTabAndTheFontLists()
        Run(Sub()
                Dim window As Global.Notepad.Notepad = Global.Notepad.My.MyProject.Forms.Notepad
                window.Show()
                Assert.Equal({"TabPage1", "TabPage2", "TabPage3"}, window.Ribbon_Options.TabPages.Cast(Of TabPage).Select(Function(p) p.Name))
                Assert.Equal(2, window.Ribbon_Tab.TabCount)
                Assert.Equal("1 " & Text("strTabOpened"), window.nbonglets.Text)
                Assert.NotNull(Editor(window))
                Assert.NotEmpty(window.ComboBox1.Items)
                Assert.Equal(34, window.ComboBox2.Items.Count)
            End Sub)
    End Sub

End Class
