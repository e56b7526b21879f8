Imports ElnetoInterfaceEngine

''' <summary>
''' The host options dialog's part: creates the page by its ProgId, drives it through IModulePropAPI,
''' and answers the page's late-bound calls (OnStatusChange, SetHotHelp, OutlookApplication).
''' </summary>
Public Class HostForm
    Inherits Form

    ''' <summary>
    ''' Made from its ProgId when the form is built, before New runs; New casts it to Control, so
    ''' the object must be both an IModulePropAPI and a WinForms control.
    ''' </summary>
    Public ReadOnly Page As IModulePropAPI = CreateObject("UC1_NET.UC1")
    Public ReadOnly ApplyButton As New Button With {.Text = "Apply", .Enabled = False, .Dock = DockStyle.Bottom}
    Public ReadOnly HotHelpLabel As New Label With {.Dock = DockStyle.Bottom, .Height = 40}
    Public ReadOnly Property OutlookApplication As New Microsoft.Office.Interop.Outlook.Application

    Public Sub New()
        Text = "Options"
        ClientSize = New Size(490, 480)
        Page.SetHost(Me)
        Page.Enabled = True
        DirectCast(Page, Control).Dock = DockStyle.Fill
        ' Added first so that it is laid out last: WinForms docks from the end of the collection,
        ' so the button takes the bottom edge, the label sits above it and the page fills what is
        ' left.
        Controls.Add(DirectCast(Page, Control))
        Controls.Add(HotHelpLabel)
        Controls.Add(ApplyButton)
        AddHandler ApplyButton.Click, Sub()
                                          Page.Apply()
                                          ' Re-reads Dirty, so the button turns off once Apply
                                          ' leaves the page clean.
                                          OnStatusChange()
                                      End Sub
    End Sub

    Public Sub OnStatusChange()
        ApplyButton.Enabled = Page.Dirty
    End Sub

    Public Sub SetHotHelp(ByVal help As String, ByVal errorState As String)
        HotHelpLabel.Text = help
    End Sub

    Public Shared Sub Main()
        Application.Run(New HostForm)
    End Sub
End Class
