''' <summary>
''' Drives the editing commands of the main window's ribbon buttons and menu items, then checks the
''' RichTextBox that Editor returns for the selected tab. Each test sets text and a selection on
''' that editor, clicks controls, and asserts on Text, Rtf, SelectionFont, SelectionAlignment or the
''' IsPressed state of the buttons before closing the window. The style and alignment tests also
''' check that button states follow the caret and the selection without any click, including after a
''' switch between tabs.
''' </summary>
Public Class EditTests

    <Fact>
    Public Sub CutCopyAndPasteFromTheRibbonAndTheEditorMenu()
        Run(Sub()
                Dim window = Start()
                Dim box = Editor(window)
                box.Text = "one two"
                box.Select(0, 4)
                ' Copying "one " (0, 4) and pasting at the end (caret 7) appends it, giving "one
                ' twoone "; a trailing line feed on the editor's text is trimmed before comparing.
                Click(window.Copier)
                box.Select(7, 0)
                Click(window.Coller)
                Assert.Equal("one twoone ", box.Text.TrimEnd(ControlChars.Lf))
                box.Select(0, 4)
                ' The cut takes "one " away, leaving "twoone ", and the menu's Paste puts it back
                ' at caret 0, so the text is unchanged.
                Click(window.Couper)
                window.Item_Paste.PerformClick()
                Assert.Equal("one twoone ", box.Text.TrimEnd(ControlChars.Lf))
                ' In "one twoone " the range (4, 3) is "two": the copy and cut leave "one one ",
                ' and pasting at 0 gives "twoone one ".
                box.Select(4, 3)
                window.Item_Copy.PerformClick()
                window.Item_Cut.PerformClick()
                box.Select(0, 0)
                Click(window.Coller)
                Assert.StartsWith("twoone ", box.Text)
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub UndoRedoAndClear()
        Run(Sub()
                Dim window = Start()
                Dim box = Editor(window)
                ' Setting SelectedText is treated as an edit that Annuler can undo and Suivant can
                ' redo.
                box.SelectedText = "typed"
                Click(window.Annuler)
                Assert.Equal("", box.Text)
                Click(window.Suivant)
                Assert.Equal("typed", box.Text)
                Click(window.btn_effacer)
                Assert.Equal("", box.Text)
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub UpperAndLowerCaseChangeOnlyTheSelection()
        Run(Sub()
                Dim window = Start()
                Dim box = Editor(window)
                box.Text = "Mixed Case words"
                ' The range (0, 10) covers "Mixed Case", so " words" must keep its case; the
                ' second step lowers only "MIXED".
                box.Select(0, 10)
                window.Item_UpperCase.PerformClick()
                Assert.Equal("MIXED CASE words", box.Text)
                box.Select(0, 5)
                window.Item_LowerCase.PerformClick()
                Assert.Equal("mixed CASE words", box.Text)
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub StyleButtonsToggleTheSelectionAndFollowIt()
        Run(Sub()
                Dim window = Start()
                Dim box = Editor(window)
                box.Text = "some words"
                box.Select(0, 4)
                ' The four style buttons add their styles one after another to "some", so its font
                ' ends up carrying all four flags.
                For Each button In {window.btn_gras, window.btn_italique, window.btn_souligné, window.btn_barré}
                    Click(button)
                    Assert.True(button.IsPressed)
                Next
                Assert.Equal(FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout, box.SelectionFont.Style)
                ' A second click on bold removes only Bold and leaves the other three styles set.
                Click(window.btn_gras)
                Assert.False(window.btn_gras.IsPressed)
                Assert.Equal(FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout, box.SelectionFont.Style)

                ' With no click, moving the caret moves the buttons: caret 7 lies in the unstyled
                ' "words", caret 2 in the styled "some".
                box.Select(7, 0)
                Assert.False(window.btn_italique.IsPressed)
                box.Select(2, 0)
                Assert.True(window.btn_italique.IsPressed)

                ' A selection made by the editor's own mouse handling, from "beta" to the line's end.
                box.Text = "omega beta gamma"
                ' Character 6 is the "b" of "beta"; offsets of 1 and 2 pixels put the press inside
                ' its cell rather than on an edge.
                Dim at As Point = box.GetPositionFromCharIndex(6)
                Raise(box, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, at.X + 1, at.Y + 2, 0))
                box.Capture = True
                Raise(box, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, box.Width - 1, at.Y + 2, 0))
                box.Capture = False
                ' Bold is pressed on the selection made with the mouse and then released; (6, 10)
                ' is "beta gamma", which the two clicks leave Regular.
                Click(window.btn_gras)
                Assert.True(window.btn_gras.IsPressed)
                Click(window.btn_gras)
                box.Select(6, 10)
                Assert.Equal(FontStyle.Regular, box.SelectionFont.Style)

                ' Back in a tab whose selection has the style, after the buttons followed another
                ' tab: the button is up, and its click keeps the style rather than adding it again.
                Click(window.btn_nouveau)
                ' After btn_nouveau, Editor returns the new tab's editor, and the buttons follow
                ' its selection.
                Dim other = Editor(window)
                other.Text = "styled"
                other.Select(0, 6)
                Dim expected As FontStyle = FontStyle.Regular
                For Each pair In {(window.btn_gras, FontStyle.Bold), (window.btn_italique, FontStyle.Italic), (window.btn_souligné, FontStyle.Underline), (window.btn_barré, FontStyle.Strikeout)}
                    Click(pair.Item1)
                    expected = expected Or pair.Item2
                    ' Index 1 holds the first editor and 2 the new one; moving the first editor's
                    ' caret makes the buttons follow its unstyled text, so they are up on return.
                    window.Ribbon_Tab.SelectTab(1)
                    box.Select(box.SelectionStart + 1, 0)
                    window.Ribbon_Tab.SelectTab(2)
                    Assert.False(pair.Item1.IsPressed)
                    Click(pair.Item1)
                    ' The click on the released button keeps the style that "styled" already has,
                    ' so expected gains exactly one flag per pass until it holds all four.
                    Assert.Equal(expected, other.SelectionFont.Style)
                Next
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub AMixedFontSelectionIsLeftAsItIs()
        Run(Sub()
                Dim window = Start()
                Dim box = Editor(window)
                box.Text = "some words"
                ' Bold only on "some", so the whole range (0, 10) mixes two fonts; the Rtf
                ' snapshot proves that the italic and bold clicks change nothing.
                box.Select(0, 4)
                Click(window.btn_gras)
                box.Select(0, 10)
                Dim rtf As String = box.Rtf
                Click(window.btn_italique)
                Click(window.btn_gras)
                Assert.Equal(rtf, box.Rtf)
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub FontListsAndTheFontDialogSetTheSelectionFont()
        Run(Sub()
                Dim window = Start()
                Dim box = Editor(window)
                box.Text = "some words"
                box.Select(0, 4)
                ' Any listed family other than the current one is picked, so the assertion can see
                ' the change.
                Dim family = window.ComboBox1.Items.Cast(Of FontFamily).First(Function(f) f.Name <> box.SelectionFont.Name)
                window.ComboBox1.SelectedItem = family
                Assert.Equal(family.Name, box.SelectionFont.Name)
                ' ComboBox2 holds the sizes as integers, and 20 becomes the selection's point
                ' size.
                window.ComboBox2.SelectedItem = 20
                Assert.Equal(20, box.SelectionFont.Size)

                ' The answer ticks underline through a non-public field of the FontDialog
                ' instance, then accepts the dialog.
                Answer(Sub(form)
                           Dim fields = GetType(FontDialog).GetField("underlinedCheckBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                           CType(fields.GetValue(window.FontDialog1), CheckBox).Checked = True
                           CType(form.AcceptButton, Button).PerformClick()
                       End Sub)
                ' RibbonButton derives from Button, so the only plain Button in RibbonGroup3 is
                ' the group's launcher; it raises OnPopup, which here opens the font dialog.
                Click(window.RibbonGroup3.Controls.OfType(Of Button).Single(Function(b) Not TypeOf b Is mRibbon.RibbonButton))
                Assert.True(box.SelectionFont.Underline)
                ' The dialog adds underline without replacing the family chosen from ComboBox1.
                Assert.Equal(family.Name, box.SelectionFont.Name)

                ' A fractional size stays as it is, and a selection of several fonts is left alone.
                box.Select(5, 5)
                ' The range "words" gets 10.5 points; choosing another family must keep that size
                ' rather than round it.
                box.SelectionFont = New Font(box.SelectionFont.FontFamily, 10.5F)
                window.ComboBox1.SelectedItem = window.ComboBox1.Items.Cast(Of FontFamily).First(Function(f) f.Name <> family.Name)
                Assert.Equal(10.5F, box.SelectionFont.Size)
                box.Select(0, 10)
                Dim rtf As String = box.Rtf
                window.ComboBox1.SelectedItem = family
                window.ComboBox2.SelectedItem = 12
                Assert.Equal(rtf, box.Rtf)
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub AlignmentButtonsSetTheParagraphAndFollowIt()
        Run(Sub()
                Dim window = Start()
                Dim box = Editor(window)
                box.Text = "a paragraph"
                ' Alignment acts on the paragraph, so selecting one character is enough.
                box.Select(0, 1)
                Click(window.btn_centre)
                Assert.Equal(HorizontalAlignment.Center, box.SelectionAlignment)
                Assert.True(window.btn_centre.IsPressed)
                Click(window.btn_aligndroite)
                Assert.Equal(HorizontalAlignment.Right, box.SelectionAlignment)
                ' The alignment buttons exclude each other: right alignment releases centre.
                Assert.False(window.btn_centre.IsPressed)
                Click(window.btn_aligngauche)
                Assert.Equal(HorizontalAlignment.Left, box.SelectionAlignment)
                ' Mono's RichTextBox ignores SelectionBullet, so font_click releases the bullet
                ' button again at once; the click itself must still go through.
                Click(window.btn_puces)
                window.Close()
            End Sub)
    End Sub

End Class
