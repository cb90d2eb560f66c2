Public Class TabTests

    Private Shared Function Captions(ByVal window As Global.Notepad.Notepad) As String()
        Return window.Ribbon_Tab.TabPages.Cast(Of TabPage).Skip(1).Select(Function(p) p.Text).ToArray()
    End Function

    <Fact>
    Public Sub NewTabFromRibbonShortcutAndTabMenu()
        Run(Sub()
                Dim window = Start()
                Click(window.btn_nouveau)
                window.Nshortcut.PerformClick()
                Click(window.Item_New)
                Assert.Equal(5, window.Ribbon_Tab.TabCount)
                Assert.Equal(4, window.Ribbon_Tab.SelectedIndex)
                Assert.Equal("4 " & Text("strTabsOpened"), window.nbonglets.Text)
                Assert.Equal(Text("strNew") & " 4", window.Ribbon_Tab.SelectedTab.Text)
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingEmptyTabsKeepsATabSelectedAndTheCountRight()
        Run(Sub()
                Dim window = Start()
                Click(window.btn_nouveau)
                Click(window.btn_nouveau)
                window.Ribbon_Tab.SelectTab(2)
                Click(window.btn_suppronglet)
                Application.DoEvents()
                Assert.Equal(1, window.Ribbon_Tab.SelectedIndex)
                Assert.Equal("2 " & Text("strTabsOpened"), window.nbonglets.Text)
                window.Ribbon_Tab.SelectTab(2)
                Click(window.btn_suppronglet)
                Application.DoEvents()
                Assert.Equal(1, window.Ribbon_Tab.SelectedIndex)
                Assert.Equal("1 " & Text("strTabOpened"), window.nbonglets.Text)
                Click(window.btn_suppronglet)
                Application.DoEvents()
                Assert.Equal(2, window.Ribbon_Tab.TabCount)
                Assert.Equal(1, window.Ribbon_Tab.SelectedIndex)
                Assert.Equal("1 " & Text("strTabOpened"), window.nbonglets.Text)
                window.Close()
            End Sub)
    End Sub

End Class
