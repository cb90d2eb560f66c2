Imports System.Collections.ObjectModel
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests' window thread. The program's forms live on one thread with a message loop, and a
''' form's default instance belongs to the thread that makes it, so every test runs its steps here.
''' </summary>
Friend Module Ui

    Private host As Control
    Private ReadOnly answers As New List(Of System.Windows.Forms.Timer)
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>Runs work on the window thread and passes on what it throws.</summary>
    Public Sub Run(ByVal work As Action)
        If host Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim thread As New Thread(Sub()
                                         host = New Control()
                                         host.CreateControl()
                                         Arguments()
                                         ready.Set()
                                         Application.Run()
                                     End Sub) With {.IsBackground = True}
            thread.SetApartmentState(ApartmentState.STA)
            thread.Start()
            ready.WaitOne()
        End If
        Dim failure As ExceptionDispatchInfo = Nothing
        host.Invoke(Sub()
                        Try
                            work()
                        Catch ex As Exception
                            failure = ExceptionDispatchInfo.Capture(ex)
                        Finally
                            ' An answer that no dialog took must not answer the next test's.
                            answers.ForEach(Sub(timer) timer.Dispose())
                            answers.Clear()
                        End Try
                    End Sub)
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' The command line that Notepad_Load reads next on this thread, as if the program were started
    ''' with these files (none at first: the test runner's own arguments are not the program's).
    ''' </summary>
    Public Sub Arguments(ByVal ParamArray files As String())
        Dim app As Object = Global.Notepad.My.MyProject.Application
        app.GetType().GetProperty("InternalCommandLine", Hidden).SetValue(app, New ReadOnlyCollection(Of String)(files))
    End Sub

    ''' <summary>A main window as the program makes it, shown, so that Notepad_Load has run.</summary>
    Public Function Start() As Global.Notepad.Notepad
        Dim window As New Global.Notepad.Notepad()
        window.Show()
        Return window
    End Function

    ''' <summary>The editor of the selected tab.</summary>
    Public Function Editor(ByVal window As Global.Notepad.Notepad) As RichTextBoxPrintCtrl
        Return window.Ribbon_Tab.SelectedTab.Controls.OfType(Of RichTextBoxPrintCtrl)().Single()
    End Function

    ''' <summary>The captions of the editor tabs, after the tab-count tab.</summary>
    Public Function Captions(ByVal window As Global.Notepad.Notepad) As String()
        Return window.Ribbon_Tab.TabPages.Cast(Of TabPage).Skip(1).Select(Function(p) p.Text).ToArray()
    End Function

    ''' <summary>Clicks a control as a user does: its Click event with its handlers.</summary>
    Public Sub Click(ByVal target As Object)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Raises one of a control's events, such as OnDragDrop, with its handlers.</summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, Hidden Or BindingFlags.FlattenHierarchy).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Gives answer the next modal window once it is up (that one, where only is given); the
    ''' test's own answer to a dialog.
    ''' </summary>
    Public Sub Answer(ByVal answer As Action(Of Form), Optional ByVal only As Form = Nothing)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        answers.Add(timer)
        AddHandler timer.Tick, Sub()
                                   Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(form) form.Modal AndAlso form.Visible)
                                   If top Is Nothing OrElse (only IsNot Nothing AndAlso top IsNot only) Then Return
                                   timer.Dispose()
                                   answer(top)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Answers the next message box and keeps its text in the list.</summary>
    Public Sub AnswerMessage(ByVal said As List(Of String))
        Answer(Sub(box)
                   said.Add(CStr(box.GetType().GetField("msgbox_text", Hidden).GetValue(box)))
                   box.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Answers the next file dialog with a file name and its OK button (Cancel where path is
    ''' Nothing), then the message box after it into said, where said is given.
    ''' </summary>
    Public Sub AnswerFile(ByVal dialog As FileDialog, ByVal path As String, Optional ByVal said As List(Of String) = Nothing)
        Answer(Sub(form)
                   CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(dialog), ComboBox).Text = path
                   CType(GetType(FileDialog).GetField(If(path Is Nothing, "cancelButton", "openSaveButton"), Hidden).GetValue(dialog), Button).PerformClick()
                   If said IsNot Nothing Then AnswerMessage(said)
               End Sub)
    End Sub

    ''' <summary>The string the program shows for key in the current culture.</summary>
    Public Function Text(ByVal key As String) As String
        Return New Resources.ResourceManager("Notepad.NotepadStrings", GetType(Global.Notepad.Notepad).Assembly).GetString(key)
    End Function

    ''' <summary>A new file in a folder of its own, holding content.</summary>
    Public Function NewFile(ByVal name As String, Optional ByVal content As String = Nothing) As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "notepad-tests", Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim path As String = IO.Path.Combine(folder, name)
        If content IsNot Nothing Then IO.File.WriteAllText(path, content)
        Return path
    End Function

End Module
