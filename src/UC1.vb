' Provides a settings page, exposed to its host through IModulePropAPI, for managing an Outlook
' autocomplete nickname list. Options are read from the registry with GetSetting when the page
' loads, edits mark the page dirty, and Apply writes them back with SaveSetting. The Clean Now and
' Import buttons wrap the Outlook MAPI namespace in an RDO session and pass it to
' AutocompleteManagerShared.GlobalShared, while Edit opens frmEditList. Mouse moves and group-box
' entries look up each control's help text and send it to the host with the current error state.
' Without a host from SetHost, the status and hot-help callbacks are skipped, and the button
' actions fall into their error handlers.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Office.Interop
Imports ElnetoInterfaceEngine
Imports ElnetoShared.CYSUtil
Imports ElnetoShared
Imports System.Windows.Forms
Imports AutocompleteManager

''' <summary>
''' The ProgId attribute gives COM clients the name under which they create this page.
''' </summary>
<ProgId("UC1_NET.UC1")>
Public Class UC1
    Implements IModulePropAPI

#Region "Member vars"
    ''' <summary>
    ''' Late-bound host, so OnStatusChange, SetHotHelp and OutlookApplication are resolved only at
    ''' run time. A missing member raises a run-time error, not a compile error.
    ''' </summary>
    Private m_host As Object
    ''' <summary>
    ''' True from the first user edit until the next Apply. The host reads it through Dirty.
    ''' </summary>
    Private m_isDirty As Boolean
    Private m_isEnabled As Boolean
    ''' <summary>
    ''' True only while UserControl_Show runs, so change events raised by LoadValues filling the
    ''' controls do not mark the page dirty.
    ''' </summary>
    Private m_initializing As Boolean
    ''' <summary>
    ''' Name of the control whose help was last sent. It stops SetHotHelp from being called again on
    ''' every mouse move over the same control.
    ''' </summary>
    Private m_lastHotHelp As String
    ''' <summary>
    ''' RefreshErrorState resets it to empty, and it is passed to the host with every hot-help
    ''' update.
    ''' </summary>
    Private m_errorState As String

    ''' <summary>
    ''' Maps a control's Name to its help text. LoadHelpText builds it, and HandleMouseMove reads
    ''' it.
    ''' </summary>
    Private m_helpTexts As Dictionary(Of String, String)
    ''' <summary>
    ''' Filled by YSUtil_LoadLanguageStrings during load. LoadHelpText then draws help strings from
    ''' it.
    ''' </summary>
    Private m_langStrings As Dictionary(Of String, String)
    Public m_engine As IEngineAPI

#End Region

#Region "Helper methods"
    ''' <summary>
    ''' Central dirty handler called by every settings control's change event. It is a no-op while
    ''' m_initializing is set.
    ''' </summary>
    Private Sub SetDirty()
        On Error GoTo Error_Handler
        If m_initializing Then Exit Sub
        m_isDirty = True

        ' Tells the host the page's status changed, so it can query Dirty again.
        If (m_host IsNot Nothing) Then m_host.OnStatusChange()
        ' Clears the error state and hot help after each edit.
        RefreshErrorState()

        Exit Sub
Error_Handler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description,, "AutocompleteManager.SetDirty")
    End Sub

#End Region

#Region "Control events"

    Private Sub chkScheduleWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkScheduleWanted.CheckedChanged
        On Error GoTo Error_Handler
        SetDirty()

        Exit Sub
Error_Handler:
        YSUtil_MsgBox("Error occured.  Reason: " & Err.Description,, "AutocompleteManager.CheckChanged")
    End Sub

    Private Sub chkAutomaticallyRemoveBouncesWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutomaticallyRemoveBouncesWanted.CheckedChanged
        SetDirty()
    End Sub

    ''' <summary>
    ''' Besides marking the page dirty, this clears the IsTimerSheduled registry flag on every text
    ''' change. Only SetDirty checks m_initializing, so the flag is also written when LoadValues
    ''' fills this box during load.
    ''' </summary>
    Private Sub txtCleanEveryN_TextChanged(sender As Object, e As EventArgs) Handles txtCleanEveryN.TextChanged
        SetDirty()
        SaveSetting(YSUtil_GetAppTitle, "AutocompleteManager", "IsTimerSheduled", False)
    End Sub

    Private Sub chkOnlyCleanExternalAddressesWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkOnlyCleanExternalAddressesWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub txtAllowableDomains_TextChanged(sender As Object, e As EventArgs) Handles txtAllowableDomains.TextChanged
        SetDirty()
    End Sub

    ''' <summary>
    ''' Runs a clean of the nickname list after the user confirms. It refuses while m_isDirty is
    ''' set, so the user must Apply edits first.
    ''' </summary>
    Private Sub cmdCleanNow_Click(sender As Object, e As EventArgs) Handles cmdCleanNow.Click
        On Error GoTo Error_Handler
        Dim objRDOSession As Redemption.RDOSession
        Dim objOutlookApp As Outlook.Application
        Dim ns As Outlook.NameSpace
        If m_isDirty Then
            MsgBox("You must click Apply in order to continue.",, "Autocomplete Manager")
            Exit Sub
        End If

        Dim thePromptString As String
        ' The warning text can be overridden in the registry under CleanWarningPrompt. Otherwise
        ' the built-in sentence is shown.
        thePromptString = GetSetting(YSUtil_GetAppTitle, "AutocompleteManager", "CleanWarningPrompt", "You are about to remove nicknames from your list.  Do you want to continue?")
        Dim response As MsgBoxResult
        response = MsgBox(thePromptString, MsgBoxStyle.YesNo, "Autocomplete Manager")
        If response = MsgBoxResult.Yes Then
            objOutlookApp = m_host.OutlookApplication
            ' Gets the MAPI namespace of the host's Outlook instance, whose MAPIOBJECT is handed
            ' to the RDO session below.
            ns = objOutlookApp.GetNamespace("MAPI")
            objRDOSession = CreateObject("SSOutlook.SSRDOSession")
            ' Assigning the Outlook namespace's MAPIOBJECT makes the RDO session share Outlook's
            ' logged-on MAPI session instead of logging on separately.
            objRDOSession.MAPIOBJECT = ns.MAPIOBJECT
            AutocompleteManagerShared.GlobalShared.CleanAutoCompleteList(objRDOSession)
            ' The COM references are dropped only on the success path. An error jumps straight to
            ' the handler.
            objRDOSession = Nothing
            ns = Nothing
            objOutlookApp = Nothing
        End If

        Exit Sub
Error_Handler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description,, "AutocompleteManager.cmdCleanNow_Click")
    End Sub

    ''' <summary>
    ''' Asks for an .NK2 file, records its path in the registry, then runs ImportNkFile over an RDO
    ''' session built the same way as in cmdCleanNow_Click.
    ''' </summary>
    Private Sub cmdImport_Click(sender As Object, e As EventArgs) Handles cmdImport.Click
        On Error GoTo Error_Handler
        Dim objRDOSession As Redemption.RDOSession
        Dim objOutlookApp As Outlook.Application
        Dim ns As Outlook.NameSpace

        Dim filePath As String
        ' A cancelled dialog leaves the function result as Nothing. VB string comparison treats
        ' Nothing as equal to "", so the import is skipped.
        filePath = FetchSettingsFromNetworkLocation()
        If filePath <> "" Then
            WriteToLog("FetchSettingsFromNetworkLocation", "Fetching file from " & filePath)
            ' The chosen path is saved under "File Path" before the import call, which itself
            ' receives only the session.
            SaveSetting(YSUtil_GetAppTitle, "AutocompleteManager", "File Path", filePath)
            objOutlookApp = m_host.OutlookApplication
            ns = objOutlookApp.GetNamespace("MAPI")
            objRDOSession = CreateObject("SSOutlook.SSRDOSession")
            objRDOSession.MAPIOBJECT = ns.MAPIOBJECT
            AutocompleteManagerShared.GlobalShared.ImportNkFile(objRDOSession)
            objRDOSession = Nothing
            ns = Nothing
            objOutlookApp = Nothing
        End If
        Exit Sub
Error_Handler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description,, "AutocompleteManager.cmdImport_Click")
    End Sub

    ''' <summary>
    ''' Shows the open-file dialog preset to Outlook.NK2. It returns the chosen full path, Nothing
    ''' if cancelled, or "" after an error.
    ''' </summary>
    Private Function FetchSettingsFromNetworkLocation() As String
        On Error GoTo Error_Handler
        openFileDialogToImport.Multiselect = False
        openFileDialogToImport.FileName = "Outlook.NK2"
        openFileDialogToImport.DefaultExt = "NK2"
        openFileDialogToImport.Title = "Choose the .NK2 file"
        openFileDialogToImport.Filter = "NK2 Files (*.NK2)|*.NK2"
        ' With CheckFileExists, the dialog will not return OK for a name that does not exist, so
        ' callers receive only existing paths.
        openFileDialogToImport.CheckFileExists = True

        Dim theResult As DialogResult
        theResult = openFileDialogToImport.ShowDialog
        If theResult = DialogResult.OK Then
            FetchSettingsFromNetworkLocation = openFileDialogToImport.FileName
        Else
            'Do nothing
        End If

        Exit Function
Error_Handler:
        FetchSettingsFromNetworkLocation = ""
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description,, "AutocompleteManager.FetchSettingsFromNetworkLocation")

    End Function

    ''' <summary>
    ''' Opens the list editor modally, passing it the host's Outlook application. This handler does
    ''' not mark the page dirty.
    ''' </summary>
    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        On Error GoTo Error_Handler
        Dim theForm As New frmEditList
        theForm.OutlookApplication = m_host.OutlookApplication
        theForm.ShowDialog()

        Exit Sub
Error_Handler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description,, "AutocompleteManager.cmdEdit_Click")
    End Sub

#End Region

#Region "UserControl events"
    '------------------------------------------------------
    '!!!DO NOT ADD ANY OTHER CODE TO THIS REGION!!!
    '------------------------------------------------------
    '==================================================
    '=                                                =
    '=                                                =
    '= YOU CAN ADD CODE BELOW THIS LINE AS NECESSARY =
    '=                                                =
    '=                                                =
    '==================================================

    '/////////////////////////////////////////////
    Private Sub UserControl_Show() Handles MyBase.Load ' Aka InitControl (VB) / OnLoad (C#) 
        ' Load sequence. Order matters: language strings must be loaded before LoadHelpText reads
        ' them, and m_initializing must be set before LoadValues so its change events are ignored.
        On Error GoTo Error_Handler

        m_initializing = True
        YSUtil_SetTheme(Me)
        YSUtil_LoadLanguageStrings(m_langStrings, "AutocompleteManager")
        LoadHelpText()
        SetControlsWithLocalStrings()
        LoadValues()
        RefreshErrorState()
        ' Clears dirtiness explicitly after loading, so a freshly opened page never reports
        ' unsaved changes.
        m_isDirty = False
        m_initializing = False

        Exit Sub
Error_Handler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description,, "AutocompleteManager.Show")
    End Sub

    '/////////////////////////////////////////////
    Private Sub UserControl_Terminate() 'Aka FinalRelease
        ' Releases the help table and the host reference.
        m_helpTexts = Nothing
        m_host = Nothing
    End Sub

#End Region
    '////////////////////////////////////////////////////////////////
#Region "Public methods and properties of this page (IPropControl)"

    ''' <summary>
    ''' Reports whether there are edits not yet written by Apply.
    ''' </summary>
    Public ReadOnly Property Dirty As Boolean Implements IModulePropAPI.Dirty
        Get
            Dirty = m_isDirty
        End Get
    End Property

    ''' <summary>
    ''' The registry value UIEnabled, when present, overrides the Value the host passes in. Value is
    ''' only the default when the key is absent.
    ''' </summary>
    Public WriteOnly Property Enabled As Boolean Implements IModulePropAPI.Enabled
        Set(Value As Boolean)
            ' You're free to alter this behavior as necessary, though in most
            ' cases this level of "locking" should be sufficient.

            Dim blnEnabled As Boolean
            ' CBool parses the stored text, so values such as "True" or "False" work, while other
            ' text raises an error.
            blnEnabled = CBool(GetSetting(YSUtil_GetAppTitle, "AutocompleteManager", "UIEnabled", Value))
            Dim item As Object
            ' Only top-level controls in Me.Controls are set. Controls inside a disabled group box
            ' are disabled through their container.
            For Each item In Me.Controls
                item.Enabled = blnEnabled
            Next item
        End Set
    End Property

    ''' <summary>
    ''' Stores the host used by the status, hot-help and Outlook calls throughout this page.
    ''' </summary>
    Public Sub SetHost(ByRef theHost As Object) Implements IModulePropAPI.SetHost
        'Be sure to set this early on - it's needed to properly hook up events.
        'You can make this strongly typed with a property of the same type (if your extensibility project is in the same solution as this one).
        m_host = theHost
    End Sub

    ''' <summary>
    ''' Writes each option to the registry. Boolean Checked values are converted to "True" or
    ''' "False" text, which LoadValues reads back with CBool. CleanEveryN is stored as typed,
    ''' without checking that it is a number.
    ''' </summary>
    Public Sub Apply() Implements IModulePropAPI.Apply
        On Error GoTo Error_Handler
        SaveSetting(YSUtil_GetAppTitle, "AutocompleteManager", "ScheduleWanted", chkScheduleWanted.Checked)
        SaveSetting(YSUtil_GetAppTitle, "AutocompleteManager", "OnlyCleanExternalAddressesWanted", chkOnlyCleanExternalAddressesWanted.Checked)
        SaveSetting(YSUtil_GetAppTitle, "AutocompleteManager", "AllowableDomains", txtAllowableDomains.Text)
        SaveSetting(YSUtil_GetAppTitle, "AutocompleteManager", "AutomaticallyRemoveBouncesWanted", chkAutomaticallyRemoveBouncesWanted.Checked)
        SaveSetting(YSUtil_GetAppTitle, "AutocompleteManager", "CleanEveryN", txtCleanEveryN.Text)

        ' Only the flag is cleared here. The host is not notified as it is in SetDirty.
        m_isDirty = False

        Exit Sub
Error_Handler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description,, "AutocompleteManager.Apply")
    End Sub

    ''' <summary>
    ''' Reads each option from the registry, with defaults: scheduling off, CleanEveryN "1",
    ''' external-only off, no allowable domains, and bounce removal off. If a stored value does not
    ''' convert with CBool, the handler runs and the remaining fields keep their current contents.
    ''' </summary>
    Public Sub LoadValues() Implements IModulePropAPI.LoadValues
        Dim i As Integer
        On Error GoTo Error_Handler
        chkScheduleWanted.Checked = CBool(GetSetting(YSUtil_GetAppTitle, "AutocompleteManager", "ScheduleWanted", "False"))
        txtCleanEveryN.Text = GetSetting(YSUtil_GetAppTitle, "AutocompleteManager", "CleanEveryN", "1")
        chkOnlyCleanExternalAddressesWanted.Checked = CBool(GetSetting(YSUtil_GetAppTitle, "AutocompleteManager", "OnlyCleanExternalAddressesWanted", "False"))
        txtAllowableDomains.Text = GetSetting(YSUtil_GetAppTitle, "AutocompleteManager", "AllowableDomains", "")
        chkAutomaticallyRemoveBouncesWanted.Checked = CBool(GetSetting(YSUtil_GetAppTitle, "AutocompleteManager", "AutomaticallyRemoveBouncesWanted", "False"))
        Exit Sub
Error_Handler:
        YSUtil_MsgBox("Error occurred at line " & i & ".  Reason: " & Err.Description,, "AutocompleteManager.LoadValues")
    End Sub

    ''' <summary>
    ''' Handles host queries. "ResetHelpText" forgets the last hot-help control, so the next mouse
    ''' move resends its help. Every message, known or not, gets "ok".
    ''' </summary>
    Public Function SendPropMessage(ByRef theMessage As String, ByRef theData As String) As String Implements IModulePropAPI.SendPropMessage
        '*****************************************************************************************************
        'Respond to any queries here.
        'Start off with a user defined property variable so that old keys set in registry will be overwritten.
        '*****************************************************************************************************

        If theMessage = "ResetHelpText" Then m_lastHotHelp = ""
        SendPropMessage = "ok" 'this is just the default "not understood" response

    End Function

    ''' <summary>
    ''' Resets the error text and clears the host's hot-help display by sending an empty control
    ''' name.
    ''' </summary>
    Private Sub RefreshErrorState()
        m_errorState = ""
        HandleMouseMove("")
    End Sub

    ''' <summary>
    ''' Sends help for a control to the host. An empty name clears the display. For a non-empty
    ''' name, help is sent only when the name differs from m_lastHotHelp. For example, moving from
    ''' cmdEdit to lblEdit sends lblEdit's help once, and further moves over lblEdit send nothing.
    ''' </summary>
    Private Sub HandleMouseMove(ByRef theControlName As String)
        Dim hotHelp As String
        hotHelp = ""
        If (m_host IsNot Nothing) Then
            'clear the hotHelp if theControlName is nada
            If (theControlName = "") Then
                m_lastHotHelp = ""
                m_host.SetHotHelp(hotHelp, m_errorState)
            Else
                If (m_lastHotHelp <> theControlName) Then
                    m_lastHotHelp = theControlName
                    ' Looks up the control's Name in m_helpTexts, which LoadHelpText filled with
                    ' one entry per control.
                    hotHelp = YSUtil_GetHelpForControl(m_helpTexts, theControlName)
                    m_host.SetHotHelp(hotHelp, m_errorState)
                End If
            End If
        End If
    End Sub

#End Region
    '****************************************************************************************
    '*  Do not remove the two dummy comments below- the PropertiesLangGen code looks for them.
    '*** AddNewLangDependentControls - DO NOT REMOVE THIS LINE***
    '**BeginLangDependent
    '**EndLangDependent
    '****************************************************************************************

#Region "Language dependent code"

    ''' <summary>
    ''' The body is empty, so controls keep their designer captions.
    ''' </summary>
    Private Sub SetControlsWithLocalStrings()
        '*** AddNewLangDependentControls - DO NOT REMOVE THIS LINE***
        'Be sure to use the control's NAME in the sc vb file.  That way you can change it here without having to change it there.
        '*****************************************************************************************************
        'This method places the strings you got from YSUtil_LoadLanguageStrings in the controls.
        'You also may need to:
        '*Set the drop-down width for combo boxes (see example in email templates prop)
        '*Add columns for flex controls
        '*Set up list data for list boxes or flex controls
        '*you can use multiple language support like this, but you need to set up the string input sheet like so:
        ' in column A working down, put the string identifiers  You enter these in the source code.
        ' in column B, working down, put the help text that goes with each string (on the same row of course)
        ' repeat columns for each language start with column C, then column E, then G, etc
        '*****************************************************************************************************
    End Sub

    ''' <summary>
    ''' Rebuilt from scratch on each load, so Add never meets a key left over from an earlier load.
    ''' It holds fifteen entries whose help numbers rise by two, 1 through 29. Two controls with the
    ''' same Name would make Add throw.
    ''' </summary>
    Private Sub LoadHelpText()
        m_helpTexts = New Dictionary(Of String, String)
        m_helpTexts.Add(frameOptions.Name, YSUtil_GetHelpForControl(m_langStrings, 1))
        m_helpTexts.Add(chkScheduleWanted.Name, YSUtil_GetHelpForControl(m_langStrings, 3))
        m_helpTexts.Add(txtCleanEveryN.Name, YSUtil_GetHelpForControl(m_langStrings, 5))
        m_helpTexts.Add(chkOnlyCleanExternalAddressesWanted.Name, YSUtil_GetHelpForControl(m_langStrings, 7))
        m_helpTexts.Add(txtAllowableDomains.Name, YSUtil_GetHelpForControl(m_langStrings, 9))
        m_helpTexts.Add(chkAutomaticallyRemoveBouncesWanted.Name, YSUtil_GetHelpForControl(m_langStrings, 11))
        m_helpTexts.Add(frameCleanNow.Name, YSUtil_GetHelpForControl(m_langStrings, 13))
        m_helpTexts.Add(lblCleanNow.Name, YSUtil_GetHelpForControl(m_langStrings, 15))
        m_helpTexts.Add(cmdCleanNow.Name, YSUtil_GetHelpForControl(m_langStrings, 17))
        m_helpTexts.Add(frameImport.Name, YSUtil_GetHelpForControl(m_langStrings, 19))
        m_helpTexts.Add(lblImport.Name, YSUtil_GetHelpForControl(m_langStrings, 21))
        m_helpTexts.Add(cmdImport.Name, YSUtil_GetHelpForControl(m_langStrings, 23))
        m_helpTexts.Add(frameEdit.Name, YSUtil_GetHelpForControl(m_langStrings, 25))
        m_helpTexts.Add(lblEdit.Name, YSUtil_GetHelpForControl(m_langStrings, 27))
        m_helpTexts.Add(cmdEdit.Name, YSUtil_GetHelpForControl(m_langStrings, 29))
    End Sub

    ''' <summary>
    ''' Group boxes use Enter, which fires when focus moves into the box, not on mouse movement.
    ''' </summary>
    Private Sub frameOptions_Enter(sender As Object, e As EventArgs) Handles frameOptions.Enter
        HandleMouseMove(frameOptions.Name)
    End Sub

    ''' <summary>
    ''' Each MouseMove handler below passes its control's Name. HandleMouseMove suppresses repeats,
    ''' so these fire cheaply while the pointer stays over one control.
    ''' </summary>
    Private Sub chkScheduleWanted_MouseMove(eventSender As Object, eventArgs As MouseEventArgs) Handles chkScheduleWanted.MouseMove
        HandleMouseMove(chkScheduleWanted.Name)
    End Sub

    Private Sub txtCleanEveryN_MouseMove(eventSender As Object, eventArgs As MouseEventArgs) Handles txtCleanEveryN.MouseMove
        HandleMouseMove(txtCleanEveryN.Name)
    End Sub

    Private Sub chkOnlyCleanExternalAddressesWanted_MouseMove(eventSender As Object, eventArgs As MouseEventArgs) Handles chkOnlyCleanExternalAddressesWanted.MouseMove
        HandleMouseMove(chkOnlyCleanExternalAddressesWanted.Name)
    End Sub

    Private Sub txtAllowableDomains_MouseMove(eventSender As Object, eventArgs As MouseEventArgs) Handles txtAllowableDomains.MouseMove
        HandleMouseMove(txtAllowableDomains.Name)
    End Sub

    Private Sub chkAutomaticallyRemoveBouncesWanted_MouseMove(eventSender As Object, eventArgs As MouseEventArgs) Handles chkAutomaticallyRemoveBouncesWanted.MouseMove
        HandleMouseMove(chkAutomaticallyRemoveBouncesWanted.Name)
    End Sub

    Private Sub frameCleanNow_Enter(sender As Object, e As EventArgs) Handles frameCleanNow.Enter
        HandleMouseMove(frameCleanNow.Name)
    End Sub

    Private Sub lblCleanNow_MouseMove(eventSender As Object, eventArgs As MouseEventArgs) Handles lblCleanNow.MouseMove
        HandleMouseMove(lblCleanNow.Name)
    End Sub

    Private Sub cmdCleanNow_MouseMove(eventSender As Object, eventArgs As MouseEventArgs) Handles cmdCleanNow.MouseMove
        HandleMouseMove(cmdCleanNow.Name)
    End Sub

    Private Sub frameImport_Enter(sender As Object, e As EventArgs) Handles frameImport.Enter
        HandleMouseMove(frameImport.Name)
    End Sub

    Private Sub lblImport_MouseMove(eventSender As Object, eventArgs As MouseEventArgs) Handles lblImport.MouseMove
        HandleMouseMove(lblImport.Name)
    End Sub

    Private Sub cmdImport_MouseMove(eventSender As Object, eventArgs As MouseEventArgs) Handles cmdImport.MouseMove
        HandleMouseMove(cmdImport.Name)
    End Sub

    Private Sub frameEdit_Enter(sender As Object, e As EventArgs) Handles frameEdit.Enter
        HandleMouseMove(frameEdit.Name)
    End Sub

    Private Sub lblEdit_MouseMove(eventSender As Object, eventArgs As MouseEventArgs) Handles lblEdit.MouseMove
        HandleMouseMove(lblEdit.Name)
    End Sub

    Private Sub cmdEdit_MouseMove(eventSender As Object, eventArgs As MouseEventArgs) Handles cmdEdit.MouseMove
        ' Hovering the Edit button sends the help entry stored under cmdEdit's Name.
        HandleMouseMove(cmdEdit.Name)
    End Sub

#End Region
End Class
