' Stand-in for the add-in host's ElnetoShared library: language strings, messages, the name that
' settings are saved under, Outlook folders and the log.
Imports Outlook = Microsoft.Office.Interop.Outlook

Namespace ElnetoShared

    Public Class CYSUtil

        ''' <summary>The application name under which every setting is saved.</summary>
        Public Shared Function YSUtil_GetAppTitle() As String
            Return "OutlookAddInHost"
        End Function

        ''' <summary>
        ''' Fills strings from the module's language file beside these libraries, moduleName.lang: one
        ''' Index=Text entry a line, keyed by its index.
        ''' </summary>
        Public Shared Sub YSUtil_LoadLanguageStrings(ByRef strings As Collection, ByVal moduleName As String)
            strings = New Collection
            For Each line As String In File.ReadAllLines(Path.Combine(Path.GetDirectoryName(GetType(CYSUtil).Assembly.Location), moduleName & ".lang"))
                Dim split As Integer = line.IndexOf("="c)
                If split > 0 Then strings.Add(line.Substring(split + 1), line.Substring(0, split))
            Next
        End Sub

        ''' <summary>The entry under key (an index or a control's name), or "" when there is none.</summary>
        Public Shared Function YSUtil_GetHelpForControl(ByVal strings As Collection, ByVal key As Object) As String
            If strings Is Nothing OrElse Not strings.Contains(CStr(key)) Then Return ""
            Return CStr(strings(CStr(key)))
        End Function

        Public Shared Function YSUtil_MsgBox(ByVal text As String, ByVal buttons As MsgBoxStyle, ByVal title As String) As MsgBoxResult
            Return MsgBox(text, buttons, title)
        End Function

        ''' <summary>The type name of an Outlook item, such as "ContactItem".</summary>
        Public Shared Function OutlookTypeName(ByVal item As Object) As String
            Return TypeName(item)
        End Function

    End Class

    Public Class CFolder
        Public Property Name As String
        Public Property EntryId As String
        Public Property StoreId As String = ""
    End Class

    Public Class CExtendedMAPIProperties

        ''' <summary>
        ''' Lets the user check Outlook folders, those in folders checked at the start. OK refills
        ''' folders with the checked ones and returns True; Cancel returns False and leaves it.
        ''' </summary>
        Public Function PickOutlookFolders(ByVal app As Outlook.Application, ByVal multiSelect As Boolean, ByRef folders As Collection, ByVal caption As String) As Boolean
            Dim all As List(Of Outlook.MAPIFolder) = app.GetNamespace("MAPI").Folders
            Dim dialog As New Form With {.Text = caption, .ClientSize = New Size(300, 240), .FormBorderStyle = FormBorderStyle.FixedDialog,
                                         .StartPosition = FormStartPosition.CenterParent, .ShowInTaskbar = False}
            Dim list As New CheckedListBox With {.Dock = DockStyle.Top, .Height = 200, .CheckOnClick = True}
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(130, 208)}
            Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(215, 208)}
            For Each folder As Outlook.MAPIFolder In all
                list.Items.Add(folder.Name, folders.Cast(Of CFolder).Any(Function(f) f.EntryId = folder.EntryID))
            Next
            dialog.Controls.AddRange({list, ok, cancel})
            dialog.AcceptButton = ok
            dialog.CancelButton = cancel
            If dialog.ShowDialog() <> DialogResult.OK Then Return False
            folders = New Collection
            For Each index As Integer In list.CheckedIndices
                folders.Add(New CFolder With {.Name = all(index).Name, .EntryId = all(index).EntryID, .StoreId = all(index).StoreID})
            Next
            Return True
        End Function

    End Class

    Public Class CLog

        ''' <summary>The file that module's log lines go to.</summary>
        Private Shared Function LogPath(ByVal moduleName As String) As String
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), CYSUtil.YSUtil_GetAppTitle(), moduleName & ".log")
        End Function

        ''' <summary>Appends a dated line, "title: msg", to the module's log file.</summary>
        Public Sub SaveMessage(ByVal moduleName As String, ByVal msg As String, ByVal title As String, ByVal display As Boolean)
            Dim logFile As String = LogPath(moduleName)
            Directory.CreateDirectory(Path.GetDirectoryName(logFile))
            File.AppendAllText(logFile, Now.ToString("yyyy-MM-dd HH:mm:ss") & "  " & title & ": " & msg & Environment.NewLine)
        End Sub

    End Class

End Namespace
