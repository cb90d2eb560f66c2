' Runs the commands of the editor's ribbon, its quick-access buttons and its menu items. Nearly
' every handler looks through the controls of the selected tab page and acts on each
' RichTextBoxPrintCtrl there, so each click finds the page's editor again and no handler keeps a
' reference to it. Font commands rebuild the selection font from its family, size and style,
' changing one of the three. The printing commands share PrintDocument1, so page setup feeds both
' preview and printing. Theme buttons repaint both ribbons and record the choice in the current
' user's registry, while tab and file work goes to newtab, open, save and CloseTab.
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Microsoft.Win32


Partial Public Class Notepad

    Inherits System.Windows.Forms.Form


    Private Sub btn_italique_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_italique.Click
        ' ctrl is declared without a type, so it is Object and its members, such as SelectionFont,
        ' are bound at run time. That is also why the lowercase selectionfont further down reaches
        ' the same property.
        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then
                ' A selection with several fonts has no selection font, so reading its Style
                ' throws, and the catch leaves such a selection unchanged.
                Try
                    Dim actuelFont As Font = ctrl.SelectionFont()
                    Dim nouvelStyle As FontStyle = actuelFont.Style
                    ' The pressed state decides whether the flag is set or cleared, whatever
                    ' the selection already holds.
                    If Not btn_italique.IsPressed Then
                        ' FontStyle is a flag enum. With Bold (1) selected, setting Italic (2)
                        ' gives 3, which is Bold and Italic.
                        nouvelStyle = nouvelStyle Or FontStyle.Italic
                    Else
                        ' With Bold and Italic selected (3), clearing Italic (2) leaves 1,
                        ' which is Bold alone.
                        nouvelStyle = nouvelStyle And Not FontStyle.Italic
                    End If

                    ' A Font's style cannot be changed in place, so a new Font is built from the
                    ' old family and size.
                    ctrl.selectionfont = New Font(actuelFont.FontFamily, actuelFont.Size, nouvelStyle)


                Catch erreur As Exception

                End Try
            End If
        Next
    End Sub


    ''' <summary>
    ''' Works as the italic button does, with Underline (4). A Bold and Italic selection (3) gains
    ''' it and becomes 7, and clearing it from 7 gives 3 again.
    ''' </summary>
    Private Sub btn_souligné_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_souligné.Click
        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then
                Try
                    Dim actuelFont As Font = ctrl.SelectionFont()
                    Dim nouvelStyle As FontStyle = actuelFont.Style
                    If Not btn_souligné.IsPressed Then
                        nouvelStyle = nouvelStyle Or FontStyle.Underline
                    Else
                        nouvelStyle = nouvelStyle And Not FontStyle.Underline
                    End If

                    ctrl.selectionfont = New Font(actuelFont.FontFamily, actuelFont.Size, nouvelStyle)


                Catch erreur As Exception

                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same steps with Strikeout (8). A Regular selection (0) becomes 8, and clearing it returns 0.
    ''' </summary>
    Private Sub btn_barré_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_barré.Click
        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then
                Try
                    Dim actuelFont As Font = ctrl.SelectionFont()
                    Dim nouvelStyle As FontStyle = actuelFont.Style
                    If Not btn_barré.IsPressed Then
                        nouvelStyle = nouvelStyle Or FontStyle.Strikeout
                    Else
                        nouvelStyle = nouvelStyle And Not FontStyle.Strikeout
                    End If

                    ctrl.selectionfont = New Font(actuelFont.FontFamily, actuelFont.Size, nouvelStyle)


                Catch erreur As Exception

                End Try
            End If
        Next
    End Sub


    ''' <summary>
    ''' Applies the chosen family, keeping the selection's size and style. A selection of several
    ''' fonts has no selection font and is left as it is, as the style buttons leave it.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedValueChanged
        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then

                ' Combo items must be FontFamily objects. The size is kept as it is, 10.5 included.
                If ctrl.SelectionFont IsNot Nothing Then ctrl.SelectionFont = New Font(CType(ComboBox1.SelectedItem, FontFamily), ctrl.SelectionFont.Size, CType(ctrl.SelectionFont.Style, FontStyle))

            End If
        Next
    End Sub


    ''' <summary>
    ''' Sets the size from the chosen item's text and keeps the family and style. The text must
    ''' parse as a Single, so an item "12" gives a 12-point font in the selection's family. A
    ''' selection with mixed fonts is skipped, as in the family combo.
    ''' </summary>
    Private Sub ComboBox2_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedValueChanged
        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then

                If ctrl.SelectionFont IsNot Nothing Then ctrl.SelectionFont = New Font(CType(ctrl.SelectionFont.FontFamily, FontFamily), Single.Parse(ComboBox2.SelectedItem.ToString()), CType(ctrl.SelectionFont.Style, FontStyle))
            End If
        Next
    End Sub


    ''' <summary>
    ''' Empties the whole editor of the current tab, not only the selection.
    ''' </summary>
    Private Sub btn_effacer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_effacer.Click

        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then

                ctrl.Clear()
            End If
        Next
    End Sub

    ''' <summary>
    ''' A RichTextBox alignment applies to each whole paragraph that the selection or caret touches.
    ''' The centre and right buttons below differ only in the value they set.
    ''' </summary>
    Private Sub btn_aligngauche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_aligngauche.Click

        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then

                ctrl.SelectionAlignment = HorizontalAlignment.Left
            End If
        Next

    End Sub

    Private Sub btn_centre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_centre.Click

        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then

                ctrl.SelectionAlignment = HorizontalAlignment.Center
            End If
        Next

    End Sub

    Private Sub btn_aligndroite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_aligndroite.Click

        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then

                ctrl.SelectionAlignment = HorizontalAlignment.Right
            End If
        Next

    End Sub


    ''' <summary>
    ''' This handler keeps the button's pressed state itself. A click on an unpressed button presses
    ''' it and bullets the selected paragraphs, and a click on a pressed one releases it and removes
    ''' the bullets.
    ''' </summary>
    Private Sub btn_puces_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_puces.Click

        If btn_puces.IsPressed = False Then

            btn_puces.IsPressed = True
            Dim ctrl
            For Each ctrl In Ribbon_Tab.SelectedTab.Controls
                If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then
                    ' Gives the bullets a 10-pixel gap to the text.
                    ctrl.BulletIndent = 10
                    ctrl.SelectionBullet = True
                End If
            Next

        ElseIf btn_puces.IsPressed = True Then
            Dim ctrl
            For Each ctrl In Ribbon_Tab.SelectedTab.Controls
                If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then
                    ' In this branch the button is released only when the tab holds an editor,
                    ' while the other branch presses it before looking for one.
                    btn_puces.IsPressed = False
                    ctrl.SelectionBullet = False
                End If
            Next
        End If

    End Sub


    ''' <summary>
    ''' Closes through the same CloseTab as the Close menu item.
    ''' </summary>
    Private Sub btn_suppronglet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_suppronglet.Click
        CloseTab()

    End Sub


    Private Sub Annuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Annuler.Click
        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then
                ctrl.Undo()
                ' Mono's editor does not repaint the lines that Undo and Redo change.
                ctrl.Invalidate()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Redo and the repaint after it mirror the undo button.
    ''' </summary>
    Private Sub Suivant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Suivant.Click
        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then
                ctrl.Redo()
                ctrl.Invalidate()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each click opens a new, non-modal find-and-replace window. SelectTab is given 1 here and 2
    ''' in the replace button, and the two buttons differ only in that argument.
    ''' </summary>
    Private Sub btn_recherche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_recherche.Click

        Dim fenetre As New frm_findandreplace
        fenetre.Show()

        fenetre.RibbonControl1.SelectTab(1)

        fenetre.BringToFront()
    End Sub

    Private Sub btn_remplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_remplace.Click
        Dim fenetre As New frm_findandreplace
        fenetre.Show()
        fenetre.RibbonControl1.SelectTab(2)
        fenetre.BringToFront()
    End Sub


    ''' <summary>
    ''' The dialog edits the page settings of PrintDocument1, the same document the preview and
    ''' print buttons use, so margins and paper chosen here carry over to them.
    ''' </summary>
    Private Sub btn_miseenpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_miseenpage.Click

        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.ShowDialog()

    End Sub


    Private Sub btn_aperçu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_aperçu.Click
        PrintPreviewDialog1.Document = PrintDocument1
        ' On Mono the preview draws through the document's own controller once printing has given
        ' it one, and leaves its preview controller in the document afterwards, so that the next
        ' print goes nowhere: the document starts the preview without one and ends it with a
        ' plain one.
        PrintDocument1.PrintController = Nothing
        PrintPreviewDialog1.ShowDialog()
        PrintDocument1.PrintController = New StandardPrintController()

    End Sub

    ''' <summary>
    ''' The dialog writes the chosen printer into the document's settings. Printing starts only on
    ''' OK, so Cancel or closing the dialog prints nothing.
    ''' </summary>
    Private Sub btn_imprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_imprimer.Click

        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' Switches the ribbons to the blue scheme, then invalidates both ribbon controls so they
    ''' repaint with it at once.
    ''' </summary>
    Private Sub btn_bleu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_bleu.Click
        mRibbon.RibbonControl.ColorScheme = mRibbon.ColorScheme.Blue
        Ribbon_Options.Invalidate()
        Ribbon_Tab.Invalidate()

        ' Enregistre le thème choisi dans le registre
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Notepad .NET")

        With key
            ' CreateSubKey opens the key if it exists and creates it otherwise. Skin is written as
            ' a string, "0" here, "1" for gray and "2" for default, and each choice overwrites the
            ' last.
            .SetValue("Skin", "0")
            .Close()
        End With


    End Sub

    ''' <summary>
    ''' Same steps as the blue button, with the gray scheme and Skin "1".
    ''' </summary>
    Private Sub btn_gris_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_gris.Click
        mRibbon.RibbonControl.ColorScheme = mRibbon.ColorScheme.Gray
        Ribbon_Options.Invalidate()
        Ribbon_Tab.Invalidate()

        ' Enregistre le thème choisi dans le registre
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Notepad .NET")

        With key
            .SetValue("Skin", "1")
            .Close()
        End With
    End Sub

    Private Sub btn_default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_default.Click
        ' Color is set back to the system control colour before the default scheme is applied. The
        ' blue and gray buttons leave Color as it is.
        mRibbon.RibbonControl.Color = SystemColors.Control
        mRibbon.RibbonControl.ColorScheme = mRibbon.ColorScheme.Default

        Ribbon_Options.Invalidate()
        Ribbon_Tab.Invalidate()

        ' Enregistre le thème choisi dans le registre
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Notepad .NET")

        With key
            .SetValue("Skin", "2")
            .Close()
        End With
    End Sub

    Private Sub btn_Parametres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The quick-access buttons run the same routines as the menu items: newtab here, open and save
    ''' below.
    ''' </summary>
    Private Sub Nshortcut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nshortcut.Click

        newtab()

    End Sub

    Private Sub Oshortcut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Oshortcut.Click
        open()
    End Sub

    Private Sub Sshortcut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sshortcut.Click


        save()

    End Sub

    ''' <summary>
    ''' This shortcut and the next both open a new find-and-replace window without choosing a tab,
    ''' so the window shows whichever tab the form starts on.
    ''' </summary>
    Private Sub Fshortcut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fshortcut.Click

        Dim fenetre As New frm_findandreplace
        fenetre.Show()

        fenetre.BringToFront()
    End Sub

    Private Sub Hshortcut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hshortcut.Click

        Dim fenetre As New frm_findandreplace
        fenetre.Show()

        fenetre.BringToFront()
    End Sub

    ''' <summary>
    ''' Same steps as the print button.
    ''' </summary>
    Private Sub Pshortcut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pshortcut.Click
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub Item_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Item_New.Click

        newtab()
    End Sub

    ''' <summary>
    ''' Duplicates the current tab through the clipboard. All its text is copied, newtab makes a
    ''' tab, and the text is pasted into whichever tab is selected after newtab. Whatever the
    ''' clipboard held before is replaced.
    ''' </summary>
    Private Sub Item_Duplicate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Item_Duplicate.Click

        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then
                ctrl.SelectAll()
                ctrl.Copy()
                ' DeselectAll removes the whole-text selection that SelectAll made, so the source
                ' tab is not left fully selected.
                ctrl.DeselectAll()
            End If
        Next

        newtab()

        Dim ctrl1
        For Each ctrl1 In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl1) Is RichTextBoxPrintCtrl Then
                ctrl1.Paste()
            End If
        Next

    End Sub

    Private Sub Item_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Item_Close.Click
        CloseTab()
    End Sub

    Private Sub Item_CloseAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Item_CloseAll.Click
        ' page itself is never read. The array only sets how many times CloseTab runs: once for
        ' each page open when the click came.
        Dim page As TabPage
        ' The pages are listed first: CloseTab removes them while this loop walks them.
        For Each page In Ribbon_Tab.TabPages.Cast(Of TabPage)().ToArray()

            CloseTab()

        Next
    End Sub

    ''' <summary>
    ''' Cut, Copy and Paste work through the system clipboard on the editor of the current tab.
    ''' </summary>
    Private Sub Item_Cut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Item_Cut.Click


        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then
                ctrl.Cut()
            End If
        Next
    End Sub

    Private Sub Item_Copy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Item_Copy.Click
        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then
                ctrl.Copy()
            End If
        Next
    End Sub

    Private Sub Item_Paste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Item_Paste.Click
        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then
                ctrl.Paste()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Assigning SelectedText replaces the selection with its upper-case copy, which follows the
    ''' current culture's casing rules. An empty selection is replaced by an empty string, so
    ''' nothing changes.
    ''' </summary>
    Private Sub Item_UpperCase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Item_UpperCase.Click
        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then
                ctrl.SelectedText = ctrl.SelectedText.ToUpper()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same as upper case, with ToLower.
    ''' </summary>
    Private Sub Item_LowerCase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Item_LowerCase.Click
        Dim ctrl
        For Each ctrl In Ribbon_Tab.SelectedTab.Controls
            If TypeOf (ctrl) Is RichTextBoxPrintCtrl Then
                ctrl.SelectedText = ctrl.SelectedText.ToLower()
            End If
        Next
    End Sub

End Class
