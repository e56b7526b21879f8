' Stand-in for Redemption's RDO objects: a session on the logged-on profile and its autocomplete list
' (nicknames). The list lives in a plain text file, one entry a line, tab-separated: Name, DisplayAs,
' SMTPAddress, Weight, AddressType, Address. The environment variable AUTOCOMPLETE_LIST_FILE gives its
' path, else AutocompleteManager/AutocompleteList.txt in the user's application-data folder.
' Deletions and additions reach the file only when the list is saved.

Namespace Redemption

    <ProgId("SSOutlook.SSRDOSession")>
    Public Class RDOSession
        Public Property MAPIOBJECT As Object

        Public Function GetNicknames() As RDONicknames
            If MAPIOBJECT Is Nothing Then Throw New InvalidOperationException("The session is not logged on to a profile.")
            Dim listFile = Environment.GetEnvironmentVariable("AUTOCOMPLETE_LIST_FILE")
            If listFile = "" Then listFile = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "AutocompleteManager", "AutocompleteList.txt")
            Return New RDONicknames(listFile)
        End Function
    End Class

    Public Class RDONicknames
        Private ReadOnly m_listFile As String
        Friend ReadOnly m_entries As New List(Of RDONickName)

        Friend Sub New(ByVal listFile As String)
            m_listFile = listFile
            If Not File.Exists(listFile) Then Exit Sub
            For Each line In File.ReadAllLines(listFile)
                If line = "" Then Continue For
                Dim fields = line.Split(ControlChars.Tab)
                ReDim Preserve fields(5)
                With Add()
                    .Name = fields(0)
                    .DisplayAs = fields(1)
                    .SMTPAddress = fields(2)
                    .Weight = CInt(Val(fields(3)))
                    .AddressType = fields(4)
                    .Address = fields(5)
                End With
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_entries.Count
            End Get
        End Property

        ''' <summary>Entries are numbered from 1.</summary>
        Public ReadOnly Property Item(ByVal index As Integer) As RDONickName
            Get
                Return m_entries(index - 1)
            End Get
        End Property

        ''' <summary>Appends a new, empty entry and returns it.</summary>
        Public Function Add() As RDONickName
            Dim entry As New RDONickName(Me)
            m_entries.Add(entry)
            Return entry
        End Function

        Public Sub Save()
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(m_listFile)))
            File.WriteAllLines(m_listFile, m_entries.Select(Function(e) String.Join(vbTab, e.Name, e.DisplayAs, e.SMTPAddress, e.Weight, e.AddressType, e.Address)))
        End Sub
    End Class

    Public Class RDONickName
        Private ReadOnly m_list As RDONicknames

        Friend Sub New(ByVal list As RDONicknames)
            m_list = list
        End Sub

        Public Property Name As String
        Public Property DisplayAs As String
        Public Property SMTPAddress As String
        Public Property Weight As Integer
        Public Property AddressType As String
        Public Property Address As String

        Public Sub Delete()
            m_list.m_entries.Remove(Me)
        End Sub
    End Class

End Namespace
