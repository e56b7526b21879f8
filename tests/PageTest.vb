Imports AutocompleteManagerHost
Imports ElnetoShared.CYSUtil

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the page in the example host, as a user starts it, on a fresh autocomplete-list file and
''' fresh settings, and answers the modal forms that a step opens.
''' </summary>
Public MustInherit Class PageTest
    Implements IDisposable

    Protected Const Section As String = "AutocompleteManager"
    Protected ReadOnly ListFile As String = Path.GetTempFileName()
    Protected ReadOnly Host As HostForm

    Protected Sub New()
        Environment.SetEnvironmentVariable("AUTOCOMPLETE_LIST_FILE", ListFile)
        Try
            DeleteSetting(YSUtil_GetAppTitle, Section)
        Catch
        End Try
        Host = OpenHost()
    End Sub

    Protected Function OpenHost() As HostForm
        Dim theHost As New HostForm
        theHost.Show()
        Application.DoEvents()
        Return theHost
    End Function

    Protected Shared Function Find(ByVal theHost As HostForm, ByVal name As String) As Control
        Return DirectCast(theHost.Page, Control).Controls.Find(name, True)(0)
    End Function

    Protected Function Find(ByVal name As String) As Control
        Return Find(Host, name)
    End Function

    ''' <summary>Raises MouseMove on a control, as the pointer moving over it does.</summary>
    Protected Shared Sub MoveOver(ByVal theControl As Control)
        GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(theControl, {New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0)})
    End Sub

    Protected Sub WriteList(ParamArray smtpAddresses() As String)
        File.WriteAllLines(ListFile, smtpAddresses.Select(Function(a) String.Join(vbTab, a.Split("@"c)(0), a, a, 1, "SMTP", a)))
    End Sub

    Protected Function ListedAddresses() As String()
        Return File.ReadAllLines(ListFile).Select(Function(l) l.Split(ControlChars.Tab)(2)).ToArray()
    End Function

    ''' <summary>
    ''' Runs a step and hands each modal form that it opens, in turn, to the next answer; a form
    ''' beyond the answers is closed. Returns each form's title and, for a message box, its text.
    ''' A timer does not tick again while its handler runs, so each answer has a timer of its own
    ''' left to answer the form that it opens.
    ''' </summary>
    Protected Shared Function Answering(ByVal theStep As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim shown As New List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim answered As New HashSet(Of Form)
        Dim polls = Enumerable.Range(0, answers.Length + 1).Select(Function(i) New Timer With {.Interval = 50}).ToList()
        For Each poll In polls
            AddHandler poll.Tick, Sub()
                                      Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                      If dialog Is Nothing OrElse Not answered.Add(dialog) Then Exit Sub
                                      Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                      shown.Add(dialog.Text & If(text Is Nothing, "", ": " & CStr(text.GetValue(dialog))))
                                      If pending.Count > 0 Then pending.Dequeue()(dialog) Else dialog.Close()
                                  End Sub
            poll.Start()
        Next
        Try
            theStep()
        Finally
            polls.ForEach(Sub(poll) poll.Dispose())
        End Try
        Return shown
    End Function

    Protected Shared Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each openForm In Application.OpenForms.Cast(Of Form).ToList()
            openForm.Dispose()
        Next
        File.Delete(ListFile)
    End Sub
End Class
