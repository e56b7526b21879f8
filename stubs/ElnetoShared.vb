' Stand-in for ElnetoShared, the maker's shared library: the log (CLog) and the CYSUtil helpers that
' the page calls. The log goes to ElnetoShared.log in the user's local application-data folder; the
' language strings of a section are read from "<section>.lang" beside the program, one
' "number<TAB>text" a line.
Namespace ElnetoShared

    Public Class CLog
        Public Shared ReadOnly LogFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ElnetoShared.log")

        Public Sub SaveMessage(ByVal section As String, ByVal title As String, ByVal msg As String, ByVal isError As Boolean)
            Directory.CreateDirectory(Path.GetDirectoryName(LogFile))
            File.AppendAllText(LogFile, String.Join(vbTab, Now.ToString("s"), If(isError, "Error", "Info"), section, title, msg) & vbLf)
        End Sub
    End Class

    Public Class CYSUtil
        Public Shared Function YSUtil_MsgBox(ByVal prompt As String, Optional ByVal buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal title As String = Nothing) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        ''' <summary>The title under which the running program keeps its settings.</summary>
        Public Shared Function YSUtil_GetAppTitle() As String
            Return Application.ProductName
        End Function

        Public Shared Sub YSUtil_SetTheme(ByVal theControl As Control)
            theControl.BackColor = Color.FromArgb(234, 241, 250)
        End Sub

        Public Shared Sub YSUtil_LoadLanguageStrings(ByRef theStrings As Dictionary(Of String, String), ByVal section As String)
            theStrings = New Dictionary(Of String, String)
            For Each line In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, section & ".lang"))
                Dim fields = line.Split(New Char() {ControlChars.Tab}, 2)
                If fields.Length = 2 Then theStrings(fields(0)) = fields(1)
            Next
        End Sub

        ''' <summary>The text stored under a key (a string number or a control's name), else "".</summary>
        Public Shared Function YSUtil_GetHelpForControl(ByVal theTexts As Dictionary(Of String, String), ByVal key As String) As String
            Dim text As String = ""
            theTexts.TryGetValue(key, text)
            Return text
        End Function
    End Class

End Namespace
