Imports ElnetoShared.CYSUtil

''' <summary>Clean now and Import, on the profile's autocomplete-list file.</summary>
Public Class CleanAndImportTests
    Inherits PageTest

    ''' <summary>
    ''' The answer goes to the first modal form that the click opens: the confirmation box, or the
    ''' Apply warning while the page is dirty.
    ''' </summary>
    Private Function ClickCleanNow(ByVal answer As DialogResult) As List(Of String)
        Return Answering(Sub() DirectCast(Find("cmdCleanNow"), Button).PerformClick(), Reply(answer))
    End Function

    ''' <summary>Picks a file in the page's file dialog, as a user types its name and presses Open.</summary>
    Private Function ClickImport(ByVal filePath As String) As List(Of String)
        Return Answering(Sub() DirectCast(Find("cmdImport"), Button).PerformClick(),
                         Sub(dialog)
                             ' Each top-level control of the dialog followed by its direct
                             ' children, one level deep, which is where the file-name box and the
                             ' Open button are sought.
                             Dim all = dialog.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Prepend(c)).ToList()
                             all.OfType(Of ComboBox).First(Function(c) c.Text = "Outlook.NK2").Text = filePath
                             all.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                         End Sub,
                         Reply(DialogResult.OK))
    End Function

    <Fact>
    Public Sub CleanNowAnsweredYesRemovesEveryEntry()
        WriteList("ann@corp.com", "bob@gmail.com")
        Dim shown = ClickCleanNow(DialogResult.Yes)
        Assert.Equal({"Autocomplete Manager: You are about to remove nicknames from your list.  Do you want to continue?"}, shown)
        Assert.Empty(ListedAddresses())
    End Sub

    <Fact>
    Public Sub CleanNowAnsweredNoChangesNothing()
        WriteList("ann@corp.com", "bob@gmail.com")
        SaveSetting(YSUtil_GetAppTitle, Section, "CleanWarningPrompt", "Really?")
        Assert.Equal({"Autocomplete Manager: Really?"}, ClickCleanNow(DialogResult.No))
        Assert.Equal({"ann@corp.com", "bob@gmail.com"}, ListedAddresses())
    End Sub

    <Fact>
    Public Sub CleanNowWithOnlyExternalKeepsTheAllowableDomains()
        ' After Apply the allowable domains split on commas, semicolons and spaces into corp.com,
        ' example.org and other.net. The match is exact but ignores case, so Example.ORG stays and
        ' sub.corp.com goes. Nodomain has no @, so it is compared whole and goes.
        WriteList("ann@corp.com", "bob@gmail.com", "cy@Example.ORG", "dee@sub.corp.com", "nodomain")
        DirectCast(Find("chkOnlyCleanExternalAddressesWanted"), CheckBox).Checked = True
        Find("txtAllowableDomains").Text = "corp.com; example.org,other.net"
        ' CleanAutoCompleteList reads the stored settings, not the controls, so the edits must be
        ' applied first.
        Host.ApplyButton.PerformClick()
        ClickCleanNow(DialogResult.Yes)
        Assert.Equal({"ann@corp.com", "cy@Example.ORG"}, ListedAddresses())
    End Sub

    <Fact>
    Public Sub CleanNowIsRefusedWhileThePageHasUnappliedEdits()
        WriteList("ann@corp.com")
        DirectCast(Find("chkScheduleWanted"), CheckBox).Checked = True
        Assert.Equal({"Autocomplete Manager: You must click Apply in order to continue."}, ClickCleanNow(DialogResult.OK))
        Assert.Equal({"ann@corp.com"}, ListedAddresses())
    End Sub

    <Fact>
    Public Sub ImportAddsTheNewEntriesOfAnNk2FileAndStoresItsPath()
        WriteList("ann@corp.com")
        Dim nk2File = Path.Combine(Path.GetTempPath(), "import test.NK2")
        File.WriteAllBytes(nk2File, Nk2.Bytes(Nk2.Entry("Dee", "dee@x.com", 9), Nk2.Entry("Ann", "ANN@corp.com", 2), Nk2.Entry("Eve", "eve@y.org", 4)))

        ' Only message boxes add a colon and their text to the shown list, so none appeared.
        Assert.DoesNotContain(ClickImport(nk2File), Function(s) s.Contains(":"))
        Assert.Equal(nk2File, GetSetting(YSUtil_GetAppTitle, Section, "File Path"))
        Assert.Contains("Fetching file from " & nk2File, File.ReadAllText(ElnetoShared.CLog.LogFile))
        Assert.Equal({"ann@corp.com", "dee@x.com", "eve@y.org"}, ListedAddresses())
        ' The second list line is Dee's, with its fields in list order; the 9 comes from the
        ' 32-bit property.
        Assert.Equal({"Dee", "Dee <dee@x.com>", "dee@x.com", "9", "SMTP", "dee@x.com"}, File.ReadAllLines(ListFile)(1).Split(ControlChars.Tab))
    End Sub

    <Fact>
    Public Sub ImportRefusesAFileThatIsNotNk2()
        WriteList("ann@corp.com")
        Dim textFile = Path.Combine(Path.GetTempPath(), "import test.txt")
        ' The content is valid .NK2, but the .txt extension is refused before the file is read.
        File.WriteAllBytes(textFile, Nk2.Bytes(Nk2.Entry("Dee", "dee@x.com", 9)))
        Assert.Contains("Autocomplete Manager: Please upload .Nk2 files only", ClickImport(textFile))
        Assert.Equal({"ann@corp.com"}, ListedAddresses())
    End Sub

    <Fact>
    Public Sub ImportReportsAnNk2FileThatIsNotLaidOutAsOne()
        WriteList("ann@corp.com")
        Dim nk2File = Path.Combine(Path.GetTempPath(), "broken.NK2")
        Dim bytes = Nk2.Bytes(Nk2.Entry("Dee", "dee@x.com", 9))
        ' Cutting 20 bytes removes the 12-byte footer and half of the last 16-byte property.
        ' Reading runs out inside the last entry, and the import raises an error before it saves.
        File.WriteAllBytes(nk2File, bytes.Take(bytes.Length - 20).ToArray())
        Assert.Contains(ClickImport(nk2File), Function(s) s.StartsWith("AutocompleteManager.cmdImport_Click: Error occurred."))
        Assert.Equal({"ann@corp.com"}, ListedAddresses())
    End Sub
End Class

''' <summary>Builds .NK2 files from bytes.</summary>
Friend Module Nk2
    ''' <summary>
    ''' This is a &amp;H1F property, which ReadNkFile decodes as UTF-16. The byte count covers the
    ''' appended NUL, 8 for Dee, and the NUL is trimmed off again on reading.
    ''' </summary>
    Private Function Text(ByVal propertyId As Integer, ByVal value As String) As Byte()
        Dim data = Encoding.Unicode.GetBytes(value & ChrW(0))
        Return Header(&H1F, propertyId, 0).Concat(BitConverter.GetBytes(data.Length)).Concat(data).ToArray()
    End Function

    ''' <summary>
    ''' Sixteen bytes: a 16-bit type, a 16-bit id, 4 bytes that ReadNkFile skips, then an 8-byte
    ''' value whose first 4 bytes it reads as a type-3 Int32.
    ''' </summary>
    Private Function Header(ByVal valueType As Integer, ByVal propertyId As Integer, ByVal value As Integer) As Byte()
        Return BitConverter.GetBytes(CUShort(valueType)).Concat(BitConverter.GetBytes(CUShort(propertyId))).Concat(New Byte(3) {}).Concat(BitConverter.GetBytes(CLng(value))).ToArray()
    End Function

    ''' <summary>An entry with its six fields and two properties that the import skips.</summary>
    Public Function Entry(ByVal name As String, ByVal smtpAddress As String, ByVal weight As Integer) As Byte()
        ' The first six ids are those ImportNkFile copies into a nickname. The &H102 property's 3
        ' bytes are read past and kept nowhere, and the &H5FDE value is stored but never read by
        ' the import.
        Dim properties = {Text(&H3001, name), Text(&H6003, name & " <" & smtpAddress & ">"), Text(&H39FE, smtpAddress), Header(3, &H6004, weight),
                          Text(&H3002, "SMTP"), Text(&H3003, smtpAddress), Header(&H102, &HFFF, 0).Concat(BitConverter.GetBytes(3)).Concat({1, 2, 3}).ToArray(), Header(3, &H5FDE, 7)}
        Return BitConverter.GetBytes(properties.Length).Concat(properties.SelectMany(Function(p) p)).ToArray()
    End Function

    Public Function Bytes(ParamArray entries()() As Byte) As Byte()
        ' Three fixed header words that ReadNkFile checks, the entry count, the entries, then 12
        ' zero bytes, so exactly 12 remain after the last entry.
        Return {&HBAADF00DUI, &HAUI, 1UI, CUInt(entries.Length)}.SelectMany(Function(n) BitConverter.GetBytes(n)).Concat(entries.SelectMany(Function(e) e)).Concat(New Byte(11) {}).ToArray()
    End Function
End Module
