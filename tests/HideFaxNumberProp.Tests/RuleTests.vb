Imports HideFaxNumber.HideFaxNumberShared
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Xunit

''' <summary>The rules that the jobs rest on: HFN's methods and choices, and the page's guards.</summary>
Public Class RuleTests
    Inherits PageTest

    ''' <summary>
    ''' Dee's business fax already carries "Fax:" and her home fax is empty, so with other fax
    ''' excluded below, the expected file shows only Email3Address gaining a prefix.
    ''' </summary>
    Private Const Dee As String = "MessageClass=IPM.Contact|FullName=Dee|BusinessFaxNumber=Fax:555 0301|HomeFaxNumber=|" &
        "OtherFaxNumber=555 0303|Email1Address=dee@example.com|Email2Address=dee2@example.com|Email3Address=dee3@example.com"

    ''' <summary>
    ''' Opens the store through an Outlook Application built on the store path and returns the one
    ''' contact in the named folder whose FullNameAndCompany starts with name; Single throws if none
    ''' or several match.
    ''' </summary>
    Private Function OpenContact(ByVal folder As String, ByVal name As String) As Outlook.ContactItem
        Dim items As Outlook.Items = New Outlook.Application(Store).GetNamespace("MAPI").Folders.Single(Function(f) f.Name = folder).Items
        ' Items is read by index from 1, since Outlook collections are 1-based.
        Return Enumerable.Range(1, items.Count).Select(Function(i) items.Item(i)).OfType(Of Outlook.ContactItem)().
            Single(Function(c) c.FullNameAndCompany.StartsWith(name))
    End Function

    <Fact>
    Public Sub PrefixMethodMarksIncludedFilledFieldsOnceAndShowTakesThePrefixOff()
        WriteItem("Contacts", "dee", Dee)
        Save("IncludeOtherFax", "0")
        Save("IncludeEmail3", "1")
        Save("EmailAddressPrefix", "Mail:")
        Dim contact As Outlook.ContactItem = OpenContact("Contacts", "Dee")

        ' An empty fourth argument leaves the saved "Mail:" prefix in force, and Dee counts as one
        ' changed contact.
        Assert.Equal(1, HFN.ShowHideFaxOneContact(contact, False, "Fax:", ""))
        ' Saving writes the item back to its file so Item can compare it.
        contact.Save()
        Assert.Equal("MessageClass=IPM.Contact|FullName=Dee|BusinessFaxNumber=Fax:555 0301|HomeFaxNumber=|OtherFaxNumber=555 0303|" &
                     "Email1Address=dee@example.com|Email2Address=dee2@example.com|Email3Address=Mail:dee3@example.com", Item("Contacts", "dee"))
        ' A second hide finds every included field already prefixed and returns 0, so no prefix is
        ' doubled.
        Assert.Equal(0, HFN.ShowHideFaxOneContact(contact, False, "Fax:", ""))

        ' Show strips "Fax:" from the business fax and "Mail:" from Email3, again counting Dee
        ' once.
        Assert.Equal(1, HFN.ShowHideFaxOneContact(contact, True, "Fax:", ""))
        Assert.Equal("555 0301", contact.BusinessFaxNumber)
        Assert.Equal("dee3@example.com", contact.Email3Address)
        ' A non-empty fourth argument, "Given:", is used instead of the saved email prefix.
        Assert.Equal(1, HFN.ShowHideFaxOneContact(contact, False, "Fax:", "Given:"))
        Assert.Equal("Given:dee3@example.com", contact.Email3Address)
    End Sub

    <Fact>
    Public Sub HiddenMethodChangesNothingTwice()
        ' Under the Hidden method, hide empties the fax fields and show restores them; a repeated
        ' call in the same direction returns 0.
        Save("Method", "Hidden")
        Dim contact As Outlook.ContactItem = OpenContact("Contacts", "Ann")
        Assert.Equal(1, HFN.ShowHideFaxOneContact(contact, False, "Fax:", ""))
        Assert.Equal(0, HFN.ShowHideFaxOneContact(contact, False, "Fax:", ""))
        Assert.Equal("", contact.HomeFaxNumber)
        Assert.Equal(1, HFN.ShowHideFaxOneContact(contact, True, "Fax:", ""))
        Assert.Equal(0, HFN.ShowHideFaxOneContact(contact, True, "Fax:", ""))
        Assert.Equal("555 0102", contact.HomeFaxNumber)
        ' After the show, no HiddenHomeFaxNumber user property is left on the contact.
        Assert.Null(contact.UserProperties.Find("HiddenHomeFaxNumber"))
    End Sub

    ''' <summary>Types into the box and moves the focus on, as a user leaves the box.</summary>
    Private Sub Retype(ByVal name As String, ByVal text As String, ParamArray answers() As Object)
        Dim box As TextBox = Find(Of TextBox)(name)
        ' The third tab is brought forward first, since a control on a hidden tab cannot take the
        ' focus.
        Find(Of TabControl)("C1DockingTab1").SelectedIndex = 2
        box.Focus()
        box.Text = text
        ' Moving the focus away is when the page checks the prefix, so any boxes that check shows
        ' are answered here.
        Answering(Sub() Find(Of Control)("optMethodPrefix").Focus(), answers)
    End Sub

    <Fact>
    Public Sub PrefixChangeIsPutBackUnlessAutomaticHidingIsOffAndTheLastRunWasAShow()
        ' False marks the last run as a hide, so a changed fax prefix is warned about and "Fax:"
        ' is put back.
        Save("LastShowHide", "False")
        Open()
        Retype("txtFaxNumberPrefix", "Hide:", "OK")
        Assert.Equal("Fax:", Find(Of TextBox)("txtFaxNumberPrefix").Text)
        Assert.StartsWith("Prefix Change Detected: Warning: You must revert all your currently hidden contact numbers", Boxes.Single())

        ' After a show, with automatic hiding off, the new email prefix stays and no box appears.
        Save("LastShowHide", "True")
        Retype("txtEmailAddressPrefix", "Mail:")
        Assert.Equal("Mail:", Find(Of TextBox)("txtEmailAddressPrefix").Text)

        ' Turning automatic hiding on shows two boxes, answered No then OK; after that even a
        ' change following a show is put back, here to "Email@".
        Answering(Sub() Find(Of CheckBox)("chkEnableAutoHide").CheckState = CheckState.Checked, "No", "OK")
        Retype("txtEmailAddressPrefix", "E:", "OK")
        Assert.Equal("Email@", Find(Of TextBox)("txtEmailAddressPrefix").Text)
        Assert.StartsWith("Prefix Change Detected: Warning: You must revert all your currently hidden contact email addresses", Boxes.Last())
    End Sub

    <Fact>
    Public Sub HideAndShowAreRefusedWhileChangesAreUnsaved()
        ' A saved folder list gives the buttons something to act on, so the refusal comes only
        ' from the unsaved checkbox change.
        SaveManualFolders("Contacts")
        Open()
        Find(Of CheckBox)("chkIncludeEmail2").CheckState = CheckState.Checked
        Answering(Sub() Click("cmdHideButton"), "OK")
        Answering(Sub() Click("cmdShowButton"), "OK")
        ' Distinct folds the two identical refusal boxes into one entry.
        Assert.Equal({"Hide Fax Numbers: Please save your changes with Apply before you hide or show fax numbers."}, Boxes.Distinct())
        Assert.Equal(Ann, Item("Contacts", "ann"))
        Assert.Equal("", Saved("LastShowHide"))
    End Sub

    <Fact>
    Public Sub AMissingFolderEntryFallsBackToContactsAndAnUnknownOneIsSkipped()
        ' The count is 2, but entry 1 has no saved keys and entry 2 names a folder the store
        ' lacks.
        Save("manualFolderCount", "2")
        Save("manualFolderName2", "Gone")
        Save("manualFolderEntryId2", "Gone")
        Open()
        ' No answers are queued, so any modal box here fails the test at Dispose.
        Click("cmdHideButton")
        Assert.Contains("BusinessFaxNumber=Fax:555 0101", Item("Contacts", "ann"))
        ' The empty first entry is written back as Contacts on this store.
        Assert.Equal("Contacts", Saved("manualFolderEntryId1"))
        Assert.Equal(Path.GetFileName(Store), Saved("manualFolderStoreId1"))
        ' The label still counts both folders, though only Contacts held a contact to change.
        Assert.Equal("Changed 1 contacts in 2 folders.", Find(Of Label)("lblFolderName").Text)
    End Sub

End Class
