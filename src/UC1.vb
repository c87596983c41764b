' A settings page, hosted through IModulePropAPI, that controls hiding and showing fax numbers on
' Outlook contacts, with options that also cover email fields, and keeps two folder lists: one for
' automatic hiding and one for manual hide/show runs. LoadValues fills the controls and the two
' CFolder collections from stored settings. Control events mark the page dirty through SetDirty,
' and Apply writes everything back under the same keys. DoShowHide takes its folders and prefix
' from those saved settings, not from the controls, so Apply must run before it; for that reason
' the manual buttons refuse to run while dirty and DoAutoRescan applies first. The object passed
' to SetHost supplies the Outlook application and engine, and it receives status and hover-help
' updates.
Imports ElnetoInterfaceEngine
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports ElnetoShared
Imports ElnetoShared.CYSUtil
Imports HideFaxNumber.HideFaxNumberShared
Imports C1.Win.C1Command
Imports System.ComponentModel

''' <summary>
''' The ProgId attribute gives COM clients the name "UC1_NET.UC1" for creating this control.
''' </summary>
<System.Runtime.InteropServices.ProgId("UC1_NET.UC1")> Public Class UC1
    Implements ElnetoInterfaceEngine.IModulePropAPI

    ''' <summary>
    ''' Late-bound host set by SetHost. The code calls OutlookApplication, engine, OnStatusChange
    ''' and SetHotHelp on it, so every path that uses it needs SetHost to have run first.
    ''' </summary>
    Dim m_host As Object
    ''' <summary>
    ''' True once a setting changes after loading; Apply and UC1_Load clear it, and the host reads
    ''' it through Dirty.
    ''' </summary>
    Dim m_isDirty As Boolean
    ''' <summary>
    ''' While True, SetDirty and the auto-hide checkbox handler ignore events raised by loading
    ''' values into the controls.
    ''' </summary>
    Dim m_initializing As Boolean
    ''' <summary>
    ''' CFolder entries for the automatic-hide folders. Apply persists it under the unprefixed
    ''' "Folder..." keys, and DoShowHide reads those keys when passed "".
    ''' </summary>
    Dim m_autoFolderList As Collection
    ''' <summary>
    ''' CFolder entries for manual runs, persisted under the "manualFolder..." keys that DoShowHide
    ''' reads when passed "manual".
    ''' </summary>
    Dim m_manualFolderList As Collection
    ''' <summary>
    ''' Set when the auto-hide folders change while auto-hide is off, or when it was off at load, so
    ''' that a later tick of the checkbox offers a hide pass over the folders.
    ''' </summary>
    Dim m_autoNeedsRescan As Boolean
    ''' <summary>
    ''' Checkbox state as read from settings in LoadValues.
    ''' </summary>
    Dim m_originalAutoCheckboxState As Integer
    ''' <summary>
    ''' Keeps the restart notice to one showing per load; UC1_Load clears it.
    ''' </summary>
    Dim m_didRestartNotification As Boolean
    ''' <summary>
    ''' Name of the control whose help was last sent to the host; HandleMouseMove uses it to skip
    ''' repeat sends, and an empty value forces the next send.
    ''' </summary>
    Dim m_lastHotHelp As String
    ''' <summary>
    ''' Error text passed to the host with every hot-help update; RefreshErrorState resets it to
    ''' empty.
    ''' </summary>
    Dim m_errorState As String
    ''' <summary>
    ''' Help texts keyed by control name, built by LoadHelpText.
    ''' </summary>
    Dim m_helpTexts As Collection
    ''' <summary>
    ''' Localized strings looked up by number, filled in UC1_Load before any caption, help text or
    ''' message uses them.
    ''' </summary>
    Dim m_langStrings As Collection

    ''' <summary>
    ''' Marks unsaved changes and tells the host so it can update its own state, except during
    ''' loading. The host push happens only when a host exists. RefreshErrorState runs in every
    ''' case, including while initializing.
    ''' </summary>
    Private Sub SetDirty()
        On Error GoTo ErrorHandler

        If Not m_initializing Then
            m_isDirty = True
            If m_host IsNot Nothing Then
                m_host.OnStatusChange()
            End If
        End If
        RefreshErrorState()
        Exit Sub

ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxStyle.OkOnly, _
                      "HideFaxNumber.SetDirty")
    End Sub

    ''' <summary>
    ''' Reacts only to user changes. When the box becomes checked, it first offers a pending rescan.
    ''' It then shows the restart notice at most once per load, and in every non-loading case it
    ''' marks the page dirty, including when the box is unchecked.
    ''' </summary>
    Private Sub chkEnableAutoHide_CheckStateChanged(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles chkEnableAutoHide.CheckStateChanged
        If Not m_initializing Then
            If chkEnableAutoHide.CheckState = CheckState.Checked Then
                If m_autoNeedsRescan Then
                    DoAutoRescan()
                End If
                If Not m_didRestartNotification Then
                    m_didRestartNotification = True
                    MsgBox(YSUtil_GetHelpForControl(m_langStrings, 33), MsgBoxStyle.Information, "Hide Fax Numbers")
                End If
            End If
            SetDirty()
        End If

    End Sub

    ''' <summary>
    ''' With auto-hide on and the user agreeing, the settings are saved first because DoShowHide
    ''' reads folders from storage. Then a hide pass (fShow False) runs over the automatic folders
    ''' (base key ""), and the pending flag clears. Answering No leaves the flag as it was. With
    ''' auto-hide off, the rescan is only deferred until the box is checked.
    ''' </summary>
    Private Sub DoAutoRescan()
        If chkEnableAutoHide.CheckState = CheckState.Checked Then
            If MsgBox(YSUtil_GetHelpForControl(m_langStrings, 34), MsgBoxStyle.YesNo, "Hide Fax Numbers") = vbYes Then

                Me.Apply()

                Me.DoShowHide("", False)
                m_autoNeedsRescan = False
            End If
        Else
            m_autoNeedsRescan = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the multi-folder picker on the manual list. The displayed list is rebuilt from the
    ''' collection only when the picker returns True, so a False result leaves both unchanged and
    ''' clean.
    ''' </summary>
    Private Sub cmdManualChooseMultiFolder_Click(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles cmdManualChooseMultiFolder.Click


        On Error GoTo ErrorHandler

        Dim exm As New CExtendedMAPIProperties

        Dim i As Integer

        If (exm.PickOutlookFolders(m_host.OutlookApplication, True, m_manualFolderList, YSUtil_GetHelpForControl(m_langStrings, 35))) Then

            lstManualFolderList.ClearItems()

            ' The collection is 1-based, so the loop covers indexes 1 through Count; an empty
            ' collection runs no iterations and leaves the list blank.
            For i = 1 To m_manualFolderList.Count
                lstManualFolderList.AddItem(m_manualFolderList.Item(i).Name)
            Next
            SetDirty()
        End If
        Exit Sub

ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxStyle.OkOnly, "HideFaxNumber.ManualChooseMultiFolderButton")

    End Sub

    ''' <summary>
    ''' Same flow as the manual multi-picker, but a changed automatic list can also trigger a
    ''' rescan. Message 37 appears whenever auto-hide is checked, whether or not the user accepted
    ''' that rescan.
    ''' </summary>
    Private Sub cmdAutoChooseMultiFolder_Click(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles cmdAutoChooseMultiFolder.Click


        On Error GoTo ErrorHandler
        Dim exm As New CExtendedMAPIProperties

        Dim i As Integer

        If (exm.PickOutlookFolders(m_host.OutlookApplication, True, m_autoFolderList, YSUtil_GetHelpForControl(m_langStrings, 35))) Then

            lstAutoFolderList.ClearItems()

            For i = 1 To m_autoFolderList.Count
                lstAutoFolderList.AddItem(m_autoFolderList.Item(i).Name)
            Next
            SetDirty()
            DoAutoRescan()

            If chkEnableAutoHide.CheckState = CheckState.Checked Then
                MsgBox(YSUtil_GetHelpForControl(m_langStrings, 37), MsgBoxStyle.Information, "Hide Fax Numbers")

            End If
        End If
        Exit Sub

ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxStyle.OkOnly, "HideFaxNumber.AutoChooseMultiFolderButton")

    End Sub

    ''' <summary>
    ''' Replaces the manual list with one folder picked through Outlook's own dialog. PickFolder
    ''' returns Nothing on cancel, and in that case nothing changes.
    ''' </summary>
    Private Sub cmdManualChooseFolder_Click(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles cmdManualChooseFolder.Click


        On Error GoTo ErrorHandler

        Dim eid As String

        Dim f As CFolder
        Dim Name As String


        Dim theApp As Outlook.Application = m_host.OutlookApplication
        Dim foldr As Outlook.MAPIFolder
        Dim ns As Outlook.NameSpace = theApp.GetNamespace("MAPI")

        foldr = ns.PickFolder
        ' Returns focus to the button after the modal Outlook dialog closes.
        cmdManualChooseFolder.Focus()
        Dim store As String

        If foldr Is Nothing Then
        Else
            lstManualFolderList.ClearItems()
            eid = foldr.EntryID
            store = foldr.StoreID
            Name = foldr.Name
            lstManualFolderList.AddItem(Name)
            f = New CFolder
            f.Name = Name
            f.EntryId = eid
            ' An empty store id is not copied, so the CFolder keeps whatever default StoreId it
            ' has.
            If store <> "" Then
                f.StoreId = store
            End If
            'Won't protect against null list, so just newing on this one
            m_manualFolderList = Nothing
            ' A fresh collection holds only the picked folder, so earlier entries are dropped
            ' rather than appended to.
            m_manualFolderList = New Collection
            m_manualFolderList.Add(f)
            f = Nothing
            Call SetDirty()
        End If
        foldr = Nothing
        ns = Nothing
        theApp = Nothing

        Exit Sub

ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxStyle.OkOnly, "HideFaxNumber.ManualChooseFolderButton")
        ' Clears the error so it does not linger after the handler reports it.
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Single-folder counterpart for the automatic list. After replacing the list it marks the page
    ''' dirty and offers a rescan, as the multi-folder picker does.
    ''' </summary>
    Private Sub cmdAutoChooseFolder_Click(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles cmdAutoChooseFolder.Click


        On Error GoTo ErrorHandler

        Dim eid As String
        Dim f As CFolder
        Dim Name As String


        Dim theApp As Outlook.Application = m_host.OutlookApplication
        Dim foldr As Outlook.MAPIFolder
        Dim ns As Outlook.NameSpace = theApp.GetNamespace("MAPI")

        foldr = ns.PickFolder
        cmdAutoChooseFolder.Focus()
        Dim store As String

        If foldr Is Nothing Then
        Else
            lstAutoFolderList.ClearItems()
            eid = foldr.EntryID
            store = foldr.StoreID
            Name = foldr.Name
            lstAutoFolderList.AddItem(Name)
            f = New CFolder
            f.Name = Name
            f.EntryId = eid
            If store <> "" Then
                f.StoreId = store
            End If
            ' As with the manual picker, the collection is recreated so it holds only this folder.
            m_autoFolderList = Nothing
            m_autoFolderList = New Collection
            m_autoFolderList.Add(f)
            f = Nothing
            Call SetDirty()
            DoAutoRescan()
            If chkEnableAutoHide.CheckState = CheckState.Checked Then
                MsgBox(YSUtil_GetHelpForControl(m_langStrings, 37), MsgBoxStyle.Information, "Hide Fax Numbers")
            End If

        End If
        foldr = Nothing
        ns = Nothing
        theApp = Nothing

        Exit Sub

ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxStyle.OkOnly, "HideFaxNumber.AutoChooseFolderButton")
        Err.Clear()
    End Sub

    ''' <summary>
    ''' No Handles clause, so this runs only when something calls it directly.
    ''' </summary>
    Private Sub cboMoveToField_Change()
        SetDirty()
    End Sub

    Private Sub chkIncludeEmail_CheckStateChanged(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles chkIncludeEmail.CheckStateChanged
        SetDirty()
    End Sub

    Private Sub chkIncludeEmail2_CheckStateChanged(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles chkIncludeEmail2.CheckStateChanged
        SetDirty()
    End Sub

    Private Sub chkIncludeEmail3_CheckStateChanged(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles chkIncludeEmail3.CheckStateChanged
        SetDirty()
    End Sub

    Private Sub chkIncludeBusinessFax_CheckStateChanged(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles chkIncludeBusinessFax.CheckStateChanged
        SetDirty()
    End Sub

    Private Sub chkIncludeHomeFax_CheckStateChanged(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles chkIncludeHomeFax.CheckStateChanged
        SetDirty()
    End Sub

    Private Sub chkIncludeOtherFax_CheckStateChanged(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles chkIncludeOtherFax.CheckStateChanged
        SetDirty()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both radio buttons of a pair, so the test keeps one selection change
    ''' from calling SetDirty twice.
    ''' </summary>
    Private Sub optMethodHidden_CheckedChanged(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles optMethodHidden.CheckedChanged
        If eventSender.Checked Then SetDirty()
    End Sub

    Private Sub optMethodPrefix_CheckedChanged(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles optMethodPrefix.CheckedChanged
        If eventSender.Checked Then SetDirty()
    End Sub

    Private Sub txtFaxNumberPrefix_TextChanged(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles txtFaxNumberPrefix.TextChanged
        SetDirty()
    End Sub

    ''' <summary>
    ''' Compares the typed text with the saved prefix, not with the previous text. The change is
    ''' allowed without a warning only when auto-hide is unchecked and the last manual run showed
    ''' numbers, since LastShowHide defaults to True when it was never saved. In every other case
    ''' the saved value comes back. For example, with "Fax:" saved, auto-hide checked and "FX-"
    ''' typed, the warning appears and the box reverts to "Fax:".
    ''' </summary>
    Private Sub txtFaxNumberPrefix_Validating(Byval eventSender As System.Object, Byval eventArgs As System.ComponentModel.CancelEventArgs) Handles txtFaxNumberPrefix.Validating
        Dim oldVal As String = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FaxNumberPrefix", "Fax:")
        If txtFaxNumberPrefix.Text <> oldVal Then
            Dim lastShowHide As Boolean = CBool(GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "LastShowHide", CStr(True)))
            'If the user disables automatic hiding then revert hidden numbers
            'before changing the Hide Prefix. Also added a OK Cancel MsgBox to reset the 
            'prefix to the original value.
            If chkEnableAutoHide.CheckState = CheckState.Unchecked And lastShowHide = True Then
                'dont display msg 
            Else

                ' The OK/Cancel result is not read, so either button leads to the reset below.
                MsgBox("Warning: You must revert all your currently hidden contact numbers and turn off automatic hiding before changing the prefix." & vbCrLf & "The prefix has been reset.", MsgBoxStyle.OkCancel, "Prefix Change Detected")
                'reset prefix so numbers can be reverted."
                txtFaxNumberPrefix.Text = oldVal
            End If
        End If
    End Sub

    Private Sub txtEmailAddressPrefix_TextChanged(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles txtEmailAddressPrefix.TextChanged
        SetDirty()
    End Sub

    Private Sub txtEmailAddressPrefix_Validating(Byval eventSender As System.Object, Byval eventArgs As System.ComponentModel.CancelEventArgs) Handles txtEmailAddressPrefix.Validating
        ' Same rule as the fax prefix, applied to the email prefix with its own saved default.
        Dim oldVal As String = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "EmailAddressPrefix", "Email@")
        If txtEmailAddressPrefix.Text <> oldVal Then
            Dim lastShowHide As Boolean = CBool(GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "LastShowHide", CStr(True)))
            'If the user disables automatic hiding then revert hidden numbers
            'before changing the Hide Prefix. Also added a OK Cancel MsgBox to reset the 
            'prefix to the original value.
            If chkEnableAutoHide.CheckState = CheckState.Unchecked And lastShowHide = True Then
                'dont display msg
            Else
                ' Here too the button pressed does not change the outcome; the text is restored
                ' either way.
                MsgBox("Warning: You must revert all your currently hidden contact email addresses and turn off automatic hiding before changing the prefix." & vbCrLf & "The prefix has been reset.", MsgBoxStyle.OkCancel, "Prefix Change Detected")
                'reset prefix so numbers can be reverted."
                txtEmailAddressPrefix.Text = oldVal
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters: language strings load first because help texts, captions and messages all
    ''' read m_langStrings. Values load while m_initializing is True, so the events they raise do
    ''' not mark the page dirty.
    ''' </summary>
    Private Sub UC1_Load() Handles MyBase.Load
        m_initializing = True

        'load language
        YSUtil_LoadLanguageStrings(m_langStrings, "HideFaxNumber")

        Me.LoadHelpText()

        Me.SetControlsWithLocalStrings()
        Me.LoadValues()
        Me.RefreshErrorState()

        ' From here on, a failing step moves on to the next statement, so the flag resets at the
        ' end still run.
        On Error Resume Next
        ' When the setting is absent, the default "1" makes the first-run form appear.
        Dim isFirstRun As Boolean = CBool(GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "IsFirstRun", "1"))
        If isFirstRun = True Then
            Dim HideFaxNumbersfrmFirstShow As New frmFirstShow
            HideFaxNumbersfrmFirstShow.LangStrings = m_langStrings
            ' The form is shown modeless, and the flag is saved as "0" right away, so it appears
            ' once even if loading is repeated.
            HideFaxNumbersfrmFirstShow.Show()
            SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "IsFirstRun", "0")
        End If

        ' Clears any dirty state left by loading and re-arms the one-time restart notice before
        ' events count again.
        m_isDirty = False
        m_didRestartNotification = False
        m_initializing = False
    End Sub


    ''' <summary>
    ''' Releases the folder lists, help texts and host reference.
    ''' </summary>
    Private Sub UserControl_Terminate()
        m_helpTexts = Nothing
        m_manualFolderList = Nothing
        m_autoFolderList = Nothing
        m_host = Nothing
    End Sub

    ''' <summary>
    ''' Refuses to run while changes are unsaved, because DoShowHide reads folders and the prefix
    ''' from saved settings and would ignore what is on screen.
    ''' </summary>
    Private Sub cmdHideButton_Click(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles cmdHideButton.Click
        If m_isDirty Then
            MsgBox(YSUtil_GetHelpForControl(m_langStrings, 60), _
                      MsgBoxStyle.OkOnly, _
                      "Hide Fax Numbers")
            Exit Sub
        End If
        ' The "manual" base selects the manualFolderCount and manualFolderName1... keys; False
        ' means hide.
        Me.DoShowHide("manual", False)
    End Sub

    ''' <summary>
    ''' Same guard as the Hide button; True makes DoShowHide show the values again.
    ''' </summary>
    Private Sub cmdShowButton_Click(Byval eventSender As System.Object, Byval eventArgs As System.EventArgs) Handles cmdShowButton.Click
        If m_isDirty Then
            MsgBox(YSUtil_GetHelpForControl(m_langStrings, 60), _
                      MsgBoxStyle.OkOnly, _
                      "Hide Fax Numbers")
            Exit Sub
        End If
        Me.DoShowHide("manual", True)
    End Sub


    ''' <summary>
    ''' Runs over each folder stored under basePreferenceString, passes every ContactItem to
    ''' ShowHideFaxOneContact with the saved fax prefix, and saves only contacts reported as
    ''' changed. It then writes a summary into lblFolderName. With base "manual", folder 2 reads the
    ''' keys manualFolderName2, manualFolderEntryId2 and manualFolderStoreId2.
    ''' </summary>
    Public Sub DoShowHide(ByRef basePreferenceString As String, ByRef fShow As Boolean)
        On Error GoTo ErrorHandler

        Dim changedContacts As Integer
        Dim changes As Integer
        Dim folderName As String
        Dim folderIndex As Integer
        Dim entryID As String
        Dim i As Integer
        Dim storeID As String
        Dim lastLineNumber As Integer
        ' lastLineNumber is a breadcrumb: each step records a marker, and the error handler
        ' reports it to show how far the run got.
        lastLineNumber = 1

        'Saved early so that the preference is kept.
        SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "LastShowHide", CStr(fShow))

        lastLineNumber = 2
        Dim theApp As Outlook.Application
        theApp = m_host.OutlookApplication

        lastLineNumber = 4
        Dim ns As Outlook.NameSpace
        ns = theApp.GetNamespace("MAPI")

        lastLineNumber = 6
        Dim prefix As String = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FaxNumberPrefix", "Fax:")


        lastLineNumber = 8
        Dim FolderCount As Integer
        ' A missing count reads as "0", and then the folder loop does not run and only the summary
        ' is written.
        FolderCount = CInt(GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", basePreferenceString & "FolderCount", "0"))

        Dim engine As ElnetoInterfaceEngine.IEngineAPI
        Dim outlookItems As Outlook.Items = Nothing
        Dim contactItem As Outlook.ContactItem
        changedContacts = 0


        WriteToLog("DoShowHide", MsgBoxStyle.OkOnly, "Starting Show/Hide (True/False): " & CStr(fShow))
        WriteToLog("DoShowHide", MsgBoxStyle.OkOnly, "Folder Count: " & FolderCount)

        Dim selectedFolder As Outlook.MAPIFolder
        Dim obj As Object

        For folderIndex = 1 To FolderCount
            folderName = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", basePreferenceString & "FolderName" & folderIndex, "Not Found")
            entryID = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", basePreferenceString & "FolderEntryId" & folderIndex, "Not Found")
            storeID = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", basePreferenceString & "FolderStoreId" & folderIndex, "Not Found")

            ' When the stored name is missing, the default Contacts folder is used, and its name
            ' and ids are saved under this index so later runs read the same folder.
            If folderName = "Not Found" Or entryID = "Uninitialized" Then
                selectedFolder = ns.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderContacts)
                folderName = selectedFolder.Name
                entryID = selectedFolder.EntryID
                storeID = selectedFolder.StoreID
                selectedFolder = Nothing
                SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", basePreferenceString & "FolderName" & folderIndex, folderName)
                SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", basePreferenceString & "FolderEntryId" & folderIndex, entryID)
                SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", basePreferenceString & "FolderStoreId" & folderIndex, storeID)

            End If

            ' The engine, not the namespace, resolves entry and store ids to a folder. A Nothing
            ' result skips the folder without a message, though it still counts in the summary
            ' total.
            engine = TryCast(m_host.engine, ElnetoInterfaceEngine.IEngineAPI)
            selectedFolder = engine.YSGetFolder(entryID, storeID)
            If Not selectedFolder Is Nothing Then
                lblFolderName.Text = "Folder: " & folderName
                lblFolderName.Visible = True
                lblFolderName.Refresh()
                WriteToLog("DoShowHide", MsgBoxStyle.OkOnly, "Folder " & CStr(folderIndex) & ": " & folderName)

                lastLineNumber = 10
                outlookItems = selectedFolder.Items
                lastLineNumber = 11
                ' The progress bar is driven only for folders with more than one item; an empty
                ' folder skips the item loop entirely.
                If outlookItems.Count > 0 Then
                    If outlookItems.Count > 1 Then
                        ProgressBar1.Minimum = 1
                        ProgressBar1.Maximum = outlookItems.Count
                        ProgressBar1.Enabled = True
                    End If
                    WriteToLog("DoShowHide", MsgBoxStyle.OkOnly, "Item Count: " & CStr(outlookItems.Count))
                    ' Outlook's Items collection is 1-based, so i runs from 1 to Count and sets
                    ' ProgressBar1.Value directly within the 1..Count range set above.
                    For i = 1 To outlookItems.Count
                        If outlookItems.Count > 1 Then
                            ProgressBar1.Value = i
                            ProgressBar1.Refresh()
                        End If
                        lastLineNumber = 12
                        obj = outlookItems.Item(i)
                        lastLineNumber = 13
                        ' Only items whose type name is "ContactItem" are processed; other items
                        ' in the folder are passed over.
                        If OutlookTypeName(obj) = "ContactItem" Then
                            lastLineNumber = 14
                            contactItem = obj
                            WriteToLog("DoShowHide", MsgBoxStyle.OkOnly, "Contact: " & contactItem.FullNameAndCompany)
                            ' Re-arms the same handler before the shared routine runs, so errors
                            ' raised inside it land in this routine's report with the contact
                            ' named.
                            On Error GoTo ErrorHandler
                            changes = HideFaxNumber.HideFaxNumberShared.HFN.ShowHideFaxOneContact(obj, fShow, prefix, "")
                            ' Only a result of exactly 1 saves the contact and counts it; any
                            ' other result leaves the item unsaved.
                            If changes = 1 Then
                                lastLineNumber = 20
                                contactItem.Save()
                                changedContacts = changedContacts + 1
                            End If
                            contactItem = Nothing
                        End If
                        lastLineNumber = 22
                        obj = Nothing
                        lastLineNumber = 24
                    Next
                End If
                lastLineNumber = 26
                outlookItems = Nothing

                lastLineNumber = 28
                selectedFolder = Nothing

                lastLineNumber = 32
            End If
        Next folderIndex

        ' Resets the bar after all folders are done.
        ProgressBar1.Value = ProgressBar1.Minimum
        ProgressBar1.Enabled = False
        ' The summary joins localized fragments with the changed-contact count and the configured
        ' folder count, e.g. 5 contacts changed across 2 folders.
        lblFolderName.Text = YSUtil_GetHelpForControl(m_langStrings, 38) & changedContacts & _
                            YSUtil_GetHelpForControl(m_langStrings, 39) & FolderCount & YSUtil_GetHelpForControl(m_langStrings, 40)
        outlookItems = Nothing
        ns = Nothing
        theApp = Nothing

        Exit Sub
' The report picks the most specific detail available: the contact's name if one was being
' processed, otherwise the item's class, message class and subject if an item was fetched,
' otherwise only the breadcrumb and the reason.
ErrorHandler:
        If Not contactItem Is Nothing Then
            YSUtil_MsgBox("Error occurred.  LastLineNumber: " & lastLineNumber & _
                          "  Folder: " & folderName & "  Contact: " & contactItem.FullNameAndCompany & "  Reason: " & _
                          Err.Description, MsgBoxStyle.OkOnly, "HideFaxNumber.ConvertNow")
        Else
            If Not obj Is Nothing Then
                If folderName <> "" Then
                    YSUtil_MsgBox("Error occurred.  LastLineNumber: " & lastLineNumber & _
                                  "  Class: " & obj.Class & "  MessageClass: " & obj.MessageClass & _
                                  "  Subject: " & obj.Subject & "  Folder: " & folderName & "  Reason: " & _
                                  Err.Description, MsgBoxStyle.OkOnly, "HideFaxNumber.ConvertNow")
                Else
                    YSUtil_MsgBox("Error occurred.  LastLineNumber: " & lastLineNumber & _
                                  "  Class: " & obj.Class & "  MessageClass: " & obj.MessageClass & _
                                  "  Subject: " & obj.Subject & "  Reason: " & _
                                  Err.Description, MsgBoxStyle.OkOnly, "HideFaxNumber.ConvertNow")
                End If
            Else
                YSUtil_MsgBox("Error occurred.  LastLineNumber: " & lastLineNumber & _
                              "  Reason: " & Err.Description, MsgBoxStyle.OkOnly, "HideFaxNumber.ConvertNow")
            End If
        End If


    End Sub

#Region "IModulePropAPI Interface"
    ''' <summary>
    ''' Must be called before anything that touches m_host; until then, SetDirty and HandleMouseMove
    ''' skip their host calls.
    ''' </summary>
    Public Sub SetHost(ByRef theHost As Object) Implements ElnetoInterfaceEngine.IModulePropAPI.SetHost
        m_host = theHost
    End Sub

    Public ReadOnly Property Dirty() As Boolean Implements ElnetoInterfaceEngine.IModulePropAPI.Dirty
        Get
            Dirty = m_isDirty
        End Get
    End Property

    ''' <summary>
    ''' Enables or disables every direct child control of the page except one named chkIncludeEmail,
    ''' which keeps its own state.
    ''' </summary>
    Public WriteOnly Property Enabled() As Boolean Implements ElnetoInterfaceEngine.IModulePropAPI.Enabled
        Set(ByVal Value As Boolean)

            'Comment out when external help ctrl is used.
            Dim oControl
            For Each oControl In Me.Controls
                If oControl.Name <> "chkIncludeEmail" Then
                    oControl.Enabled = Value
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Persists every setting under the keys LoadValues and DoShowHide read, then clears the dirty
    ''' flag. Checkbox states are stored as their integer values, so Unchecked is saved as "0" and
    ''' Checked as "1". chkIncludeEmail is not saved.
    ''' </summary>
    Public Sub Apply() Implements ElnetoInterfaceEngine.IModulePropAPI.Apply

        'Implement any code required to persist the user's settings
        Dim Method As String


        If optMethodPrefix.Checked Then
            Method = "Prefix"
        Else
            Method = "Hidden"
        End If


        SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "Method", Method)
        SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "IncludeEmail2", CStr(chkIncludeEmail2.CheckState))
        SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "IncludeEmail3", CStr(chkIncludeEmail3.CheckState))
        SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "IncludeBusinessFax", CStr(chkIncludeBusinessFax.CheckState))
        SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "IncludeHomeFax", CStr(chkIncludeHomeFax.CheckState))
        SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "IncludeOtherFax", CStr(chkIncludeOtherFax.CheckState))


        SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FaxNumberPrefix", txtFaxNumberPrefix.Text)
        SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "EmailAddressPrefix", txtEmailAddressPrefix.Text)


        Dim i As Integer
        ' Each list writes its count first, then entries 1..Count. Entries left over from a longer
        ' earlier list stay stored but are never read, because readers stop at the count. A
        ' Nothing list is recorded as a count of 0.
        If Not m_manualFolderList Is Nothing Then
            SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "manualFolderCount", CStr(m_manualFolderList.Count))
            For i = 1 To m_manualFolderList.Count
                SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "manualFolderName" & CStr(i), m_manualFolderList.Item(i).Name)
                SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "manualFolderEntryId" & CStr(i), m_manualFolderList.Item(i).EntryId)
                Call SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "manualFolderStoreId" & CStr(i), m_manualFolderList.Item(i).StoreId)
            Next
        Else
            SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "manualFolderCount", CStr(0))
        End If
        If Not m_autoFolderList Is Nothing Then
            ' The automatic list uses the keys with no base prefix, which matches DoShowHide being
            ' called with "" for the automatic pass.
            SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FolderCount", CStr(m_autoFolderList.Count))
            For i = 1 To m_autoFolderList.Count
                SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FolderName" & CStr(i), m_autoFolderList.Item(i).Name)
                SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FolderEntryId" & CStr(i), m_autoFolderList.Item(i).EntryId)
                Call SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FolderStoreId" & CStr(i), m_autoFolderList.Item(i).StoreId)
            Next
        Else
            SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FolderCount", CStr(0))
        End If
        SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "EnableAutoHide", CStr(chkEnableAutoHide.CheckState))
        m_isDirty = False
    End Sub

    ''' <summary>
    ''' Restores all controls and both folder collections from stored settings. When this runs
    ''' outside UC1_Load, m_initializing is False, so these assignments raise the change handlers
    ''' and can mark the page dirty.
    ''' </summary>
    Public Sub LoadValues() Implements ElnetoInterfaceEngine.IModulePropAPI.LoadValues


        On Error GoTo ErrorHandler

        Dim f As CFolder
        Dim eid As String
        Dim ItemCount As Integer
        Dim idx As Integer
        Dim Name As String
        Dim LastLineNumber As Integer
        LastLineNumber = 4
        lblFolderName.Visible = False
        ProgressBar1.Enabled = False
        Dim engineStore As String
        Dim methodValue As String = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "Method", "Prefix")
        If methodValue = "Prefix" Then
            optMethodPrefix.Checked = True
        Else
            optMethodHidden.Checked = True
        End If
        ' Both Value and Text are set from the same saved prefix.
        txtFaxNumberPrefix.Value = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FaxNumberPrefix", "Fax:")
        txtEmailAddressPrefix.Value = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "EmailAddressPrefix", "Email@")
        txtFaxNumberPrefix.Text = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FaxNumberPrefix", "Fax:")
        txtEmailAddressPrefix.Text = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "EmailAddressPrefix", "Email@")

        'Email
        chkIncludeEmail.CheckState = CheckState.Unchecked 'Must always remain this way.
        ' Stored strings are converted with CInt into CheckState values; the email options default
        ' to "0" and the fax options to "1".
        chkIncludeEmail2.CheckState = CInt(GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "IncludeEmail2", "0"))
        chkIncludeEmail3.CheckState = CInt(GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "IncludeEmail3", "0"))
        'Fax
        chkIncludeBusinessFax.CheckState = CInt(GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "IncludeBusinessFax", "1"))
        chkIncludeHomeFax.CheckState = CInt(GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "IncludeHomeFax", "1"))
        chkIncludeOtherFax.CheckState = CInt(GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "IncludeOtherFax", "1"))

        LastLineNumber = 8
        ItemCount = CInt(GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FolderCount", "0"))

        LastLineNumber = 10
        m_autoFolderList = Nothing
        m_autoFolderList = New Collection
        lstAutoFolderList.ColumnHeaders = False ' Hide the header
        lstAutoFolderList.ExtendRightColumn = True
        lstAutoFolderList.ClearItems()

        ' Entries whose name or entry id reads as "Not Found" are skipped, so the rebuilt list can
        ' be shorter than the stored count. A missing store id reads as "" and is not copied.
        For idx = 1 To ItemCount
            Name = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FolderName" & idx, "Not Found")
            If Name <> "Not Found" Then
                eid = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FolderEntryId" & idx, "Not Found")
                engineStore = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "FolderStoreId" & idx, "")
                If eid <> "Not Found" Then
                    lstAutoFolderList.AddItem(Name)
                    f = New CFolder
                    f.Name = Name
                    f.EntryId = eid
                    If engineStore <> "" Then
                        f.StoreId = engineStore
                    End If
                    Call m_autoFolderList.Add(f)
                    f = Nothing
                End If
            End If
        Next

        LastLineNumber = 8
        ItemCount = CInt(GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "manualFolderCount", "0"))

        LastLineNumber = 10
        m_manualFolderList = Nothing
        m_manualFolderList = New Collection
        lstManualFolderList.ColumnHeaders = False ' Hide the header
        lstManualFolderList.ExtendRightColumn = True
        lstManualFolderList.ClearItems()

        ' Same rebuild as above, for the "manual" keys and the manual list.
        For idx = 1 To ItemCount
            Name = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "manualFolderName" & idx, "Not Found")
            If Name <> "Not Found" Then
                eid = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "manualFolderEntryId" & idx, "Not Found")
                engineStore = GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "manualFolderStoreId" & idx, "")
                If eid <> "Not Found" Then
                    lstManualFolderList.AddItem(Name)
                    f = New CFolder
                    f.Name = Name
                    f.EntryId = eid
                    If engineStore <> "" Then
                        f.StoreId = engineStore
                    End If
                    Call m_manualFolderList.Add(f)
                    f = Nothing
                End If
            End If
        Next

        chkEnableAutoHide.CheckState = CType(GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", "EnableAutoHide", "0"), Integer)

        m_originalAutoCheckboxState = chkEnableAutoHide.CheckState
        ' Auto-hide being off at load counts as a pending rescan, so checking it later offers a
        ' hide pass over the automatic folders.
        m_autoNeedsRescan = (chkEnableAutoHide.CheckState = CheckState.Unchecked)

        ' Opens the page on its first tab.
        C1DockingTab1.SelectedIndex = 0
        Exit Sub

ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description & "  LastLineNumber: " & LastLineNumber, MsgBoxStyle.OkOnly, "HideFaxNumber.LoadValues")

    End Sub

    ''' <summary>
    ''' "ResetHelpText" clears the remembered control so the next hover sends help again; every
    ''' message, recognized or not, is answered "ok".
    ''' </summary>
    Public Function SendPropMessage(ByRef theMessage As String, ByRef theData As String) As String Implements ElnetoInterfaceEngine.IModulePropAPI.SendPropMessage
        If theMessage = "ResetHelpText" Then m_lastHotHelp = ""

        SendPropMessage = "ok"

    End Function 'SendPropMessage

#End Region 'IModulePropAPI Interface

    ''' <summary>
    ''' Callers pass the routine name as the title and the log text as msg. The buttons argument is
    ''' not used.
    ''' </summary>
    Private Sub WriteToLog(ByRef title As String, ByRef buttons As MsgBoxStyle, ByRef msg As String)

        ' A new CLog is created for each message, and messages are saved under the "HideFaxNumber"
        ' name.
        Dim YSL As New CLog

        YSL.SaveMessage("HideFaxNumber", msg, title, False)

        YSL = Nothing

    End Sub

    ''' <summary>
    ''' Clears the error text and pushes it to the host through the empty-name path of
    ''' HandleMouseMove.
    ''' </summary>
    Private Sub RefreshErrorState()

        m_errorState = ""
        HandleMouseMove("")

    End Sub
    ''' <summary>
    ''' Sends hover help only when the control under the mouse differs from the last one, so
    ''' continuous mouse movement over one control causes a single host call. An empty name resets
    ''' the memory and sends empty help with the current error state. Nothing happens before
    ''' SetHost.
    ''' </summary>
    Private Sub HandleMouseMove(ByRef theControlName As String)

        Dim helpText As String

        helpText = ""

        If m_host Is Nothing = False Then

            If theControlName = "" Then
                m_lastHotHelp = ""
                m_host.SetHotHelp(helpText, m_errorState)
            Else
                If m_lastHotHelp <> theControlName Then

                    m_lastHotHelp = theControlName
                    helpText = YSUtil_GetHelpForControl(m_helpTexts, theControlName)
                    m_host.SetHotHelp(helpText, m_errorState)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies localized captions by string number; both folder lists take the same caption, number
    ''' 70.
    ''' </summary>
    Private Sub SetControlsWithLocalStrings()

        frmAutoEnable.Text = YSUtil_GetHelpForControl(m_langStrings, 1)
        chkEnableAutoHide.Text = YSUtil_GetHelpForControl(m_langStrings, 3)

        frmAutoFolders.Text = YSUtil_GetHelpForControl(m_langStrings, 5)
        cmdAutoChooseMultiFolder.Text = YSUtil_GetHelpForControl(m_langStrings, 7)
        cmdAutoChooseFolder.Text = YSUtil_GetHelpForControl(m_langStrings, 9)

        frmManualFolders.Text = YSUtil_GetHelpForControl(m_langStrings, 12)
        cmdManualChooseMultiFolder.Text = YSUtil_GetHelpForControl(m_langStrings, 14)
        cmdManualChooseFolder.Text = YSUtil_GetHelpForControl(m_langStrings, 16)

        frmManualProgress.Text = YSUtil_GetHelpForControl(m_langStrings, 19)
        lblFolderName.Text = YSUtil_GetHelpForControl(m_langStrings, 21)

        cmdHideButton.Text = YSUtil_GetHelpForControl(m_langStrings, 23)
        cmdShowButton.Text = YSUtil_GetHelpForControl(m_langStrings, 25)


        frmAdvancedSettings.Text = YSUtil_GetHelpForControl(m_langStrings, 27)


        C1DockingTab1.Text = YSUtil_GetHelpForControl(m_langStrings, 32)


        chkIncludeEmail.Text = YSUtil_GetHelpForControl(m_langStrings, 41)
        chkIncludeEmail2.Text = YSUtil_GetHelpForControl(m_langStrings, 42)
        chkIncludeEmail3.Text = YSUtil_GetHelpForControl(m_langStrings, 43)
        chkIncludeBusinessFax.Text = YSUtil_GetHelpForControl(m_langStrings, 44)
        chkIncludeHomeFax.Text = YSUtil_GetHelpForControl(m_langStrings, 45)
        chkIncludeOtherFax.Text = YSUtil_GetHelpForControl(m_langStrings, 46)

        frameShowHideMethod.Text = YSUtil_GetHelpForControl(m_langStrings, 26)
        optMethodPrefix.Text = YSUtil_GetHelpForControl(m_langStrings, 61)

        lblFaxPrefix.Text = YSUtil_GetHelpForControl(m_langStrings, 62)
        lblEmailAddressPrefix.Text = YSUtil_GetHelpForControl(m_langStrings, 63)

        optMethodHidden.Text = YSUtil_GetHelpForControl(m_langStrings, 64)
        lblInstructions1.Text = YSUtil_GetHelpForControl(m_langStrings, 65)
        lblInstructions2.Text = YSUtil_GetHelpForControl(m_langStrings, 66)


        C1DockingTabPage1.CaptionText = YSUtil_GetHelpForControl(m_langStrings, 67)
        C1DockingTabPage2.CaptionText = YSUtil_GetHelpForControl(m_langStrings, 68)
        C1DockingTabPage3.CaptionText = YSUtil_GetHelpForControl(m_langStrings, 69)

        lstAutoFolderList.Caption = YSUtil_GetHelpForControl(m_langStrings, 70)
        lstManualFolderList.Caption = YSUtil_GetHelpForControl(m_langStrings, 70)

    End Sub

    ''' <summary>
    ''' Help entries are keyed by control name, so HandleMouseMove can look them up by the name it
    ''' receives. A VB Collection rejects duplicate keys, so each control may be added only once.
    ''' The progress frame and progress bar share text 18.
    ''' </summary>
    Private Sub LoadHelpText()

        '------------------------------------------------------
        'Setup the help text to be displayed when the mouse
        'is over each of the controls.
        '------------------------------------------------------

        m_helpTexts = New Collection

        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 0), frmAutoEnable.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 2), chkEnableAutoHide.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 4), frmAutoFolders.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 6), cmdAutoChooseMultiFolder.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 8), cmdAutoChooseFolder.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 10), lstAutoFolderList.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 11), frmManualFolders.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 13), cmdManualChooseMultiFolder.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 15), cmdManualChooseFolder.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 17), lstManualFolderList.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 18), frmManualProgress.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 18), ProgressBar1.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 20), lblFolderName.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 22), cmdHideButton.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 24), cmdShowButton.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 26), frmAdvancedSettings.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 51), chkIncludeEmail.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 52), chkIncludeEmail2.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 53), chkIncludeEmail3.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 54), chkIncludeBusinessFax.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 55), chkIncludeHomeFax.Name)
        m_helpTexts.Add(YSUtil_GetHelpForControl(m_langStrings, 56), chkIncludeOtherFax.Name)

    End Sub

    '---------- begin mouse-move event-handlers -----------------------------
    'Do not modify anything in this section. It is setup to call the
    'HandleMouseMove procedure automatically, while passing in the name
    'of the control whose mouse-move event has fired.
    '---------------------------------------------------------------------------

    Private Sub C1DockingTab1_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles C1DockingTab1.MouseMove
        ' Each mouse-move handler passes its own control's name, which must match a key added in
        ' LoadHelpText for help to be found.
        HandleMouseMove(C1DockingTab1.Name)
    End Sub

    Private Sub cmdManualChooseMultiFolder_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdManualChooseMultiFolder.MouseMove
        HandleMouseMove(cmdManualChooseMultiFolder.Name)
    End Sub

    Private Sub cmdManualChooseFolder_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdManualChooseFolder.MouseMove
        HandleMouseMove(cmdManualChooseFolder.Name)
    End Sub

    Private Sub lstManualFolderList_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles lstManualFolderList.MouseMove
        HandleMouseMove(lstManualFolderList.Name)
    End Sub

    Private Sub cmdShowButton_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdShowButton.MouseMove
        HandleMouseMove(cmdShowButton.Name)
    End Sub

    Private Sub ProgressBar1_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles ProgressBar1.MouseMove
        HandleMouseMove(ProgressBar1.Name)
    End Sub

    Private Sub lblFolderName_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblFolderName.MouseMove
        HandleMouseMove(lblFolderName.Name)
    End Sub

    Private Sub cmdHideButton_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdHideButton.MouseMove
        HandleMouseMove(cmdHideButton.Name)
    End Sub

    Private Sub cmdAutoChooseMultiFolder_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdAutoChooseMultiFolder.MouseMove
        HandleMouseMove(cmdAutoChooseMultiFolder.Name)
    End Sub

    Private Sub cmdAutoChooseFolder_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdAutoChooseFolder.MouseMove
        HandleMouseMove(cmdAutoChooseFolder.Name)
    End Sub

    Private Sub lstAutoFolderList_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles lstAutoFolderList.MouseMove
        HandleMouseMove(lstAutoFolderList.Name)
    End Sub

    Private Sub chkEnableAutoHide_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkEnableAutoHide.MouseMove
        HandleMouseMove(chkEnableAutoHide.Name)
    End Sub

    ''' <summary>
    ''' The container frames report their own names, so hovering over empty frame space also updates
    ''' the help.
    ''' </summary>
    Private Sub frmAutoEnable_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles frmAutoEnable.MouseMove
        Me.HandleMouseMove(Me.frmAutoEnable.Name)
    End Sub

    Private Sub frmAutoFolders_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles frmAutoFolders.MouseMove
        Me.HandleMouseMove(Me.frmAutoFolders.Name)
    End Sub
    Private Sub frmManualFolders_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles frmManualFolders.MouseMove
        Me.HandleMouseMove(Me.frmManualFolders.Name)
    End Sub
    Private Sub frmManualProgress_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles frmManualProgress.MouseMove
        Me.HandleMouseMove(Me.frmManualProgress.Name)
    End Sub
    Private Sub frmAdvancedSettings_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles frmAdvancedSettings.MouseMove
        Me.HandleMouseMove(Me.frmAdvancedSettings.Name)
    End Sub

    ''' <summary>
    ''' chkIncludeEmail still gets hover help even though LoadValues always leaves it unchecked.
    ''' </summary>
    Private Sub chkIncludeEmail_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkIncludeEmail.MouseMove
        HandleMouseMove(chkIncludeEmail.Name)
    End Sub


    Private Sub chkIncludeEmail2_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkIncludeEmail2.MouseMove
        HandleMouseMove(chkIncludeEmail2.Name)
    End Sub


    Private Sub chkIncludeEmail3_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkIncludeEmail3.MouseMove
        HandleMouseMove(chkIncludeEmail3.Name)
    End Sub


    Private Sub chkIncludeBusinessFax_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkIncludeBusinessFax.MouseMove
        HandleMouseMove(chkIncludeBusinessFax.Name)
    End Sub


    Private Sub chkIncludeHomeFax_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkIncludeHomeFax.MouseMove
        HandleMouseMove(chkIncludeHomeFax.Name)
    End Sub


    Private Sub chkIncludeOtherFax_MouseMove(Byval eventSender As System.Object, Byval eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkIncludeOtherFax.MouseMove
        ' Last of the per-control hover handlers; a new control needs both a handler like this and
        ' an entry in LoadHelpText.
        HandleMouseMove(chkIncludeOtherFax.Name)
    End Sub

End Class
#Region "End of Module"
#End Region
