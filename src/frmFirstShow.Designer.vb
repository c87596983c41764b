<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirstShow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirstShow))
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.OKButton = New C1.Win.C1Input.C1Button()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.lbl2 = New System.Windows.Forms.Label()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'OKButton
    '
    Me.OKButton.Location = New System.Drawing.Point(262, 129)
    Me.OKButton.Name = "OKButton"
    Me.OKButton.Size = New System.Drawing.Size(83, 22)
    Me.OKButton.TabIndex = 3
    Me.OKButton.Text = "&OK"
    Me.OKButton.UseVisualStyleBackColor = True
    Me.OKButton.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.lbl2)
    Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.Location = New System.Drawing.Point(12, 13)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(333, 110)
    Me.GroupBox1.TabIndex = 4
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Important Information"
    '
    'lbl2
    '
    Me.lbl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
    Me.lbl2.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lbl2.Location = New System.Drawing.Point(16, 26)
    Me.lbl2.Name = "lbl2"
    Me.lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl2.Size = New System.Drawing.Size(296, 79)
    Me.lbl2.TabIndex = 4
    Me.lbl2.Text = "Hide Fax Numbers does not automatically hide your existing information.   You mu" & _
        "st click the Manual Hide/Show tab and press the 'Hide Fax Numbers' button.  This" & _
        " only needs to be pressed once."
    '
    'frmFirstShow
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.AutoSize = True
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
    Me.ClientSize = New System.Drawing.Size(359, 168)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.OKButton)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(184, 250)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmFirstShow"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "First Time Run"
    Me.GroupBox1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents OKButton As C1.Win.C1Input.C1Button
  Public ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Public WithEvents lbl2 As System.Windows.Forms.Label
End Class
