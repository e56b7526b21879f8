' Stand-in for ElnetoInterfaceEngine, the host's contract: the interface that the host's options
' dialog drives a property page through, and the engine's interface. Only the members that the page
' implements or names are here.
Namespace ElnetoInterfaceEngine

    Public Interface IModulePropAPI
        Sub SetHost(ByRef theHost As Object)
        Sub LoadValues()
        ReadOnly Property Dirty As Boolean
        Sub Apply()
        WriteOnly Property Enabled As Boolean
        Function SendPropMessage(ByRef theMessage As String, ByRef theData As String) As String
    End Interface

    Public Interface IEngineAPI
    End Interface

End Namespace
