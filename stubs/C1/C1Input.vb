' Stand-in for ComponentOne's C1Input controls: a plain Windows Forms button and text box.

Namespace C1.Win.C1Input

    Public Enum VisualStyle
        Office2007Blue
    End Enum

    Public Class C1Button
        Inherits Button

        Public Property VisualStyleBaseStyle As Global.C1.Win.C1Input.VisualStyle
    End Class

    Public Class C1TextBox
        Inherits TextBox
        Implements ISupportInitialize

        Public Property BorderColor As Color

        ''' <summary>The box's value, which is its text.</summary>
        Public Property Value As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = CStr(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
