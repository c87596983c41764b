' Stand-in for ComponentOne's C1Command docking tabs: a plain Windows Forms tab control and tab page.

Namespace C1.Win.C1Command

    Public Enum TabStyleEnum
        Office2007
    End Enum

    Public Enum VisualStyle
        Office2010Blue
    End Enum

    Public Class C1DockingTab
        Inherits TabControl
        Implements ISupportInitialize

        Public Property TabsSpacing As Integer
        Public Property TabStyle As TabStyleEnum
        Public Property VisualStyle As Global.C1.Win.C1Command.VisualStyle
        Public Property VisualStyleBase As Global.C1.Win.C1Command.VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1DockingTabPage
        Inherits TabPage

        ''' <summary>The caption on the page's tab.</summary>
        Public Property CaptionText As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property
    End Class

End Namespace
