' Stand-in for Outlook's object model (Microsoft.Office.Interop.Outlook), with the members that the
' page and its host call. The store is a folder on disk: each subfolder is a contact folder, each
' file in it an item of Field=Value lines. It is read when the Application starts, and Save writes
' an item's file back.

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlDefaultFolders
        olFolderContacts = 10
    End Enum

    Public Enum OlObjectClass
        olDistributionList = 69
    End Enum

    Public Enum OlUserPropertyType
        olText = 1
    End Enum

    Public Class Application
        Private ReadOnly m_session As [NameSpace]

        Public Sub New(ByVal storePath As String)
            m_session = New [NameSpace](storePath)
        End Sub

        ''' <summary>
        ''' The type is ignored in this stub, and the one session comes back for any string, while
        ''' Outlook accepts only "MAPI".
        ''' </summary>
        Public Function GetNamespace(ByVal type As String) As [NameSpace]
            Return m_session
        End Function
    End Class

    Public Class [NameSpace]
        ''' <summary>
        ''' A flat, 0-based list of the store's contact folders in this stub, unlike Outlook's
        ''' 1-based Folders collection, whose top-level entries are the stores.
        ''' </summary>
        Public ReadOnly Property Folders As New List(Of MAPIFolder)

        Friend Sub New(ByVal storePath As String)
            Dim storeID As String = New DirectoryInfo(storePath).Name
            For Each folderPath As String In Directory.GetDirectories(storePath).OrderBy(Function(p) p, StringComparer.Ordinal)
                Folders.Add(New MAPIFolder(folderPath, storeID))
            Next
        End Sub

        ''' <summary>The store's folder named Contacts.</summary>
        Public Function GetDefaultFolder(ByVal folderType As OlDefaultFolders) As MAPIFolder
            ' In this stub folderType is ignored, and Nothing comes back when no folder is named
            ' Contacts, while Outlook returns the default folder of the type asked for.
            Return Folders.Find(Function(f) f.Name = "Contacts")
        End Function

        ''' <summary>The folder with this entry id, in this store unless the store id is empty.</summary>
        Public Function GetFolderFromID(ByVal entryID As String, ByVal storeID As String) As MAPIFolder
            ' In this stub Nothing comes back when no folder matches, while Outlook raises an
            ' error.
            Return Folders.Find(Function(f) f.EntryID = entryID AndAlso (storeID = "" OrElse f.StoreID = storeID))
        End Function

        ''' <summary>Lets the user choose one folder; Nothing when the user cancels.</summary>
        Public Function PickFolder() As MAPIFolder
            Dim dialog As New Form With {.Text = "Select Folder", .ClientSize = New Size(300, 240), .FormBorderStyle = FormBorderStyle.FixedDialog,
                                         .StartPosition = FormStartPosition.CenterParent, .ShowInTaskbar = False}
            Dim list As New ListBox With {.Dock = DockStyle.Top, .Height = 200}
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(130, 208)}
            Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(215, 208)}
            list.Items.AddRange(Folders.Select(Function(f) f.Name).ToArray())
            dialog.Controls.AddRange({list, ok, cancel})
            dialog.AcceptButton = ok
            dialog.CancelButton = cancel
            If dialog.ShowDialog() = DialogResult.OK AndAlso list.SelectedIndex >= 0 Then Return Folders(list.SelectedIndex)
            Return Nothing
        End Function
    End Class

    Public Class MAPIFolder
        Public ReadOnly Property Name As String
        Public ReadOnly Property EntryID As String
        Public ReadOnly Property StoreID As String
        Public ReadOnly Property Items As New Items

        Friend Sub New(ByVal folderPath As String, ByVal storeID As String)
            Name = Path.GetFileName(folderPath)
            ' In this stub the entry id is just the folder's name, unlike Outlook's unique ids, so
            ' saved entry ids here read as folder names.
            EntryID = Name
            Me.StoreID = storeID
            For Each itemPath As String In Directory.GetFiles(folderPath).OrderBy(Function(p) p, StringComparer.Ordinal)
                Dim item As New ContactItem(itemPath)
                Items.Add(If(item.MessageClass = "IPM.Contact", item, New DistListItem(itemPath)))
            Next
        End Sub
    End Class

    Public Class Items
        Private ReadOnly m_items As New List(Of Object)

        Public ReadOnly Property Count As Integer
            Get
                Return m_items.Count
            End Get
        End Property

        ''' <summary>1-based, as in Outlook.</summary>
        Public Function Item(ByVal index As Object) As Object
            Return m_items(CInt(index) - 1)
        End Function

        Friend Sub Add(ByVal item As Object)
            m_items.Add(item)
        End Sub
    End Class

    ''' <summary>An item file's fields, in the order of the file.</summary>
    Public MustInherit Class OutlookItem
        Private ReadOnly m_path As String
        Friend ReadOnly Fields As New Dictionary(Of String, String)

        Friend Sub New(ByVal itemPath As String)
            m_path = itemPath
            For Each line As String In File.ReadAllLines(itemPath)
                Dim split As Integer = line.IndexOf("="c)
                If split > 0 Then Fields(line.Substring(0, split)) = line.Substring(split + 1)
            Next
        End Sub

        Friend Property Field(ByVal name As String) As String
            Get
                Return If(Fields.ContainsKey(name), Fields(name), "")
            End Get
            Set(ByVal value As String)
                Fields(name) = value
            End Set
        End Property

        Public ReadOnly Property MessageClass As String
            Get
                Return Field("MessageClass")
            End Get
        End Property

        Public Sub Save()
            File.WriteAllLines(m_path, Fields.Select(Function(f) f.Key & "=" & f.Value))
        End Sub
    End Class

    Public Class ContactItem
        Inherits OutlookItem

        Friend Sub New(ByVal itemPath As String)
            MyBase.New(itemPath)
        End Sub

        Public ReadOnly Property UserProperties As New UserProperties(Me)

        Public ReadOnly Property FullNameAndCompany As String
            Get
                Return Trim(Field("FullName") & " " & Field("CompanyName"))
            End Get
        End Property

        Public Property BusinessFaxNumber As String
            Get
                Return Field("BusinessFaxNumber")
            End Get
            Set(ByVal value As String)
                Field("BusinessFaxNumber") = value
            End Set
        End Property

        Public Property HomeFaxNumber As String
            Get
                Return Field("HomeFaxNumber")
            End Get
            Set(ByVal value As String)
                Field("HomeFaxNumber") = value
            End Set
        End Property

        Public Property OtherFaxNumber As String
            Get
                Return Field("OtherFaxNumber")
            End Get
            Set(ByVal value As String)
                Field("OtherFaxNumber") = value
            End Set
        End Property

        Public Property Email1Address As String
            Get
                Return Field("Email1Address")
            End Get
            Set(ByVal value As String)
                Field("Email1Address") = value
            End Set
        End Property

        Public Property Email2Address As String
            Get
                Return Field("Email2Address")
            End Get
            Set(ByVal value As String)
                Field("Email2Address") = value
            End Set
        End Property

        Public Property Email3Address As String
            Get
                Return Field("Email3Address")
            End Get
            Set(ByVal value As String)
                Field("Email3Address") = value
            End Set
        End Property
    End Class

    ''' <summary>A distribution list: an item of a contact folder that is not a contact.</summary>
    Public Class DistListItem
        Inherits OutlookItem

        Friend Sub New(ByVal itemPath As String)
            MyBase.New(itemPath)
        End Sub

        Public ReadOnly Property [Class] As OlObjectClass
            Get
                Return OlObjectClass.olDistributionList
            End Get
        End Property

        Public ReadOnly Property Subject As String
            Get
                Return Field("Subject")
            End Get
        End Property
    End Class

    ''' <summary>A contact's own named properties, kept in its file as User.Name=Value lines.</summary>
    Public Class UserProperties
        Private ReadOnly m_item As OutlookItem

        Friend Sub New(ByVal item As OutlookItem)
            m_item = item
        End Sub

        ''' <summary>The property of that name, or Nothing.</summary>
        Public Function Find(ByVal name As String) As UserProperty
            Return If(m_item.Fields.ContainsKey("User." & name), New UserProperty(m_item, name), Nothing)
        End Function

        ''' <summary>
        ''' The type is ignored in this stub and every value is kept as text, while Outlook creates
        ''' the property with the type asked for.
        ''' </summary>
        Public Function Add(ByVal name As String, ByVal type As OlUserPropertyType) As UserProperty
            m_item.Field("User." & name) = ""
            Return New UserProperty(m_item, name)
        End Function
    End Class

    Public Class UserProperty
        Private ReadOnly m_item As OutlookItem

        Friend Sub New(ByVal item As OutlookItem, ByVal name As String)
            m_item = item
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String

        Public Property Value As Object
            Get
                Return m_item.Field("User." & Name)
            End Get
            Set(ByVal value As Object)
                m_item.Field("User." & Name) = CStr(value)
            End Set
        End Property

        Public Sub Delete()
            m_item.Fields.Remove("User." & Name)
        End Sub
    End Class

End Namespace
