' Stand-in for the add-in host's ElnetoInterfaceEngine library: the interfaces through which the
' host drives a module's property page and the page asks the host's engine for Outlook folders.
Imports Outlook = Microsoft.Office.Interop.Outlook

Namespace ElnetoInterfaceEngine

    Public Interface IModulePropAPI
        Sub SetHost(ByRef theHost As Object)
        ReadOnly Property Dirty As Boolean
        WriteOnly Property Enabled As Boolean
        Sub Apply()
        Sub LoadValues()
        Function SendPropMessage(ByRef theMessage As String, ByRef theData As String) As String
    End Interface

    Public Interface IEngineAPI
        ''' <summary>The folder with this entry id and store id, or Nothing when there is none.</summary>
        Function YSGetFolder(ByVal entryID As String, ByVal storeID As String) As Outlook.MAPIFolder
    End Interface

End Namespace
