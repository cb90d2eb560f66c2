' Manages the editor tabs of the Notepad form: each tab holds a print-capable rich text editor
' with a line-number gutter bound to it. Opening, saving and closing all act on the editor found
' in whichever tab is selected. Files are read as one string and routed by their lowercased
' extension: plain and HTML types go into the editor's Text and .rtf into its Rtf, and saving does
' the same in reverse. Closing asks about non-empty text, may save first, and opens a fresh tab
' when the last editor tab goes. On load the form makes a first tab, fills the font and size lists
' from its editor, applies the ribbon colour scheme stored in the registry and loads each file
' named on the command line.
Imports mRibbon
Imports Vista_Api
Imports RichTextBoxPrintCtrl
Imports System
Imports System.Deployment.Application
Imports System.Globalization.CultureInfo
Imports System.Resources.ResourceManager
Imports System.Resources
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Drawing

Partial Public Class Notepad
    Inherits System.Windows.Forms.Form

#Region "Functions"


    'Usable subs


    Private Sub newtab()

        ' The tab strip's context menu is assigned again on every call, while the editors get
        ' ContextMenuStrip2 below, so right-clicking the text and right-clicking the strip show
        ' different menus.
        Ribbon_Tab.ContextMenuStrip = ContextMenuStrip1

        'New tab page
        Dim man As New System.Resources.ResourceManager("Notepad.NotepadStrings", GetType(Notepad).Assembly)

        ' Captions come from the NotepadStrings resources, so the first word of the new tab's
        ' caption follows the thread's UI culture.
        Dim NewPage As New RibbonTab With {.Text = man.GetString("strNew") & Space(1) & nbOnglet, _
                                            .AllowDrop = True}


        Ribbon_Tab.Controls.Add(NewPage)

        'New editor
        ' BorderStyle is set before Parent: on Mono, changing it once the handle exists leaves a
        ' stray scroll bar over the text.
        Dim NewEditor As New RichTextBoxPrintCtrl With {.Size = New Size(790, 410), _
                                                        .BorderStyle = Windows.Forms.BorderStyle.None, _
                                                        .Parent = NewPage, _
                                                        .ScrollBars = RichTextBoxScrollBars.ForcedVertical, _
                                                        .ShortcutsEnabled = True, _
                                                        .AllowDrop = True, _
                                                        .Dock = DockStyle.Fill, _
                                                        .ContextMenuStrip = ContextMenuStrip2}
        ' CreateControl creates the editor's handle now, with all the properties above already in
        ' place, rather than waiting until the page is first shown; the gutter built next is bound
        ' to this editor.
        NewEditor.CreateControl()

        'New linesadded
        Dim LineNrs1 As New LineNumbers_For_RichTextBox With {._SeeThroughMode_ = False, _
                                                                .AutoSizing = True, _
                                                                .BackgroundGradient_AlphaColor = Color.FromArgb(0, 0, 0, 0), _
                                                                .BackgroundGradient_BetaColor = Color.LightSteelBlue, _
                                                                .BackgroundGradient_Direction = Drawing2D.LinearGradientMode.Horizontal, _
                                                                .BorderLines_Color = Color.SlateGray, _
                                                                .BorderLines_Style = Drawing2D.DashStyle.Dot, _
                                                                .BorderLines_Thickness = 1.0F, _
                                                                .Dock = DockStyle.Left, _
                                                                .DockSide = LineNumbers_For_RichTextBox.LineNumberDockSide.Left, _
                                                                .GridLines_Color = Color.SlateGray, _
                                                                .GridLines_Style = Drawing2D.DashStyle.Dot, _
                                                                .GridLines_Thickness = 1.0F, _
                                                                .LineNrs_Alignment = ContentAlignment.TopRight, _
                                                                .LineNrs_AntiAlias = True, _
                                                                .LineNrs_AsHexadecimal = False, _
                                                                .LineNrs_ClippedByItemRectangle = True, _
                                                                .LineNrs_LeadingZeroes = True, _
                                                                .LineNrs_Offset = New Size(0, 0), _
                                                                .Location = New Point(0, 0), _
                                                                .Margin = New Padding(0), _
                                                                .MarginLines_Color = Color.SlateGray, _
                                                                .MarginLines_Side = LineNumbers_For_RichTextBox.LineNumberDockSide.Right, _
                                                                .MarginLines_Style = Drawing2D.DashStyle.Dot, _
                                                                .MarginLines_Thickness = 1.0F, _
                                                                .Padding = New Padding(0, 0, 2, 0), _
                                                                .Show_BackgroundGradient = True, _
                                                                .Show_BorderLines = False, _
                                                                .Show_GridLines = True, _
                                                                .Show_LineNrs = True, _
                                                                .Show_MarginLines = True, _
                                                                .Size = New Size(18, NewPage.Height), _
                                                                .TabIndex = 2, _
                                                                .Parent = NewPage, _
                                                                .ParentRichTextBox = NewEditor}
        ' The gutter is parented both through its Parent property and by Controls.Add. Docked Left
        ' beside the editor's Fill, it takes a strip on the left and the editor gets the rest. Its
        ' width starts at 18 with AutoSizing on, and ParentRichTextBox ties it to this tab's
        ' editor.
        NewPage.Controls.Add(LineNrs1)

        ' These handlers are attached per editor, so each tab's editor reports drags, drops and
        ' selection changes to the same form handlers.
        AddHandler NewEditor.DragEnter, AddressOf lstTarget_DragEnter
        AddHandler NewEditor.DragDrop, AddressOf lstTarget_DragDrop
        AddHandler NewEditor.SelectionChanged, AddressOf TxtCtrlRtfSelectionChanged
        ' The buttons belong to the window, not to the tab, so they get font_click once, with the
        ' first tab.
        Static buttonsHooked As Boolean
        ' Because buttonsHooked is Static in an instance method, it persists between calls for
        ' this form instance. Later tabs skip this block, so one button click raises font_click
        ' once, not once per tab.
        If Not buttonsHooked Then
            AddHandler btn_gras.Click, AddressOf font_click
            AddHandler btn_italique.Click, AddressOf font_click
            AddHandler btn_souligné.Click, AddressOf font_click
            AddHandler btn_barré.Click, AddressOf font_click
            AddHandler btn_aligngauche.Click, AddressOf font_click
            AddHandler btn_centre.Click, AddressOf font_click
            AddHandler btn_aligndroite.Click, AddressOf font_click
            AddHandler btn_puces.Click, AddressOf font_click
            buttonsHooked = True
        End If

    End Sub


    ''' <summary>
    ''' Shows the open dialog with the localized filter and makes a new tab only when the user
    ''' confirms. It then loads the chosen file into the editor of the tab selected once newtab
    ''' returns; cancelling leaves the tabs untouched.
    ''' </summary>
    Private Sub open()

        Dim man As New System.Resources.ResourceManager("Notepad.NotepadStrings", GetType(Notepad).Assembly)

        OpenFileDialog1.Filter = man.GetString("strOpenFilter")

        Dim ContentFile As String
        Dim FName As String

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            newtab()

            FName = OpenFileDialog1.FileName

        Else

            Exit Sub

        End If


        ' Only the RichTextBoxPrintCtrl is loaded; the line-number gutter shares the page and
        ' fails the type test.
        For Each ctrl As Object In Ribbon_Tab.SelectedTab.Controls

            If TypeOf ctrl Is RichTextBoxPrintCtrl Then

                Try
                    ' The third argument turns on encoding detection, so a byte order mark in the
                    ' file overrides the UTF-8 encoding passed here.
                    Using filereader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FName, New System.Text.UTF8Encoding, True)
                        ContentFile = filereader.ReadToEnd

                        Dim fi As New IO.FileInfo(FName)
                        ' Matching ignores case. An unlisted extension goes to Case Else and the
                        ' editor is left unchanged. The caption is still renamed below.
                        Select Case fi.Extension.ToLowerInvariant()
                            ' Example: Notes.HTML gives .html, so its markup is shown as plain
                            ' text, tags included, not rendered.
                            Case ".txt", ".htm", ".html", ".xhtml"
                                ' ctrl is typed Object, so Text and Rtf are resolved by late
                                ' binding at run time. A .rtf file whose content is not valid RTF
                                ' makes the Rtf assignment throw and lands in the message below.
                                ctrl.text = ContentFile
                                filereader.Close()

                            Case ".rtf"
                                ctrl.rtf = ContentFile
                                filereader.Close()

                            Case Else

                        End Select
                    End Using

                Catch ex As Exception
                    ' A read or RTF failure only warns. The caption is still renamed on the next
                    ' line, so the tab carries the file's name even if its editor stays empty.
                    MsgBox(man.GetString("strMsgboxFile"), MsgBoxStyle.Critical)

                End Try

                ' Example: choosing Report.final.rtf names the tab Report.final, since only the
                ' last extension is dropped.
                Ribbon_Tab.SelectedTab.Text = System.IO.Path.GetFileNameWithoutExtension(FName)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Saves the selected tab's editor through the save dialog, proposing the tab caption as the
    ''' file name. The extension the user ends up with picks plain text or RTF, and on success the
    ''' tab takes the new file's name.
    ''' </summary>
    Private Sub save()

        Dim man As New System.Resources.ResourceManager("Notepad.NotepadStrings", GetType(Notepad).Assembly)

        Try
            'For each Ctrl in the selected tab
            For Each ctrl As Object In Ribbon_Tab.SelectedTab.Controls

                If TypeOf ctrl Is RichTextBoxPrintCtrl Then

                    'Dialog component
                    SaveFileDialog1.Filter = man.GetString("strSaveFilter")
                    ' With DefaultExt set, a name typed without an extension, such as Notes,
                    ' becomes Notes.txt and is saved as plain text.
                    SaveFileDialog1.DefaultExt = "txt"
                    SaveFileDialog1.FileName = Ribbon_Tab.SelectedTab.Text

                    'Save contains

                    If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                        ' Both forms are read before the type is known, and the choice below
                        ' writes only one of them; the Text form drops all formatting.
                        Dim TxtData As String = ctrl.Text
                        Dim RtfData As String = ctrl.Rtf
                        Dim newFile As String = SaveFileDialog1.FileName

                        ' The file is created or truncated only once its extension, in any case,
                        ' is one of the listed types; another type leaves it as it was.
                        Dim fi As New IO.FileInfo(newFile)

                        Select Case fi.Extension.ToLowerInvariant()
                            Case ".txt", ".htm", ".html", ".xhtml"
                                ' StreamWriter without an encoding argument writes UTF-8 with no
                                ' byte order mark. WriteLine adds a line terminator after the
                                ' content, so the file ends with one more line break than the
                                ' editor holds.
                                With New IO.StreamWriter(newFile)
                                    .WriteLine(TxtData)
                                    .Close()
                                End With

                            Case ".rtf"
                                With New IO.StreamWriter(newFile)
                                    .WriteLine(RtfData)
                                    .Close()
                                End With

                            Case Else
                                MsgBox(man.GetString("strMsgboxError"), MsgBoxStyle.Critical)
                                ' Exit Sub skips the caption rename, so a refused type leaves the
                                ' tab with its old name.
                                Exit Sub

                        End Select

                        Ribbon_Tab.SelectedTab.Text = System.IO.Path.GetFileNameWithoutExtension(newFile)

                    End If

                End If

            Next

        Catch ex As Exception
            ' Any failure in the dialog or the write, such as an access error on the chosen path,
            ' gives the same generic message and leaves the caption unchanged.
            MsgBox(man.GetString("strMsgboxError"), MsgBoxStyle.Critical)

        End Try

    End Sub

    ''' <summary>
    ''' Closes the selected tab. An empty editor goes at once; otherwise frm_dialog asks whether to
    ''' discard (Ignore) or save first (OK), and any other answer keeps the tab. When the count
    ''' shows the last editor tab went, newtab replaces it.
    ''' </summary>
    Private Sub CloseTab()

        Dim man As New System.Resources.ResourceManager("Notepad.NotepadStrings", GetType(Notepad).Assembly)

        ' The focus leaves the editor first: on Mono, removing the last tab with the focus inside
        ' moves it to the tab strip while the selection still points past the end, which throws
        ' there and leaves the selection past the end for good.
        Ribbon_Tab.Focus()

        ' Any exception in this block is swallowed by the empty handler at the end, so a failure
        ' while closing shows nothing and leaves the tabs as they are at that point.
        Try

            'For each Ctrl in the selected tab
            For Each ctrl As Object In Ribbon_Tab.SelectedTab.Controls

                If TypeOf ctrl Is RichTextBoxPrintCtrl Then


                    ' The count is taken before RemoveAt, so the test on 2 means no editor tab is
                    ' left after this close, and a new one is opened.
                    Dim NbTab As Integer = Ribbon_Tab.TabCount

                    ' Visual Basic treats Nothing as the empty string when comparing strings, so
                    ' this test is true for any non-empty text, and the ElseIf below catches an
                    ' empty editor.
                    If Not ctrl.Text = Nothing Then


                        ' Example: a tab captioned Notes shows "Notes" followed by the
                        ' unsaved-changes text, with the question on the next line.
                        frm_dialog.lbl_task.Text = """" & Ribbon_Tab.SelectedTab.Text & """" & Space(1) & man.GetString("strNonSavedModif") & vbNewLine & man.GetString("strWhatDo")
                        ' ShowDialog blocks until the dialog closes; its DialogResult is then read
                        ' from the form itself.
                        frm_dialog.ShowDialog()

                        'Quit without saving
                        If frm_dialog.DialogResult = Windows.Forms.DialogResult.Ignore Then

                            ' The index is read before RemoveAt, while SelectedIndex still names
                            ' the page being closed.
                            closedTabIndex = Ribbon_Tab.SelectedIndex
                            Ribbon_Tab.TabPages.RemoveAt(Ribbon_Tab.SelectedIndex)

                            'If the last tab is closed, a new one is opened automatically
                            If NbTab = 2 Then

                                newtab()
                            End If

                            'Save and quit with saving
                        ElseIf frm_dialog.DialogResult = Windows.Forms.DialogResult.OK Then

                            ' Unlike save(), this block catches its own errors. A failed write is
                            ' reported here and returns, instead of reaching the outer handler,
                            ' which stays silent.
                            Try
                                'Dialog component
                                SaveFileDialog1.Filter = man.GetString("strSaveFilter")
                                SaveFileDialog1.DefaultExt = "txt"
                                SaveFileDialog1.FileName = Ribbon_Tab.SelectedTab.Text

                                'Save contains

                                If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                                    Dim TxtData As String = ctrl.Text
                                    Dim RtfData As String = ctrl.Rtf
                                    Dim newFile As String = SaveFileDialog1.FileName

                                    Dim fi As New IO.FileInfo(newFile)

                                    Select Case fi.Extension.ToLowerInvariant()
                                        Case ".txt", ".htm", ".html", ".xhtml"
                                            With New IO.StreamWriter(newFile)
                                                .WriteLine(TxtData)
                                                .Close()
                                            End With

                                        Case ".rtf"
                                            With New IO.StreamWriter(newFile)
                                                .WriteLine(RtfData)
                                                .Close()
                                            End With


                                        Case Else
                                            MsgBox(man.GetString("strMsgboxError"), MsgBoxStyle.Critical)
                                            Exit Sub

                                    End Select
                                    Ribbon_Tab.SelectedTab.Text = System.IO.Path.GetFileNameWithoutExtension(newFile)

                                Else
                                    Exit Sub
                                End If

                            Catch ex As Exception
                                MsgBox(man.GetString("strMsgboxError"), MsgBoxStyle.Critical)
                                Exit Sub
                            End Try

                            ' The tab is removed only once its text is written: a cancelled save
                            ' dialog, an unlisted type or a failed write keep it open.
                            closedTabIndex = Ribbon_Tab.SelectedIndex
                            Ribbon_Tab.TabPages.RemoveAt(Ribbon_Tab.SelectedIndex)

                            'If the last tab is closed, a new one is opened automatically
                            If NbTab = 2 Then

                                newtab()

                            End If

                        End If


                    ElseIf ctrl.Text = Nothing Then
                        ' An empty editor is closed without prompting, since there is no text to
                        ' lose.
                        closedTabIndex = Ribbon_Tab.SelectedIndex
                        Ribbon_Tab.TabPages.RemoveAt(Ribbon_Tab.SelectedIndex)

                        If NbTab = 2 Then

                            newtab()

                        End If

                    End If

                End If

            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the file at FName into the editor of the tab currently selected. It uses the same
    ''' extension routing and error message as open(), but shows no dialog and makes no new tab.
    ''' </summary>
    Private Function OuvrirFichier(ByVal FName As String) As Boolean

        Dim man As New System.Resources.ResourceManager("Notepad.NotepadStrings", GetType(Notepad).Assembly)

        Dim ContentFile As String

        For Each ctrl As Object In Ribbon_Tab.SelectedTab.Controls

            If TypeOf ctrl Is RichTextBoxPrintCtrl Then

                Try
                    Using filereader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FName, New System.Text.UTF8Encoding, True)
                        ContentFile = filereader.ReadToEnd

                        Dim fi As New IO.FileInfo(FName)
                        Select Case fi.Extension.ToLowerInvariant()
                            Case ".txt", ".htm", ".html", ".xhtml"
                                ctrl.text = ContentFile
                                filereader.Close()

                            Case ".rtf"
                                ctrl.rtf = ContentFile
                                filereader.Close()

                            Case Else

                        End Select
                    End Using

                Catch ex As Exception
                    MsgBox(man.GetString("strMsgboxFile"), MsgBoxStyle.Critical)

                End Try

                ' The tab is renamed even after a read error or an unlisted extension, so each
                ' call names the tab after its file.
                Ribbon_Tab.SelectedTab.Text = System.IO.Path.GetFileNameWithoutExtension(FName)

            End If

        Next

    End Function


#End Region

#Region "general events"


    ''' <summary>
    ''' The first tab is made before anything else, because the font lists below take their starting
    ''' selection from its editor.
    ''' </summary>
    Private Sub Notepad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        newtab()

        Dim lecture As String
        Dim size As Integer
        Dim nfont As FontFamily

        For Each ctrl As Object In Ribbon_Tab.SelectedTab.Controls

            If TypeOf ctrl Is RichTextBoxPrintCtrl Then

                ' Every installed font family is added as a FontFamily object; DisplayMember Name
                ' makes the list show and match family names.
                For Each nfont In FontFamily.Families
                    ComboBox1.DisplayMember = "Name"
                    ComboBox1.Items.Add(nfont)

                Next

                ' Sizes run 6, 8, 10 and so on up to 72 in steps of 2, which gives 34 entries.
                For size = 6 To 72 Step 2
                    ComboBox2.Items.Add(size)

                Next

                ' FindStringExact returns -1 when nothing matches, and setting SelectedIndex to -1
                ' leaves the combo with no selection rather than throwing.
                ComboBox1.SelectedIndex = ComboBox1.FindStringExact(ctrl.SelectionFont.Name)

                ' The size is a Single, converted to text for the search, so only a whole even
                ' size from 6 to 72 finds an entry. For example, 10 selects the third item, while
                ' 9 or 8.25 match nothing.
                ComboBox2.SelectedIndex = ComboBox2.FindStringExact(ctrl.SelectionFont.Size)

            End If

        Next

        ' GetValue returns Nothing when the key is absent, and the default given here when only
        ' the Skin value is missing; the result is stored as a String.
        lecture = Registry.GetValue("HKEY_CURRENT_USER\Software\Notepad .NET", "Skin", (""))

        ' The cases are integers, so the stored text is compared as a number: "0" selects the
        ' Windows XP scheme, "1" Office 2003, and any other number the custom scheme.
        Select Case lecture

            Case 0
                RibbonControl.ColorScheme = mRibbon.ColorScheme.WindowsXP
                ' Invalidate makes both ribbons repaint with the scheme just set.
                Ribbon_Options.Invalidate()
                Ribbon_Tab.Invalidate()

            Case 1
                RibbonControl.ColorScheme = mRibbon.ColorScheme.Office2003
                Ribbon_Options.Invalidate()
                Ribbon_Tab.Invalidate()

            Case Else
                ' The base colour is set before switching to Custom, and it is taken from the
                ' system control colour, so the custom scheme follows the Windows colours.
                RibbonControl.Color = SystemColors.Control
                RibbonControl.ColorScheme = mRibbon.ColorScheme.Custom
                Ribbon_Options.Invalidate()
                Ribbon_Tab.Invalidate()

        End Select

        ' Liste des paramètres passés en ligne de commande
        If My.Application.CommandLineArgs.Count <> 0 Then

            ' CommandLineArgs holds only the arguments, not the program path.
            For Each Param As String In My.Application.CommandLineArgs

                ' No new tab is made per argument, so every file goes into the selected tab's
                ' editor. With several arguments, the last one with a listed extension sets the
                ' text, and the last argument names the tab.
                OuvrirFichier(Param)

            Next

        End If

    End Sub

#End Region

End Class
