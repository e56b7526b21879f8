' Stand-in for Outlook's object model (Microsoft.Office.Interop.Outlook). Outlook is a host program
' and is not here: its Application hands out the MAPI namespace, whose MAPIOBJECT stands for the
' logged-on profile (the user's name).
Namespace Microsoft.Office.Interop.Outlook

    Public Class Application
        Public Function GetNamespace(ByVal type As String) As [NameSpace]
            Return New [NameSpace]
        End Function
    End Class

    Public Class [NameSpace]
        Public ReadOnly Property MAPIOBJECT As Object = Environment.UserName
    End Class

End Namespace
