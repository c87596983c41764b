Imports System.Reflection
Imports ElnetoShared.CYSUtil
Imports Xunit

''' <summary>
''' Opens the page in the host example from a clean settings section, on a store written to a
''' temporary folder: Contacts holds Ann, with every field, and a distribution list; Business holds
''' Carl. Every modal box is answered, by Answering or else by cancelling it and failing the test.
''' </summary>
Public MustInherit Class PageTest
    Implements IDisposable

    Protected Const Ann As String = "MessageClass=IPM.Contact|FullName=Ann Lee|BusinessFaxNumber=555 0101|HomeFaxNumber=555 0102|" &
        "OtherFaxNumber=555 0103|Email1Address=ann@example.com|Email2Address=ann2@example.com|Email3Address=ann3@example.com"
    Protected ReadOnly Store As String = Path.Combine(Path.GetTempPath(), "HideFaxNumberTests", Guid.NewGuid().ToString("N"))
    Protected Host As HostWindow
    Protected Page As UC1
    ''' <summary>The title and message of each modal box shown.</summary>
    Protected ReadOnly Boxes As New List(Of String)
    Private ReadOnly m_answers As New Queue(Of Object)
    Private ReadOnly m_unanswered As New List(Of String)
    Private ReadOnly m_seen As New HashSet(Of Form)
    Private ReadOnly m_boxWatch As New Timer With {.Interval = 50}

    Protected Sub New()
        Try
            DeleteSetting(YSUtil_GetAppTitle(), "HideFaxNumber")
        Catch ex As ArgumentException
        End Try
        Save("IsFirstRun", "0")
        WriteItem("Contacts", "ann", Ann)
        WriteItem("Contacts", "team", "MessageClass=IPM.DistList|Subject=Team")
        WriteItem("Business", "carl", "MessageClass=IPM.Contact|FullName=Carl Moss|BusinessFaxNumber=555 0201")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_boxWatch.Dispose()
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
        Directory.Delete(Store, True)
        Assert.Empty(m_unanswered)
    End Sub

    Protected Shared Sub Save(ByVal key As String, ByVal value As String)
        SaveSetting(YSUtil_GetAppTitle(), "HideFaxNumber", key, value)
    End Sub

    Protected Shared Function Saved(ByVal key As String) As String
        Return GetSetting(YSUtil_GetAppTitle(), "HideFaxNumber", key, "")
    End Function

    ''' <summary>Writes an item file of the fields given as Field=Value|Field=Value.</summary>
    Protected Sub WriteItem(ByVal folder As String, ByVal name As String, ByVal fields As String)
        Directory.CreateDirectory(Path.Combine(Store, folder))
        File.WriteAllLines(Path.Combine(Store, folder, name & ".txt"), fields.Split("|"c))
    End Sub

    Protected Function Item(ByVal folder As String, ByVal name As String) As String
        Return String.Join("|", File.ReadAllLines(Path.Combine(Store, folder, name & ".txt")))
    End Function

    ''' <summary>Saves the folders as the page saves its manual list.</summary>
    Protected Sub SaveManualFolders(ParamArray names() As String)
        Save("manualFolderCount", CStr(names.Length))
        For i As Integer = 1 To names.Length
            Save("manualFolderName" & i, names(i - 1))
            Save("manualFolderEntryId" & i, names(i - 1))
            Save("manualFolderStoreId" & i, Path.GetFileName(Store))
        Next
    End Sub

    ''' <summary>Starts the host example on the store, as its start command does, and shows it.</summary>
    Protected Sub Open()
        If Not m_boxWatch.Enabled Then
            AddHandler m_boxWatch.Tick, AddressOf AnswerBox
            m_boxWatch.Start()
        End If
        Host = New HostWindow(Store)
        Host.Show()
        Application.DoEvents()
        Page = CType(Host.Controls(0), UC1)
    End Sub

    Protected Sub Reopen()
        Host.Dispose()
        Open()
    End Sub

    Protected Function Find(Of T As Control)(ByVal name As String) As T
        Return CType(Page.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>The rows that a folder list shows.</summary>
    Protected Function Rows(ByVal listName As String) As String()
        Return Find(Of Control)(listName).Controls.OfType(Of ListBox)().Single().Items.Cast(Of String)().ToArray()
    End Function

    ''' <summary>Brings the control's tab to the front and clicks it, as a user does.</summary>
    Protected Sub Click(ByVal name As String)
        Dim button As Button = Find(Of Button)(name)
        Dim tab As Control = button
        Do Until TypeOf tab Is TabPage
            tab = tab.Parent
        Loop
        Find(Of TabControl)("C1DockingTab1").SelectedTab = CType(tab, TabPage)
        Application.DoEvents()
        button.PerformClick()
    End Sub

    Protected Shared Sub MoveMouseOver(ByVal control As Control)
        GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(control, {New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0)})
    End Sub

    ''' <summary>Runs the step; the modal boxes that it shows are answered in turn by the answers given.</summary>
    Protected Sub Answering(ByVal stepToRun As Action, ParamArray answers() As Object)
        For Each answer As Object In answers
            m_answers.Enqueue(answer)
        Next
        stepToRun()
        Assert.Empty(m_answers)
    End Sub

    ''' <summary>
    ''' Answers the next modal box: a String clicks the button with that text, an Action(Of Form)
    ''' does what it says. A box with no answer left is cancelled, and the test fails.
    ''' </summary>
    Private Sub AnswerBox()
        Dim box As Form = Application.OpenForms.Cast(Of Form).ToList().LastOrDefault(Function(f) f.Modal AndAlso Not m_seen.Contains(f))
        If box Is Nothing Then Return
        m_seen.Add(box)
        Dim message As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Boxes.Add(box.Text & ": " & If(message Is Nothing, "", message.GetValue(box)))
        If m_answers.Count = 0 Then
            m_unanswered.Add(Boxes.Last())
            box.DialogResult = DialogResult.Cancel
        ElseIf TypeOf m_answers.Peek() Is String Then
            Dim answer As String = m_answers.Dequeue()
            box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = answer).PerformClick()
        Else
            CType(m_answers.Dequeue(), Action(Of Form))(box)
        End If
    End Sub

    ''' <summary>Answers a folder picker: chooses or checks the named folders, then OK.</summary>
    Protected Shared Function Choosing(ParamArray folderNames() As String) As Action(Of Form)
        Return Sub(box)
                   Dim list As ListBox = box.Controls.OfType(Of ListBox)().Single()
                   For Each name As String In folderNames
                       If TypeOf list Is CheckedListBox Then
                           CType(list, CheckedListBox).SetItemChecked(list.Items.IndexOf(name), True)
                       Else
                           list.SelectedIndex = list.Items.IndexOf(name)
                       End If
                   Next
                   box.AcceptButton.PerformClick()
               End Sub
    End Function

End Class
