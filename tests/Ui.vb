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
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>Runs work on the window thread and passes on what it throws.</summary>
    Public Sub Run(ByVal work As Action)
        If host Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim thread As New Thread(Sub()
                                         host = New Control()
                                         host.CreateControl()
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
                        End Try
                    End Sub)
        If failure IsNot Nothing Then failure.Throw()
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

    ''' <summary>Clicks a control as a user does: its Click event with its handlers.</summary>
    Public Sub Click(ByVal target As Object)
        target.GetType().GetMethod("OnClick", Hidden).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Gives answer the next modal window once it is up; the test's own answer to a dialog.
    ''' </summary>
    Public Sub Answer(ByVal answer As Action(Of Form))
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                   If Not top.Modal Then Return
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

    ''' <summary>Answers the next file dialog with a file name and its OK button.</summary>
    Public Sub AnswerFile(ByVal dialog As FileDialog, ByVal path As String)
        Answer(Sub(form)
                   CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(dialog), ComboBox).Text = path
                   CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(dialog), Button).PerformClick()
               End Sub)
    End Sub

    ''' <summary>The string the program shows for key in the current culture.</summary>
    Public Function Text(ByVal key As String) As String
        Return New Resources.ResourceManager("Notepad.NotepadStrings", GetType(Global.Notepad.Notepad).Assembly).GetString(key)
    End Function

End Module
