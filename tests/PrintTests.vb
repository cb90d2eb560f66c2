Imports System.Drawing.Printing
Imports System.IO

''' <summary>
''' Checks printing of the selected editor's text: page counts taken through a preview controller,
''' and the preview, page setup and print dialogs in turn, after which one new file is expected in a
''' PDF folder under the user profile.
''' </summary>
Public Class PrintTests

    ''' <summary>The pages that PrintDocument1 makes of the selected tab's text.</summary>
    Private Shared Function Pages(ByVal window As Global.Notepad.Notepad) As Integer
        ' PreviewPrintController renders pages in memory, so Print reaches no printer and the page
        ' count is the number of preview page infos.
        Dim preview As New PreviewPrintController()
        window.PrintDocument1.PrintController = preview
        window.PrintDocument1.Print()
        Return preview.GetPreviewPageInfo().Length
    End Function

    <Fact>
    Public Sub ALongTextPrintsOnSeveralPagesAndAShortOneOnOne()
        Run(Sub()
                Dim window = Start()
                Editor(window).Text = String.Join(vbLf, Enumerable.Range(1, 200).Select(Function(i) "Line " & i))
                ' 200 lines must span more than one page; the bound of 10 leaves room for any page
                ' size and font.
                Assert.InRange(Pages(window), 2, 10)
                Editor(window).Text = "short"
                Assert.Equal(1, Pages(window))
                window.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub PrintThroughTheDialogAfterAPreviewWritesAPdf()
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' The files already there are the baseline; the print must add exactly one.
        Dim before As Integer = If(Directory.Exists(folder), Directory.GetFiles(folder).Length, 0)
        Run(Sub()
                Dim window = Start()
                Editor(window).Text = "printed words"
                ' Refreshing paints the preview's pages before the dialog is closed.
                Answer(Sub(form)
                           form.Refresh()
                           form.Close()
                       End Sub, window.PrintPreviewDialog1)
                Click(window.btn_aperçu)
                Answer(Sub(form) form.Close())
                Click(window.btn_miseenpage)
                Answer(Sub(form) CType(form.AcceptButton, Button).PerformClick())
                Click(window.btn_imprimer)
                window.Close()
            End Sub)
        ' Polls for up to 600 × 100 ms, 60 s, because the file can appear after the window has
        ' closed.
        Dim waited As Integer = 0
        While waited < 600 AndAlso (Not Directory.Exists(folder) OrElse Directory.GetFiles(folder).Length = before)
            Threading.Thread.Sleep(100)
            waited += 1
        End While
        Assert.Equal(before + 1, Directory.GetFiles(folder).Length)
    End Sub

End Class
