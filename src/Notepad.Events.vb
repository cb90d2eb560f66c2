' These handlers link the form's ribbon buttons and tab control to the rich text editor on the
' selected tab. Most of them scan Ribbon_Tab.SelectedTab.Controls for a RichTextBoxPrintCtrl and
' act on each one they find. Those calls are late-bound through Object, so member names resolve at
' run time. The label nbonglets is rewritten whenever a page is added or removed, and it counts
' every page except the first. Printing needs BeginPrint to reset nextCharToPrint before PrintPage
' moves it forward page by page. Dropped files are loaded into the current tab's editor by
' extension: plain text, RTF markup, or images pasted through the clipboard.
Imports Microsoft.Win32
Imports System.Resources
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Image
Partial Public Class Notepad
    Inherits System.Windows.Forms.Form

    Private Sub tabremoved_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Ribbon_Tab.ControlRemoved
        Dim ressource As New System.Resources.ResourceManager("Notepad.NotepadStrings", GetType(Notepad).Assembly)
        ' This runs while the page is being removed. When it was the last tab, SelectedIndex
        ' still points past the end then and touching the tabs throws; the tab before it is
        ' selected once the removal is done, and this runs again at that point.
        If Ribbon_Tab.SelectedIndex >= Ribbon_Tab.TabCount Then
            ' BeginInvoke posts the same handler and arguments to the form's message queue and
            ' returns at once, so the retry runs after the removal has finished.
            BeginInvoke(New ControlEventHandler(AddressOf tabremoved_Click), sender, e)
            Exit Sub
        End If
        ' TabCount already leaves out the removed page here, as it already counts the added one
        ' in tabadded_Click; the first page is the tab-count tab.
        Dim numonglets As Integer = Ribbon_Tab.TabCount - 1

        ' For example, if three pages remain, numonglets is 2 and the plural string is used. If
        ' only the first page is left, numonglets is 0 and the label keeps its old text.
        If numonglets = 1 Then
            nbonglets.Text = numonglets & Space(1) & ressource.GetString("strTabOpened")
        ElseIf numonglets > 1 Then
            nbonglets.Text = numonglets & Space(1) & ressource.GetString("strTabsOpened")
        End If
        ' Only when closedTabIndex is above 1 does this select the tab just before it.
        If closedTabIndex > 1 Then
            ' With closedTabIndex 3, this selects index 2. Values 0 or 1 leave the choice to the
            ' tab control.
            Ribbon_Tab.SelectTab(closedTabIndex - 1)
        End If
    End Sub
    Private Sub tabadded_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Ribbon_Tab.ControlAdded
        Dim ressource As New System.Resources.ResourceManager("Notepad.NotepadStrings", GetType(Notepad).Assembly)
        ' Here the new page is already counted. Adding a second page gives TabCount 2, so
        ' numonglets is 1 and the singular string is shown.
        Dim numonglets As Integer = Ribbon_Tab.TabCount - 1

        If numonglets = 1 Then
            nbonglets.Text = numonglets & Space(1) & ressource.GetString("strTabOpened")
        ElseIf numonglets > 1 Then
            nbonglets.Text = numonglets & Space(1) & ressource.GetString("strTabsOpened")
        End If
        ' Index TabCount - 1 is always the last page, so the page just appended becomes current.
        Ribbon_Tab.SelectTab(numonglets)
        ' nbOnglet only grows in the code shown; tabremoved_Click does not decrease it.
        nbOnglet = nbOnglet + 1
    End Sub
    ''' <summary>
    ''' This has no Handles clause, so it runs only if attached with AddHandler. It sets each ribbon
    ''' toggle so it mirrors the formatting at the caret or selection.
    ''' </summary>
    Private Sub TxtCtrlRtfSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        For Each control As Object In Ribbon_Tab.SelectedTab.Controls
            If TypeOf control Is RichTextBoxPrintCtrl Then
                ' SelectionFont is Nothing when the selection mixes fonts. Reading Bold then
                ' throws, and the Catch leaves the buttons in their earlier state.
                Try
                    btn_gras.IsPressed = control.SelectionFont.Bold
                    btn_italique.IsPressed = control.SelectionFont.Italic
                    btn_souligné.IsPressed = control.SelectionFont.Underline
                    btn_barré.IsPressed = control.SelectionFont.Strikeout
                    btn_aligngauche.IsPressed = (control.SelectionAlignment = HorizontalAlignment.Left)
                    btn_centre.IsPressed = (control.SelectionAlignment = HorizontalAlignment.Center)
                    btn_aligndroite.IsPressed = (control.SelectionAlignment = HorizontalAlignment.Right)
                    btn_puces.IsPressed = control.SelectionBullet
                Catch ex As Exception

                End Try

            End If

            ' The ribbon is repainted once for every child control of the tab, so the new
            ' IsPressed states show up.
            Ribbon_Options.Invalidate()
        Next
    End Sub
    ''' <summary>
    ''' This body is identical to TxtCtrlRtfSelectionChanged and also needs AddHandler to run.
    ''' </summary>
    Private Sub font_click(ByVal sender As Object, ByVal e As EventArgs)
        For Each control As Object In Ribbon_Tab.SelectedTab.Controls
            If TypeOf control Is RichTextBoxPrintCtrl Then
                Try
                    btn_gras.IsPressed = control.SelectionFont.Bold
                    btn_italique.IsPressed = control.SelectionFont.Italic
                    btn_souligné.IsPressed = control.SelectionFont.Underline
                    btn_barré.IsPressed = control.SelectionFont.Strikeout
                    btn_aligngauche.IsPressed = (control.SelectionAlignment = HorizontalAlignment.Left)
                    btn_centre.IsPressed = (control.SelectionAlignment = HorizontalAlignment.Center)
                    btn_aligndroite.IsPressed = (control.SelectionAlignment = HorizontalAlignment.Right)
                    btn_puces.IsPressed = control.SelectionBullet
                Catch ex As Exception

                End Try

            End If

            Ribbon_Options.Invalidate()
        Next
    End Sub
    Private Sub Ribbon_Options_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles Ribbon_Options.Selecting
        Dim resource As New System.Resources.ResourceManager("Notepad.NotepadStrings", GetType(Notepad).Assembly)
        'clicked tab
        If e.TabPage.Name = "TabPage1" Then
            ' The About box opens without blocking only when the OS major version is 6 or higher.
            ' Otherwise a message is shown. Either way, e.Cancel is never set, so the page still
            ' gets selected.
            If System.Environment.OSVersion.Version.Major >= 6 Then
                Dim about As New AboutBox
                about.Show()
                about.BringToFront()
            Else
                MsgBox(resource.GetString("strFalseFont"))
            End If

        End If

    End Sub


    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, _
  ByVal e As System.Drawing.Printing.PrintEventArgs) _
  Handles PrintDocument1.BeginPrint
        ' Without this reset, a second print job would begin where the previous one stopped.
        nextCharToPrint = 0
    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, _
       ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
       Handles PrintDocument1.PrintPage
        For Each control As Object In Ribbon_Tab.SelectedTab.Controls
            If TypeOf control Is RichTextBoxPrintCtrl Then
                ' Print returns the index of the first character that did not fit. For example,
                ' with 5000 characters and a first page that ends at 2300, it returns 2300. Since
                ' 2300 < 5000, PrintPage is raised again and starts from 2300.
                nextCharToPrint = control.Print(nextCharToPrint, control.TextLength, e)
                If nextCharToPrint < control.TextLength Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
            End If
        Next

    End Sub

    'drop files
    Private Sub lstTarget_DragEnter(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DragEventArgs)

        ' This has no Handles clause either, so drag feedback depends on the handler being
        ' attached. Only a file list can be dropped.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Allow copy
            e.Effect = DragDropEffects.Copy
        Else
            ' Deny copy
            e.Effect = DragDropEffects.None
        End If

    End Sub
    Private Sub lstTarget_DragDrop(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DragEventArgs)
        Dim resource As New System.Resources.ResourceManager("Notepad.NotepadStrings", GetType(Notepad).Assembly)
        ' GetData returns Object, and the file array is iterated late-bound. All files go into the
        ' same selected tab, in order, so a later text file replaces an earlier one and the tab
        ' ends up titled after the last file loaded.
        For Each droppedFile As String In e.Data.GetData(DataFormats.FileDrop)
            ' The extension match ignores case.
            Select Case System.IO.Path.GetExtension(droppedFile).ToLowerInvariant()
                Case ".txt", ".htm", ".html", ".xhtml"
                    ' The title changes before the read, so it changes even if loading fails.
                    Ribbon_Tab.SelectedTab.Text = System.IO.Path.GetFileName(droppedFile)
                    For Each control As Object In Ribbon_Tab.SelectedTab.Controls
                        If TypeOf control Is RichTextBoxPrintCtrl Then
                            ' With detectEncoding True, a byte order mark in the file overrides
                            ' the UTF-8 default.
                            Using parser As New FileIO.TextFieldParser(droppedFile, New System.Text.UTF8Encoding, True)
                                ' Setting Text replaces the editor's whole content and drops any
                                ' formatting it had.
                                control.Text = parser.ReadToEnd
                                parser.Close()

                            End Using
                        End If
                    Next
                Case ".rtf"
                    Ribbon_Tab.SelectedTab.Text = System.IO.Path.GetFileName(droppedFile)
                    For Each control As Object In Ribbon_Tab.SelectedTab.Controls
                        If TypeOf control Is RichTextBoxPrintCtrl Then
                            Using parser As New FileIO.TextFieldParser(droppedFile, New System.Text.UTF8Encoding, True)
                                Dim rtfText As String = parser.ReadToEnd
                                ' The whole file is assigned as RTF markup, so it must be valid
                                ' RTF or the assignment throws; the file then cannot be opened.
                                Try
                                    ' The lower-case rtf resolves at run time to the Rtf property,
                                    ' because late binding ignores case.
                                    control.rtf = rtfText
                                Catch ex As Exception
                                    MsgBox(resource.GetString("strMsgboxFile"), MsgBoxStyle.Critical)
                                End Try
                                parser.Close()

                            End Using
                        End If
                    Next
                Case ".jpg", ".JPG", ".jpeg", ".JPEG", ".png", ".tiff", ".tga", ".gif", ".jhf", ".bmp", ".tif"
                    ' The image travels through the clipboard, so whatever the user had copied is
                    ' replaced.
                    Clipboard.SetDataObject(System.Drawing.Bitmap.FromFile(droppedFile))
                    Dim format As System.Windows.Forms.DataFormats.Format = System.Windows.Forms.DataFormats.GetFormat(System.Windows.Forms.DataFormats.Bitmap)
                    For Each control As Object In Ribbon_Tab.SelectedTab.Controls
                        If TypeOf control Is RichTextBoxPrintCtrl Then
                            ' The paste is done only if the editor accepts the Bitmap format, and
                            ' the image is inserted at the caret.
                            If control.CanPaste(format) Then
                                control.Paste(format)
                            End If
                        End If
                    Next
                Case Else
                    ' An unsupported file shows this message, and the loop then moves on to the
                    ' next dropped file.
                    MsgBox(resource.GetString("strMsgboxNoType"), MsgBoxStyle.Information)
            End Select

        Next

    End Sub

    Private Sub Copier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copier.Click
        For Each control As Object In Ribbon_Tab.SelectedTab.Controls
            If TypeOf control Is RichTextBoxPrintCtrl Then
                ' Copy, Cut and Paste work on the current selection of the editor in the visible
                ' tab only.
                control.Copy()
            End If
        Next

    End Sub
    Private Sub Coller_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Coller.Click
        For Each control As Object In Ribbon_Tab.SelectedTab.Controls
            If TypeOf control Is RichTextBoxPrintCtrl Then
                ' This pastes the clipboard in whatever format the editor accepts.
                control.Paste()
            End If
        Next
    End Sub
    Private Sub Couper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Couper.Click
        For Each control As Object In Ribbon_Tab.SelectedTab.Controls
            If TypeOf control Is RichTextBoxPrintCtrl Then
                control.Cut()
            End If
        Next

    End Sub
    Private Sub btn_nouveau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_nouveau.Click
        ' This gives the ribbon button the same behaviour as the other ways of creating a tab that
        ' call newtab.
        newtab()
    End Sub
    Private Sub btn_ouvrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ouvrir.Click
        open()
    End Sub

    Private Sub btn_enregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_enregistrer.Click
        save()
    End Sub


    Private Sub RibbonGroup3_OnPopup(ByVal sender As System.Object) Handles RibbonGroup3.OnPopup
        Dim resource As New System.Resources.ResourceManager("Notepad.NotepadStrings", GetType(Notepad).Assembly)
        For Each control As Object In Ribbon_Tab.SelectedTab.Controls
            If TypeOf control Is RichTextBoxPrintCtrl Then
                ' When the selection mixes fonts, SelectionFont is Nothing and the dialog opens
                ' with its own default font.
                If control.SelectionFont IsNot Nothing Then FontDialog1.Font =
                    control.SelectionFont Else _
                    FontDialog1.Font = Nothing
                ' The Apply button is shown, but no Apply event is handled here, so only OK
                ' changes the selection.
                FontDialog1.ShowApply = True
                If FontDialog1.ShowDialog() = DialogResult.OK Then
                    Try
                        ' If the chosen font cannot be assigned, strFalseFont is shown and the
                        ' selection stays as it was.
                        control.SelectionFont = FontDialog1.Font
                    Catch ex As Exception
                        MsgBox(resource.GetString("strFalseFont"))
                    End Try

                End If
            End If

        Next
    End Sub

    Private Sub btn_gras_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_gras.Click
        For Each control As Object In Ribbon_Tab.SelectedTab.Controls
            If TypeOf control Is RichTextBoxPrintCtrl Then
                Try
                    ' For a mixed-font selection, fontobj is Nothing and reading Style throws. The
                    ' Catch then leaves the text unchanged.
                    Dim fontobj As Font = control.SelectionFont
                    Dim styleobj As FontStyle = fontobj.Style
                    ' A button that is up sets the flag and a pressed one clears it, whatever
                    ' the selection already holds.
                    If btn_gras.IsPressed = False Then
                        ' For example, an Italic selection with the button up becomes Italic Or
                        ' Bold, and the other style bits are kept.
                        styleobj = styleobj Or FontStyle.Bold
                    Else
                        styleobj = styleobj And Not FontStyle.Bold

                    End If
                    ' A new Font is needed because Font objects are immutable. Family and size are
                    ' carried over, and only the style changes.
                    control.selectionfont = New Font(fontobj.FontFamily, fontobj.Size, styleobj)
                Catch ex As Exception
                End Try

            End If
        Next
    End Sub



End Class
