' Stand-in for ComponentOne's C1List: a one-column list of text rows under a caption. The other
' members that the designer sets only hold their values.
Imports System.Drawing.Printing

Namespace C1.Win.C1List

    Public Enum DataModeEnum
        AddItem
    End Enum

    Public Enum LineStyleEnum
        None
    End Enum

    Public Class PreviewInfo
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    Public Class PrintInfo
        Public Property PageSettings As PageSettings
    End Class

    Public Class RowDivider
        Public Property Style As LineStyleEnum
    End Class

    Public Class C1List
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly m_caption As New Label With {.Dock = DockStyle.Top, .Height = 20, .TextAlign = ContentAlignment.MiddleCenter}
        Private ReadOnly m_rows As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}

        Public Property AddItemSeparator As Char
        Public Property AllowColMove As Boolean
        Public Property ColumnHeaders As Boolean
        Public Property ExtendRightColumn As Boolean
        Public Property DataMode As DataModeEnum
        Public Property DeadAreaBackColor As Color
        Public ReadOnly Property Images As New List(Of Image)
        Public Property MatchEntryTimeout As Long
        Public ReadOnly Property PreviewInfo As New PreviewInfo
        Public ReadOnly Property PrintInfo As New PrintInfo
        Public ReadOnly Property RowDivider As New RowDivider
        Public Property RowSubDividerColor As Color
        Public Property ShowHeaderCheckBox As Boolean
        Public Property PropBag As String

        Public Sub New()
            BorderStyle = BorderStyle.FixedSingle
            Controls.Add(m_rows)
            Controls.Add(m_caption)
            ' The list's own mouse-move handlers fire over its caption and rows too.
            AddHandler m_caption.MouseMove, Sub(sender, e) OnMouseMove(e)
            AddHandler m_rows.MouseMove, Sub(sender, e) OnMouseMove(e)
        End Sub

        Public Property Caption As String
            Get
                Return m_caption.Text
            End Get
            Set(ByVal value As String)
                m_caption.Text = value
            End Set
        End Property

        ''' <summary>
        ''' The whole string becomes one row in this stub and AddItemSeparator is ignored, unlike
        ''' C1List, which in AddItem mode splits the string into columns at that separator.
        ''' </summary>
        Public Sub AddItem(ByVal item As String)
            m_rows.Items.Add(item)
        End Sub

        Public Sub ClearItems()
            m_rows.Items.Clear()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
