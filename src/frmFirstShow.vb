''' <summary>
''' Dialog whose title, group box caption and label text come from the LangStrings collection,
''' passed to a shared helper with keys 71, 72 and 73; OK closes it.
''' </summary>
Friend Class frmFirstShow

  Private m_langStrings As Collection
  Public Property LangStrings() As Collection
    Get
      Return m_langStrings
    End Get
    Set(ByVal Value As Collection)
      m_langStrings = Value
    End Set
  End Property

  Private Sub OKButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OKButton.Click

        Me.Close()
    End Sub

  ''' <summary>
  ''' Captions are read only here, so LangStrings must be set before the form is shown, and later
  ''' changes won't show.
  ''' </summary>
  Private Sub frmFirstShow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Text = ElnetoShared.CYSUtil.YSUtil_GetHelpForControl(m_langStrings, CStr(71))
    GroupBox1.Text = ElnetoShared.CYSUtil.YSUtil_GetHelpForControl(m_langStrings, CStr(72))
    lbl2.Text = ElnetoShared.CYSUtil.YSUtil_GetHelpForControl(m_langStrings, CStr(73))
  End Sub
End Class
