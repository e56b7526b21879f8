Imports ElnetoShared.CYSUtil

''' <summary>The page's own options, as the host drives it.</summary>
Public Class PageOptionsTests
    Inherits PageTest

    <Fact>
    Public Sub OpeningShowsTheDefaultsAndIsNotDirty()
        ' PageTest deletes the stored settings first, so these are the page's defaults.
        Assert.False(DirectCast(Find("chkScheduleWanted"), CheckBox).Checked)
        Assert.False(DirectCast(Find("chkOnlyCleanExternalAddressesWanted"), CheckBox).Checked)
        Assert.Equal("1", Find("txtCleanEveryN").Text)
        Assert.Equal("", Find("txtAllowableDomains").Text)
        Assert.False(Host.Page.Dirty)
        Assert.False(Host.ApplyButton.Enabled)
    End Sub

    <Fact>
    Public Sub EditingMarksDirtyTellsTheHostAndClearsTheHotHelp()
        ' Pointing at a control sends its help text through SetHotHelp.
        MoveOver(Find("cmdCleanNow"))
        Assert.NotEqual("", Host.HotHelpLabel.Text)
        ' An edit makes the page report Dirty, call OnStatusChange so that Apply turns on, and
        ' send empty hot help.
        DirectCast(Find("chkScheduleWanted"), CheckBox).Checked = True
        Assert.True(Host.Page.Dirty)
        Assert.True(Host.ApplyButton.Enabled)
        Assert.Equal("", Host.HotHelpLabel.Text)

        ' Editing the interval resets the stored IsTimerSheduled to False at once, before any
        ' Apply.
        SaveSetting(YSUtil_GetAppTitle, Section, "IsTimerSheduled", "True")
        Find("txtCleanEveryN").Text = "7"
        Assert.Equal("False", GetSetting(YSUtil_GetAppTitle, Section, "IsTimerSheduled"))
    End Sub

    <Fact>
    Public Sub ApplyStoresTheOptionsAndTheNextOpenShowsThem()
        DirectCast(Find("chkOnlyCleanExternalAddressesWanted"), CheckBox).Checked = True
        Find("txtAllowableDomains").Text = "corp.com"
        Find("txtCleanEveryN").Text = "3"
        ' Apply stores the options and leaves the page clean, which turns the button off again.
        Host.ApplyButton.PerformClick()
        Assert.False(Host.Page.Dirty)
        Assert.False(Host.ApplyButton.Enabled)
        Assert.Equal("corp.com", GetSetting(YSUtil_GetAppTitle, Section, "AllowableDomains"))

        ' A new host and page read the stored options back on opening.
        Dim reopened = OpenHost()
        Assert.True(DirectCast(Find(reopened, "chkOnlyCleanExternalAddressesWanted"), CheckBox).Checked)
        Assert.Equal("corp.com", Find(reopened, "txtAllowableDomains").Text)
        Assert.Equal("3", Find(reopened, "txtCleanEveryN").Text)
        Assert.False(reopened.Page.Dirty)
    End Sub

    <Fact>
    Public Sub HotHelpIsSentOnceAControlUntilReset()
        MoveOver(Find("cmdImport"))
        Assert.Equal("Click to choose the .NK2 file to import.", Host.HotHelpLabel.Text)
        ' The label is cleared by hand; a second move over the same control sends nothing, so the
        ' label stays empty.
        Host.HotHelpLabel.Text = ""
        MoveOver(Find("cmdImport"))
        Assert.Equal("", Host.HotHelpLabel.Text)
        ' ResetHelpText makes the page send each control's help again; any message is answered ok.
        Assert.Equal("ok", Host.Page.SendPropMessage("ResetHelpText", ""))
        MoveOver(Find("cmdImport"))
        Assert.Equal("Click to choose the .NK2 file to import.", Host.HotHelpLabel.Text)
        Assert.Equal("ok", Host.Page.SendPropMessage("Anything", ""))
    End Sub

    <Fact>
    Public Sub AStoredUIEnabledOverridesTheHost()
        ' Enabled reaches frameOptions, but a stored UIEnabled of False wins over the host's True.
        Host.Page.Enabled = False
        Assert.False(Find("frameOptions").Enabled)
        Host.Page.Enabled = True
        Assert.True(Find("frameOptions").Enabled)
        SaveSetting(YSUtil_GetAppTitle, Section, "UIEnabled", "False")
        Host.Page.Enabled = True
        Assert.False(Find("frameOptions").Enabled)
    End Sub
End Class
