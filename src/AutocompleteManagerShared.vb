Imports ElnetoShared.CYSUtil

Namespace AutocompleteManagerShared

    ''' <summary>
    ''' The work behind the page's Clean now and Import buttons, on the autocomplete list of the
    ''' session's profile, with the settings that the page stores.
    ''' </summary>
    Module GlobalShared

        ''' <summary>
        ''' Removes every entry, or with "only clean out external email addresses" those whose SMTP
        ''' domain is not one of the allowable domains, then saves the list.
        ''' </summary>
        Public Sub CleanAutoCompleteList(ByVal session As Redemption.RDOSession)
            Dim onlyExternal As Boolean = CBool(GetSetting(YSUtil_GetAppTitle, m_section, m_prefOnlyCleanExternalAddressesWanted, "False"))
            Dim allowableDomains() As String = GetSetting(YSUtil_GetAppTitle, m_section, m_prefAllowableDomains, "").Split(New Char() {","c, ";"c, " "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim nickNames As Redemption.RDONicknames = session.GetNicknames()

            For i As Integer = nickNames.Count To 1 Step -1
                Dim address As String = nickNames.Item(i).SMTPAddress
                Dim domain As String = Mid(address, InStrRev(address, "@") + 1)
                If Not onlyExternal OrElse Not allowableDomains.Contains(domain, StringComparer.OrdinalIgnoreCase) Then nickNames.Item(i).Delete()
            Next
            nickNames.Save()
        End Sub

        ''' <summary>
        ''' Adds the entries of the .NK2 file stored under "File Path" to the list, but for those whose
        ''' SMTP address the list already holds, then saves the list.
        ''' </summary>
        Public Sub ImportNkFile(ByVal session As Redemption.RDOSession)
            Dim filePath As String = GetSetting(YSUtil_GetAppTitle, m_section, m_prefFilePath, "")
            If Not String.Equals(Path.GetExtension(filePath), m_prefFileExtension, StringComparison.OrdinalIgnoreCase) Then
                YSUtil_MsgBox(m_prefErrorMsg, , m_friendlyName)
                Exit Sub
            End If
            Dim nickNames As Redemption.RDONicknames = session.GetNicknames()

            For Each entry In ReadNkFile(filePath)
                Dim smtpAddress As String = entry(&H39FE)
                Dim known As Boolean = False
                For i As Integer = 1 To nickNames.Count
                    known = known OrElse String.Equals(nickNames.Item(i).SMTPAddress, smtpAddress, StringComparison.OrdinalIgnoreCase)
                Next
                If Not known Then
                    With nickNames.Add()
                        .Name = entry(&H3001)
                        .DisplayAs = entry(&H6003)
                        .SMTPAddress = smtpAddress
                        .Weight = entry(&H6004)
                        .AddressType = entry(&H3002)
                        .Address = entry(&H3003)
                    End With
                End If
            Next
            nickNames.Save()
        End Sub

        ''' <summary>
        ''' Reads the entries of an .NK2 file, each as its text and 32-bit properties by property id.
        ''' Raises an error where the file is not laid out as one.
        ''' </summary>
        Private Function ReadNkFile(ByVal filePath As String) As List(Of Dictionary(Of Integer, Object))
            Dim entries As New List(Of Dictionary(Of Integer, Object))
            Using reader As New BinaryReader(File.OpenRead(filePath))
                If reader.ReadUInt32() <> &HBAADF00DUI OrElse reader.ReadUInt32() <> &HA OrElse reader.ReadUInt32() <> 1 Then
                    Throw New InvalidDataException(filePath & " is not an .NK2 file.")
                End If
                Dim entryCount As Integer = reader.ReadInt32()
                For e As Integer = 1 To entryCount
                    Dim entry As New Dictionary(Of Integer, Object) From {{&H3001, ""}, {&H6003, ""}, {&H39FE, ""}, {&H6004, 0}, {&H3002, ""}, {&H3003, ""}}
                    Dim propertyCount As Integer = reader.ReadInt32()
                    For p As Integer = 1 To propertyCount
                        Dim valueType As Integer = reader.ReadUInt16()
                        Dim propertyId As Integer = reader.ReadUInt16()
                        reader.ReadUInt32()
                        Dim value() As Byte = reader.ReadBytes(8)
                        Select Case valueType
                            Case &HD, &H1E, &H1F, &H48, &H102
                                Dim byteCount As Integer = reader.ReadInt32()
                                Dim data() As Byte = reader.ReadBytes(byteCount)
                                If data.Length <> byteCount Then Throw New EndOfStreamException(filePath & " ends inside an entry.")
                                If valueType = &H1F Then entry(propertyId) = Encoding.Unicode.GetString(data).TrimEnd(ChrW(0))
                                If valueType = &H1E Then entry(propertyId) = Encoding.GetEncoding(28591).GetString(data).TrimEnd(ChrW(0))
                            Case &H3
                                entry(propertyId) = BitConverter.ToInt32(value, 0)
                        End Select
                    Next
                    entries.Add(entry)
                Next
                If reader.BaseStream.Length - reader.BaseStream.Position <> 12 Then Throw New InvalidDataException(filePath & " does not end with an .NK2 footer.")
            End Using
            Return entries
        End Function

    End Module

End Namespace
