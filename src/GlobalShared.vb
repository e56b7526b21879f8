Imports ElnetoShared

Module GlobalShared
#Region "Public Shared Variables"

    ''' <summary>
    ''' This value is passed to SaveMessage as the section for every log entry written here.
    ''' </summary>
    Public Const m_section As String = "AutocompleteManager"
    Public Const m_friendlyName As String = "Autocomplete Manager"
    ''' <summary>
    ''' These are setting names shared with other code, so renaming one changes which stored setting
    ''' is looked up.
    ''' </summary>
    Public Const m_prefScheduleWanted As String = "ScheduleWanted"
    Public Const m_prefCleanEveryN As String = "CleanEveryN"
    Public Const m_prefOnlyCleanExternalAddressesWanted As String = "OnlyCleanExternalAddressesWanted"
    Public Const m_prefAllowableDomains As String = "AllowableDomains"
    Public Const m_prefIsSheduledTimer As String = "IsTimerSheduled"
    Public Const m_prefAutomaticallyRemoveBouncesWanted As String = "AutomaticallyRemoveBouncesWanted"

    Public Const m_prefFileExtension As String = ".NK2"
    Public Const m_prefFilePath As String = "File Path"
    Public Const m_prefErrorMsg As String = "Please upload .Nk2 files only"

#End Region

#Region "Public Shared Functions"

    ''' <summary>
    ''' 20120705 Writes debug information to Event Viewer.
    ''' </summary>
    ''' <param name="title">Title of the log message that is stored with message in Event Viewer.</param>
    ''' <param name="msg">Message to be stored in Event Viewer.</param>
    ''' <remarks>Logged information is viewable in the Application node of Event Viewer.</remarks>
    Public Sub WriteToLog(ByVal title As String, ByVal msg As String)
        ' A new CLog is created for each call, so no logger state carries over between messages.
        Dim log As New CLog

        log.SaveMessage(m_section, title, msg, False)

        log = Nothing

    End Sub

#End Region

End Module
