' Stand-in for the Outlook add-in host: a short example that does the host's part for the page. It
' starts the Outlook stand-in on the store folder given as its argument, creates the page by its
' ProgId, hands it this window as its host object and shows it with OK, Apply and Cancel.
Imports ElnetoInterfaceEngine
Imports Outlook = Microsoft.Office.Interop.Outlook

Public Class HostWindow
    Inherits Form

    Private ReadOnly m_page As IModulePropAPI
    Private ReadOnly m_help As New Label With {.Dock = DockStyle.Bottom, .Height = 60, .BorderStyle = BorderStyle.Fixed3D}
    Private ReadOnly m_apply As New Button With {.Text = "&Apply", .Enabled = False, .Location = New Point(400, 412)}

    <STAThread>
    Public Shared Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        Application.Run(New HostWindow(args(0)))
    End Sub

    Public Sub New(ByVal storePath As String)
        OutlookApplication = New Outlook.Application(storePath)
        engine = New Engine(OutlookApplication)
        Text = "Hide Fax Numbers"
        ClientSize = New Size(490, 505)
        m_page = CreateObject("UC1_NET.UC1")
        ' The host is handed in before the page loads.
        m_page.SetHost(Me)
        Dim page As Control = m_page
        page.Location = New Point(5, 5)
        Dim ok As New Button With {.Text = "OK", .Location = New Point(240, 412)}
        Dim cancel As New Button With {.Text = "Cancel", .Location = New Point(320, 412)}
        AddHandler ok.Click, Sub()
                                 m_page.Apply()
                                 Close()
                             End Sub
        AddHandler cancel.Click, Sub() Close()
        AddHandler m_apply.Click, Sub()
                                      m_page.Apply()
                                      OnStatusChange()
                                  End Sub
        Controls.AddRange({page, m_help, ok, cancel, m_apply})
        ' Leaving the page for the rest of the window clears the help area and lets the page send
        ' its help again.
        For Each control As Control In {Me, m_help, ok, cancel, m_apply}
            AddHandler control.MouseMove, AddressOf ResetHelp
        Next
        CancelButton = cancel
    End Sub

    Public ReadOnly Property OutlookApplication As Outlook.Application
    Public ReadOnly Property engine As IEngineAPI

    ''' <summary>Called by the page when its unsaved state may have changed.</summary>
    Public Sub OnStatusChange()
        m_apply.Enabled = m_page.Dirty
    End Sub

    ''' <summary>Called by the page with the help text of the control under the mouse.</summary>
    Public Sub SetHotHelp(ByVal helpText As String, ByVal errorText As String)
        m_help.Text = helpText & vbCrLf & errorText
    End Sub

    Private Sub ResetHelp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If m_help.Text = "" Then Return
        m_help.Text = ""
        m_page.SendPropMessage("ResetHelpText", "")
    End Sub

End Class

''' <summary>The host's engine: finds Outlook folders for the page.</summary>
Public Class Engine
    Implements IEngineAPI

    Private ReadOnly m_outlook As Outlook.Application

    Public Sub New(ByVal outlookApplication As Outlook.Application)
        m_outlook = outlookApplication
    End Sub

    Public Function YSGetFolder(ByVal entryID As String, ByVal storeID As String) As Outlook.MAPIFolder Implements IEngineAPI.YSGetFolder
        Return m_outlook.GetNamespace("MAPI").GetFolderFromID(entryID, storeID)
    End Function
End Class
