Imports ElnetoInterfaceEngine
Imports Xunit

''' <summary>One test for each job of the page, run through the host example as a user runs it.</summary>
Public Class JobTests
    Inherits PageTest

    <Fact>
    Public Sub OpeningShowsLanguageStringsDefaultsTheFirstTabAndTheFirstRunNoticeOnce()
        ' With IsFirstRun saved as 1, the first-run notice is expected on this open and not after
        ' the reopen below.
        Save("IsFirstRun", "1")
        Open()
        Assert.Equal("Hide Fax Numbers", Find(Of TabControl)("C1DockingTab1").Text)
        Assert.Equal("Enable automatic hiding of fax numbers...", Find(Of CheckBox)("chkEnableAutoHide").Text)
        Assert.Equal(0, Find(Of TabControl)("C1DockingTab1").SelectedIndex)
        ' These defaults agree with what HFN reads when nothing is saved: "Email@" for e-mail, the
        ' Prefix method, the three fax fields on, and e-mail 2 and 3 off.
        Assert.Equal("Fax:", Find(Of TextBox)("txtFaxNumberPrefix").Text)
        Assert.Equal("Email@", Find(Of TextBox)("txtEmailAddressPrefix").Text)
        Assert.True(Find(Of RadioButton)("optMethodPrefix").Checked)
        Assert.True(Find(Of CheckBox)("chkIncludeOtherFax").Checked)
        Assert.False(Find(Of CheckBox)("chkIncludeEmail2").Checked)
        Assert.False(Page.Dirty)
        Dim notice As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Name = "frmFirstShow")
        Assert.Equal("First Time Run", notice.Text)
        notice.Close()

        Reopen()
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) f.Name = "frmFirstShow")
    End Sub

    <Fact>
    Public Sub ApplySavesEveryChoiceAndTheNextLoadShowsIt()
        Open()
        ' The host's Apply button is found by its caption, and the host enables it from Page.Dirty
        ' each time OnStatusChange is called.
        Dim applyButton As Button = Host.Controls.OfType(Of Button)().Single(Function(b) b.Text = "&Apply")
        Find(Of RadioButton)("optMethodHidden").Checked = True
        Find(Of CheckBox)("chkIncludeEmail3").CheckState = CheckState.Checked
        Find(Of CheckBox)("chkIncludeHomeFax").CheckState = CheckState.Unchecked
        Find(Of TextBox)("txtEmailAddressPrefix").Text = "Mail:"
        Assert.True(Page.Dirty)
        Assert.True(applyButton.Enabled)

        ' The host's handler calls Apply and then OnStatusChange, so the button turns off once the
        ' page is no longer dirty.
        applyButton.PerformClick()
        Assert.False(Page.Dirty)
        Assert.False(applyButton.Enabled)
        Reopen()
        Assert.True(Find(Of RadioButton)("optMethodHidden").Checked)
        Assert.True(Find(Of CheckBox)("chkIncludeEmail3").Checked)
        Assert.False(Find(Of CheckBox)("chkIncludeHomeFax").Checked)
        Assert.Equal("Mail:", Find(Of TextBox)("txtEmailAddressPrefix").Text)
    End Sub

    <Fact>
    Public Sub ChoosingAutomaticFoldersOffersToHideInThemNow()
        Save("EnableAutoHide", "1")
        Open()
        ' The three answers are the folder picked in the chooser, Yes to hiding now and OK to the
        ' notice that follows, so carl's business fax gains the default "Fax:" prefix.
        Answering(Sub() Click("cmdAutoChooseFolder"), Choosing("Business"), "Yes", "OK")
        Assert.Equal({"Business"}, Rows("lstAutoFolderList"))
        Assert.Contains("BusinessFaxNumber=Fax:555 0201", Item("Business", "carl"))
        ' Boxes(0) is the folder chooser, so skipping it leaves the two message boxes in the order
        ' they came.
        Assert.Equal({"Hide Fax Numbers: Do you want to hide the fax numbers in the automatic folders now?",
                      "Hide Fax Numbers: The chosen folders are now watched, and new fax numbers in them are hidden automatically."}, Boxes.Skip(1))

        ' No this time, so ann in Contacts keeps her fax numbers as they are.
        Answering(Sub() Click("cmdAutoChooseMultiFolder"), Choosing("Contacts"), "No", "OK")
        Assert.StartsWith("Choose Contact Folders", Boxes(3))
        Assert.Equal({"Business", "Contacts"}, Rows("lstAutoFolderList"))
        Assert.Equal(Ann, Item("Contacts", "ann"))
        Page.Apply()
        ' The stub's entry id is the folder's name, and Contacts is the second folder chosen,
        ' hence FolderEntryId2.
        Assert.Equal("2", Saved("FolderCount"))
        Assert.Equal("Contacts", Saved("FolderEntryId2"))
    End Sub

    <Fact>
    Public Sub ChoosingManualFoldersFillsTheManualList()
        Open()
        Answering(Sub() Click("cmdManualChooseFolder"), Choosing("Business"))
        Assert.Equal({"Business"}, Rows("lstManualFolderList"))
        Answering(Sub() Click("cmdManualChooseMultiFolder"), Choosing("Contacts"))
        Assert.Equal({"Business", "Contacts"}, Rows("lstManualFolderList"))
        Assert.True(Page.Dirty)

        Page.Apply()
        Reopen()
        Assert.Equal({"Business", "Contacts"}, Rows("lstManualFolderList"))
        Assert.Empty(Rows("lstAutoFolderList"))
    End Sub

    <Fact>
    Public Sub TurningAutomaticHidingOnShowsItsNoticeOncePerLoadAndOffersThePendingRun()
        ' Business is saved as an automatic folder before opening, with the folder name as its
        ' entry id, as the stub Outlook sets it.
        Save("FolderCount", "1")
        Save("FolderName1", "Business")
        Save("FolderEntryId1", "Business")
        Open()
        Dim autoHide As CheckBox = Find(Of CheckBox)("chkEnableAutoHide")
        ' The first turn-on asks whether to hide now (No) and then shows the notice (OK).
        Answering(Sub() autoHide.CheckState = CheckState.Checked, "No", "OK")
        Assert.EndsWith("Automatic hiding is on. Fax numbers are hidden as contacts in the chosen folders are added or changed.", Boxes(1))
        autoHide.CheckState = CheckState.Unchecked
        Answering(Sub() autoHide.CheckState = CheckState.Checked, "Yes")
        ' That is two boxes from the first turn-on plus only the run question from the second,
        ' since the notice shows once per load, and Yes runs the hide in Business.
        Assert.Equal(2 + 1, Boxes.Count)
        Assert.Equal("1", Saved("EnableAutoHide"))
        Assert.Contains("BusinessFaxNumber=Fax:555 0201", Item("Business", "carl"))

        ' Loaded with automatic hiding on, no run is pending: turning it off and on again only shows the notice.
        Reopen()
        autoHide = Find(Of CheckBox)("chkEnableAutoHide")
        autoHide.CheckState = CheckState.Unchecked
        Answering(Sub() autoHide.CheckState = CheckState.Checked, "OK")
        ' Boxes keeps counting across Reopen, so the one notice added makes four.
        Assert.Equal(3 + 1, Boxes.Count)
    End Sub

    <Fact>
    Public Sub HideRunsOverTheSavedManualFoldersAndReportsIt()
        SaveManualFolders("Contacts", "Business")
        Open()
        Click("cmdHideButton")
        ' With the defaults and the Prefix method, each fax number gains "Fax:", e-mail 2 and 3
        ' stay because they are off by default, and e-mail 1 is never touched.
        Assert.Equal("MessageClass=IPM.Contact|FullName=Ann Lee|BusinessFaxNumber=Fax:555 0101|HomeFaxNumber=Fax:555 0102|OtherFaxNumber=Fax:555 0103|" &
                     "Email1Address=ann@example.com|Email2Address=ann2@example.com|Email3Address=ann3@example.com", Item("Contacts", "ann"))
        Assert.Contains("BusinessFaxNumber=Fax:555 0201", Item("Business", "carl"))
        ' The distribution list in Contacts is skipped, and its file stays as it was.
        Assert.Equal("MessageClass=IPM.DistList|Subject=Team", Item("Contacts", "team"))
        ' One contact changed in each folder: ann in Contacts and carl in Business.
        Assert.Equal("Changed 2 contacts in 2 folders.", Find(Of Label)("lblFolderName").Text)
        ' The saved "False" matches the fShow value of a hide.
        Assert.Equal("False", Saved("LastShowHide"))
        ' The path is built the way the stub CLog builds it, and the entry has its "title: msg"
        ' form with DoShowHide as the title.
        Dim log As String = File.ReadAllText(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData),
                                                          ElnetoShared.CYSUtil.YSUtil_GetAppTitle(), "HideFaxNumber.log"))
        Assert.Contains("DoShowHide: Contact: Ann Lee", log)
    End Sub

    <Fact>
    Public Sub ShowUndoesAHideExactly()
        SaveManualFolders("Contacts")
        Open()
        Click("cmdHideButton")
        Click("cmdShowButton")
        Assert.Equal(Ann, Item("Contacts", "ann"))
        Assert.Equal("True", Saved("LastShowHide"))
        ' Only ann changes back, and the distribution list reports no change.
        Assert.Equal("Changed 1 contacts in 1 folders.", Find(Of Label)("lblFolderName").Text)
    End Sub

    <Fact>
    Public Sub AdvancedChoicesDecideTheMethodAndTheFields()
        SaveManualFolders("Contacts")
        Open()
        Find(Of RadioButton)("optMethodHidden").Checked = True
        Find(Of CheckBox)("chkIncludeHomeFax").CheckState = CheckState.Unchecked
        Find(Of CheckBox)("chkIncludeEmail2").CheckState = CheckState.Checked
        Page.Apply()
        Click("cmdHideButton")
        ' With the Hidden method, business fax, other fax and e-mail 2 move into User.Hidden
        ' properties and their fields are emptied, while home fax (turned off) and e-mail 3 (off
        ' by default) stay.
        Assert.Equal("MessageClass=IPM.Contact|FullName=Ann Lee|BusinessFaxNumber=|HomeFaxNumber=555 0102|OtherFaxNumber=|" &
                     "Email1Address=ann@example.com|Email2Address=|Email3Address=ann3@example.com|User.HiddenBusinessFaxNumber=555 0101|" &
                     "User.HiddenOtherFaxNumber=555 0103|User.HiddenEmail2Address=ann2@example.com", Item("Contacts", "ann"))
        Click("cmdShowButton")
        ' Showing writes each hidden value back and deletes its User line, so the file matches the
        ' fixture again.
        Assert.Equal(Ann, Item("Contacts", "ann"))
    End Sub

    <Fact>
    Public Sub HoveringSendsHelpOnceUntilTheHostResetsIt()
        Open()
        ' The host's only label is its help area.
        Dim help As Label = Host.Controls.OfType(Of Label)().Single()
        MoveMouseOver(Find(Of Control)("cmdAutoChooseFolder"))
        Assert.StartsWith("Choose one contact folder to watch.", help.Text)
        ' Overwriting the help shows whether the page sends it again, which it must not do until
        ' the host resets it.
        help.Text = "other"
        MoveMouseOver(Find(Of Control)("cmdAutoChooseFolder"))
        Assert.Equal("other", help.Text)

        ' Moving over the host window clears the non-empty help and sends ResetHelpText to the
        ' page, which then sends help again on the next hover.
        MoveMouseOver(Host)
        Assert.Equal("", help.Text)
        MoveMouseOver(Find(Of Control)("cmdAutoChooseFolder"))
        Assert.StartsWith("Choose one contact folder to watch.", help.Text)
        ' The page answers "ok" to that message.
        Assert.Equal("ok", CType(Page, IModulePropAPI).SendPropMessage("ResetHelpText", ""))
    End Sub

    <Fact>
    Public Sub TheHostEnablesAndDisablesThePage()
        Open()
        Dim page As IModulePropAPI = Me.Page
        ' Enabled is write-only on IModulePropAPI, so its effect is checked through a control on
        ' the page.
        page.Enabled = False
        Assert.False(Find(Of CheckBox)("chkEnableAutoHide").Enabled)
        page.Enabled = True
        Assert.True(Find(Of CheckBox)("chkEnableAutoHide").Enabled)
    End Sub

End Class
