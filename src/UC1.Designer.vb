<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC1
    Inherits System.Windows.Forms.UserControl
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UC1))
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.frmAutoFolders = New System.Windows.Forms.GroupBox()
        Me.cmdAutoChooseMultiFolder = New C1.Win.C1Input.C1Button()
        Me.cmdAutoChooseFolder = New C1.Win.C1Input.C1Button()
        Me.lstAutoFolderList = New C1.Win.C1List.C1List()
        Me.frmAutoEnable = New System.Windows.Forms.GroupBox()
        Me.chkEnableAutoHide = New System.Windows.Forms.CheckBox()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.cmdHideButton = New C1.Win.C1Input.C1Button()
        Me.cmdShowButton = New C1.Win.C1Input.C1Button()
        Me.frmManualProgress = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblFolderName = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.frmManualFolders = New System.Windows.Forms.GroupBox()
        Me.cmdManualChooseMultiFolder = New C1.Win.C1Input.C1Button()
        Me.cmdManualChooseFolder = New C1.Win.C1Input.C1Button()
        Me.lstManualFolderList = New C1.Win.C1List.C1List()
        Me.C1DockingTabPage3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.frmAdvancedSettings = New System.Windows.Forms.GroupBox()
        Me.chkIncludeOtherFax = New System.Windows.Forms.CheckBox()
        Me.chkIncludeHomeFax = New System.Windows.Forms.CheckBox()
        Me.chkIncludeBusinessFax = New System.Windows.Forms.CheckBox()
        Me.chkIncludeEmail3 = New System.Windows.Forms.CheckBox()
        Me.chkIncludeEmail2 = New System.Windows.Forms.CheckBox()
        Me.chkIncludeEmail = New System.Windows.Forms.CheckBox()
        Me.lblInstructions2 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.lblInstructions1 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.frameShowHideMethod = New System.Windows.Forms.GroupBox()
        Me.txtEmailAddressPrefix = New C1.Win.C1Input.C1TextBox()
        Me.lblEmailAddressPrefix = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.txtFaxNumberPrefix = New C1.Win.C1Input.C1TextBox()
        Me.lblFaxPrefix = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.optMethodHidden = New System.Windows.Forms.RadioButton()
        Me.optMethodPrefix = New System.Windows.Forms.RadioButton()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.frmAutoFolders.SuspendLayout()
        CType(Me.lstAutoFolderList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAutoEnable.SuspendLayout()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.frmManualProgress.SuspendLayout()
        Me.frmManualFolders.SuspendLayout()
        CType(Me.lstManualFolderList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage3.SuspendLayout()
        Me.frmAdvancedSettings.SuspendLayout()
        Me.frameShowHideMethod.SuspendLayout()
        CType(Me.txtEmailAddressPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFaxNumberPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage2)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage3)
        Me.C1DockingTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DockingTab1.Location = New System.Drawing.Point(0, 0)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.SelectedIndex = 2
        Me.C1DockingTab1.Size = New System.Drawing.Size(480, 400)
        Me.C1DockingTab1.TabIndex = 0
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
        Me.C1DockingTab1.VisualStyle = C1.Win.C1Command.VisualStyle.Office2010Blue
        Me.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.CaptionText = "&Automatic Hide Fax Numbers"
        Me.C1DockingTabPage1.Controls.Add(Me.frmAutoFolders)
        Me.C1DockingTabPage1.Controls.Add(Me.frmAutoEnable)
        Me.C1DockingTabPage1.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage1.Name = "C1DockingTabPage1"
        Me.C1DockingTabPage1.Size = New System.Drawing.Size(478, 375)
        Me.C1DockingTabPage1.TabIndex = 0
        Me.C1DockingTabPage1.Text = "&Automatic Hide Fax Numbers"
        '
        'frmAutoFolders
        '
        Me.frmAutoFolders.Controls.Add(Me.cmdAutoChooseMultiFolder)
        Me.frmAutoFolders.Controls.Add(Me.cmdAutoChooseFolder)
        Me.frmAutoFolders.Controls.Add(Me.lstAutoFolderList)
        Me.frmAutoFolders.ForeColor = System.Drawing.Color.Black
        Me.frmAutoFolders.Location = New System.Drawing.Point(3, 85)
        Me.frmAutoFolders.Name = "frmAutoFolders"
        Me.frmAutoFolders.Size = New System.Drawing.Size(466, 229)
        Me.frmAutoFolders.TabIndex = 1
        Me.frmAutoFolders.TabStop = False
        Me.frmAutoFolders.Text = "Contact folders To Watch And Hide"
        '
        'cmdAutoChooseMultiFolder
        '
        Me.cmdAutoChooseMultiFolder.Location = New System.Drawing.Point(325, 60)
        Me.cmdAutoChooseMultiFolder.Name = "cmdAutoChooseMultiFolder"
        Me.cmdAutoChooseMultiFolder.Size = New System.Drawing.Size(135, 28)
        Me.cmdAutoChooseMultiFolder.TabIndex = 1
        Me.cmdAutoChooseMultiFolder.Text = "Choose Multi Folders..."
        Me.cmdAutoChooseMultiFolder.UseVisualStyleBackColor = True
        '
        'cmdAutoChooseFolder
        '
        Me.cmdAutoChooseFolder.Location = New System.Drawing.Point(325, 28)
        Me.cmdAutoChooseFolder.Name = "cmdAutoChooseFolder"
        Me.cmdAutoChooseFolder.Size = New System.Drawing.Size(135, 28)
        Me.cmdAutoChooseFolder.TabIndex = 0
        Me.cmdAutoChooseFolder.Text = "Choose Folder..."
        Me.cmdAutoChooseFolder.UseVisualStyleBackColor = True
        '
        'lstAutoFolderList
        '
        Me.lstAutoFolderList.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.lstAutoFolderList.Caption = "Outlook Folders"
        Me.lstAutoFolderList.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstAutoFolderList.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstAutoFolderList.Images.Add(CType(resources.GetObject("lstAutoFolderList.Images"), System.Drawing.Image))
        Me.lstAutoFolderList.Location = New System.Drawing.Point(12, 24)
        Me.lstAutoFolderList.MatchEntryTimeout = CType(2000, Long)
        Me.lstAutoFolderList.Name = "lstAutoFolderList"
        Me.lstAutoFolderList.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstAutoFolderList.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstAutoFolderList.PreviewInfo.ZoomFactor = 75.0R
        Me.lstAutoFolderList.PrintInfo.PageSettings = CType(resources.GetObject("lstAutoFolderList.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.lstAutoFolderList.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.lstAutoFolderList.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstAutoFolderList.ShowHeaderCheckBox = False
        Me.lstAutoFolderList.Size = New System.Drawing.Size(307, 192)
        Me.lstAutoFolderList.TabIndex = 0
        Me.lstAutoFolderList.Text = "C1List1"
        Me.lstAutoFolderList.PropBag = resources.GetString("lstAutoFolderList.PropBag")
        '
        'frmAutoEnable
        '
        Me.frmAutoEnable.Controls.Add(Me.chkEnableAutoHide)
        Me.frmAutoEnable.ForeColor = System.Drawing.Color.Black
        Me.frmAutoEnable.Location = New System.Drawing.Point(3, 18)
        Me.frmAutoEnable.Name = "frmAutoEnable"
        Me.frmAutoEnable.Size = New System.Drawing.Size(466, 48)
        Me.frmAutoEnable.TabIndex = 0
        Me.frmAutoEnable.TabStop = False
        Me.frmAutoEnable.Text = "Automatic Hide Fax Numbers"
        '
        'chkEnableAutoHide
        '
        Me.chkEnableAutoHide.AutoSize = True
        Me.chkEnableAutoHide.ForeColor = System.Drawing.Color.Black
        Me.chkEnableAutoHide.Location = New System.Drawing.Point(16, 19)
        Me.chkEnableAutoHide.Name = "chkEnableAutoHide"
        Me.chkEnableAutoHide.Size = New System.Drawing.Size(220, 17)
        Me.chkEnableAutoHide.TabIndex = 0
        Me.chkEnableAutoHide.Text = "Enable automatic hiding of fax numbers..."
        Me.chkEnableAutoHide.UseVisualStyleBackColor = True
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.CaptionText = "&Manual Hide/Show"
        Me.C1DockingTabPage2.Controls.Add(Me.cmdHideButton)
        Me.C1DockingTabPage2.Controls.Add(Me.cmdShowButton)
        Me.C1DockingTabPage2.Controls.Add(Me.frmManualProgress)
        Me.C1DockingTabPage2.Controls.Add(Me.frmManualFolders)
        Me.C1DockingTabPage2.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(478, 375)
        Me.C1DockingTabPage2.TabIndex = 1
        Me.C1DockingTabPage2.Text = "&Manual Hide/Show"
        '
        'cmdHideButton
        '
        Me.cmdHideButton.Image = My.Resources.Resources.hideFaxNumber
        Me.cmdHideButton.Location = New System.Drawing.Point(260, 307)
        Me.cmdHideButton.Name = "cmdHideButton"
        Me.cmdHideButton.Size = New System.Drawing.Size(156, 28)
        Me.cmdHideButton.TabIndex = 1
        Me.cmdHideButton.Text = "Hide Fax Numbers"
        Me.cmdHideButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdHideButton.UseVisualStyleBackColor = True
        '
        'cmdShowButton
        '
        Me.cmdShowButton.Image = My.Resources.Resources.ShowFaxNumber___Blue3
        Me.cmdShowButton.Location = New System.Drawing.Point(75, 307)
        Me.cmdShowButton.Name = "cmdShowButton"
        Me.cmdShowButton.Size = New System.Drawing.Size(156, 28)
        Me.cmdShowButton.TabIndex = 0
        Me.cmdShowButton.Text = "Show Fax Numbers"
        Me.cmdShowButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdShowButton.UseVisualStyleBackColor = True
        '
        'frmManualProgress
        '
        Me.frmManualProgress.Controls.Add(Me.ProgressBar1)
        Me.frmManualProgress.Controls.Add(Me.lblFolderName)
        Me.frmManualProgress.ForeColor = System.Drawing.Color.Black
        Me.frmManualProgress.Location = New System.Drawing.Point(3, 238)
        Me.frmManualProgress.Name = "frmManualProgress"
        Me.frmManualProgress.Size = New System.Drawing.Size(466, 56)
        Me.frmManualProgress.TabIndex = 3
        Me.frmManualProgress.TabStop = False
        Me.frmManualProgress.Text = "Progress"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(15, 34)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(417, 15)
        Me.ProgressBar1.TabIndex = 1
        '
        'lblFolderName
        '
        Me.lblFolderName.ForeColor = System.Drawing.Color.Black
        Me.lblFolderName.Location = New System.Drawing.Point(14, 13)
        Me.lblFolderName.Name = "lblFolderName"
        Me.lblFolderName.Size = New System.Drawing.Size(420, 17)
        Me.lblFolderName.TabIndex = 0
        Me.lblFolderName.Text = "Folder Name"
        Me.lblFolderName.UseMnemonic = True
        '
        'frmManualFolders
        '
        Me.frmManualFolders.Controls.Add(Me.cmdManualChooseMultiFolder)
        Me.frmManualFolders.Controls.Add(Me.cmdManualChooseFolder)
        Me.frmManualFolders.Controls.Add(Me.lstManualFolderList)
        Me.frmManualFolders.ForeColor = System.Drawing.Color.Black
        Me.frmManualFolders.Location = New System.Drawing.Point(3, 3)
        Me.frmManualFolders.Name = "frmManualFolders"
        Me.frmManualFolders.Size = New System.Drawing.Size(466, 229)
        Me.frmManualFolders.TabIndex = 2
        Me.frmManualFolders.TabStop = False
        Me.frmManualFolders.Text = "Contact folders to operate on"
        '
        'cmdManualChooseMultiFolder
        '
        Me.cmdManualChooseMultiFolder.Location = New System.Drawing.Point(325, 60)
        Me.cmdManualChooseMultiFolder.Name = "cmdManualChooseMultiFolder"
        Me.cmdManualChooseMultiFolder.Size = New System.Drawing.Size(135, 28)
        Me.cmdManualChooseMultiFolder.TabIndex = 1
        Me.cmdManualChooseMultiFolder.Text = "Choose Multi Folders..."
        Me.cmdManualChooseMultiFolder.UseVisualStyleBackColor = True
        '
        'cmdManualChooseFolder
        '
        Me.cmdManualChooseFolder.Location = New System.Drawing.Point(325, 28)
        Me.cmdManualChooseFolder.Name = "cmdManualChooseFolder"
        Me.cmdManualChooseFolder.Size = New System.Drawing.Size(135, 28)
        Me.cmdManualChooseFolder.TabIndex = 0
        Me.cmdManualChooseFolder.Text = "Choose Folder..."
        Me.cmdManualChooseFolder.UseVisualStyleBackColor = True
        '
        'lstManualFolderList
        '
        Me.lstManualFolderList.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.lstManualFolderList.AllowColMove = False
        Me.lstManualFolderList.Caption = "Outlook Folders"
        Me.lstManualFolderList.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstManualFolderList.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstManualFolderList.Images.Add(CType(resources.GetObject("lstManualFolderList.Images"), System.Drawing.Image))
        Me.lstManualFolderList.Location = New System.Drawing.Point(12, 24)
        Me.lstManualFolderList.MatchEntryTimeout = CType(2000, Long)
        Me.lstManualFolderList.Name = "lstManualFolderList"
        Me.lstManualFolderList.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstManualFolderList.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstManualFolderList.PreviewInfo.ZoomFactor = 75.0R
        Me.lstManualFolderList.PrintInfo.PageSettings = CType(resources.GetObject("lstManualFolderList.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.lstManualFolderList.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.lstManualFolderList.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstManualFolderList.ShowHeaderCheckBox = False
        Me.lstManualFolderList.Size = New System.Drawing.Size(307, 192)
        Me.lstManualFolderList.TabIndex = 0
        Me.lstManualFolderList.Text = "C1List2"
        Me.lstManualFolderList.PropBag = resources.GetString("lstManualFolderList.PropBag")
        '
        'C1DockingTabPage3
        '
        Me.C1DockingTabPage3.CaptionText = "A&dvanced"
        Me.C1DockingTabPage3.Controls.Add(Me.frmAdvancedSettings)
        Me.C1DockingTabPage3.Controls.Add(Me.frameShowHideMethod)
        Me.C1DockingTabPage3.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage3.Name = "C1DockingTabPage3"
        Me.C1DockingTabPage3.Size = New System.Drawing.Size(478, 375)
        Me.C1DockingTabPage3.TabIndex = 2
        Me.C1DockingTabPage3.Text = "A&dvanced"
        '
        'frmAdvancedSettings
        '
        Me.frmAdvancedSettings.Controls.Add(Me.chkIncludeOtherFax)
        Me.frmAdvancedSettings.Controls.Add(Me.chkIncludeHomeFax)
        Me.frmAdvancedSettings.Controls.Add(Me.chkIncludeBusinessFax)
        Me.frmAdvancedSettings.Controls.Add(Me.chkIncludeEmail3)
        Me.frmAdvancedSettings.Controls.Add(Me.chkIncludeEmail2)
        Me.frmAdvancedSettings.Controls.Add(Me.chkIncludeEmail)
        Me.frmAdvancedSettings.Controls.Add(Me.lblInstructions2)
        Me.frmAdvancedSettings.Controls.Add(Me.lblInstructions1)
        Me.frmAdvancedSettings.ForeColor = System.Drawing.Color.Black
        Me.frmAdvancedSettings.Location = New System.Drawing.Point(13, 91)
        Me.frmAdvancedSettings.Name = "frmAdvancedSettings"
        Me.frmAdvancedSettings.Size = New System.Drawing.Size(448, 237)
        Me.frmAdvancedSettings.TabIndex = 1
        Me.frmAdvancedSettings.TabStop = False
        Me.frmAdvancedSettings.Text = "Advanced Settings"
        '
        'chkIncludeOtherFax
        '
        Me.chkIncludeOtherFax.AutoSize = True
        Me.chkIncludeOtherFax.ForeColor = System.Drawing.Color.Black
        Me.chkIncludeOtherFax.Location = New System.Drawing.Point(24, 212)
        Me.chkIncludeOtherFax.Name = "chkIncludeOtherFax"
        Me.chkIncludeOtherFax.Size = New System.Drawing.Size(110, 17)
        Me.chkIncludeOtherFax.TabIndex = 7
        Me.chkIncludeOtherFax.Text = "Include Other Fax"
        Me.chkIncludeOtherFax.UseVisualStyleBackColor = True
        '
        'chkIncludeHomeFax
        '
        Me.chkIncludeHomeFax.AutoSize = True
        Me.chkIncludeHomeFax.ForeColor = System.Drawing.Color.Black
        Me.chkIncludeHomeFax.Location = New System.Drawing.Point(24, 189)
        Me.chkIncludeHomeFax.Name = "chkIncludeHomeFax"
        Me.chkIncludeHomeFax.Size = New System.Drawing.Size(112, 17)
        Me.chkIncludeHomeFax.TabIndex = 6
        Me.chkIncludeHomeFax.Text = "Include Home Fax"
        Me.chkIncludeHomeFax.UseVisualStyleBackColor = True
        '
        'chkIncludeBusinessFax
        '
        Me.chkIncludeBusinessFax.AutoSize = True
        Me.chkIncludeBusinessFax.ForeColor = System.Drawing.Color.Black
        Me.chkIncludeBusinessFax.Location = New System.Drawing.Point(24, 166)
        Me.chkIncludeBusinessFax.Name = "chkIncludeBusinessFax"
        Me.chkIncludeBusinessFax.Size = New System.Drawing.Size(126, 17)
        Me.chkIncludeBusinessFax.TabIndex = 5
        Me.chkIncludeBusinessFax.Text = "Include Business Fax"
        Me.chkIncludeBusinessFax.UseVisualStyleBackColor = True
        '
        'chkIncludeEmail3
        '
        Me.chkIncludeEmail3.AutoSize = True
        Me.chkIncludeEmail3.ForeColor = System.Drawing.Color.Black
        Me.chkIncludeEmail3.Location = New System.Drawing.Point(24, 143)
        Me.chkIncludeEmail3.Name = "chkIncludeEmail3"
        Me.chkIncludeEmail3.Size = New System.Drawing.Size(98, 17)
        Me.chkIncludeEmail3.TabIndex = 4
        Me.chkIncludeEmail3.Text = "Include E-mail3"
        Me.chkIncludeEmail3.UseVisualStyleBackColor = True
        '
        'chkIncludeEmail2
        '
        Me.chkIncludeEmail2.AutoSize = True
        Me.chkIncludeEmail2.ForeColor = System.Drawing.Color.Black
        Me.chkIncludeEmail2.Location = New System.Drawing.Point(24, 120)
        Me.chkIncludeEmail2.Name = "chkIncludeEmail2"
        Me.chkIncludeEmail2.Size = New System.Drawing.Size(98, 17)
        Me.chkIncludeEmail2.TabIndex = 3
        Me.chkIncludeEmail2.Text = "Include E-mail2"
        Me.chkIncludeEmail2.UseVisualStyleBackColor = True
        '
        'chkIncludeEmail
        '
        Me.chkIncludeEmail.AutoSize = True
        Me.chkIncludeEmail.ForeColor = System.Drawing.Color.Black
        Me.chkIncludeEmail.Location = New System.Drawing.Point(24, 97)
        Me.chkIncludeEmail.Name = "chkIncludeEmail"
        Me.chkIncludeEmail.Size = New System.Drawing.Size(92, 17)
        Me.chkIncludeEmail.TabIndex = 2
        Me.chkIncludeEmail.Text = "Include E-mail"
        Me.chkIncludeEmail.UseVisualStyleBackColor = True
        '
        'lblInstructions2
        '
        Me.lblInstructions2.ForeColor = System.Drawing.Color.Black
        Me.lblInstructions2.Location = New System.Drawing.Point(24, 48)
        Me.lblInstructions2.Name = "lblInstructions2"
        Me.lblInstructions2.Size = New System.Drawing.Size(416, 46)
        Me.lblInstructions2.TabIndex = 1
        Me.lblInstructions2.Text = "Note: The main email address for your contacts are never hidden, and always show " &
    "when you compose a new email and click the 'To' button."
        Me.lblInstructions2.UseMnemonic = True
        '
        'lblInstructions1
        '
        Me.lblInstructions1.ForeColor = System.Drawing.Color.Black
        Me.lblInstructions1.Location = New System.Drawing.Point(25, 14)
        Me.lblInstructions1.Name = "lblInstructions1"
        Me.lblInstructions1.Size = New System.Drawing.Size(404, 37)
        Me.lblInstructions1.TabIndex = 0
        Me.lblInstructions1.Text = "Include the checked items when performing a Show or Hide (either manually or auto" &
    "matically)."
        Me.lblInstructions1.UseMnemonic = True
        '
        'frameShowHideMethod
        '
        Me.frameShowHideMethod.Controls.Add(Me.txtEmailAddressPrefix)
        Me.frameShowHideMethod.Controls.Add(Me.lblEmailAddressPrefix)
        Me.frameShowHideMethod.Controls.Add(Me.txtFaxNumberPrefix)
        Me.frameShowHideMethod.Controls.Add(Me.lblFaxPrefix)
        Me.frameShowHideMethod.Controls.Add(Me.optMethodHidden)
        Me.frameShowHideMethod.Controls.Add(Me.optMethodPrefix)
        Me.frameShowHideMethod.ForeColor = System.Drawing.Color.Black
        Me.frameShowHideMethod.Location = New System.Drawing.Point(13, 12)
        Me.frameShowHideMethod.Name = "frameShowHideMethod"
        Me.frameShowHideMethod.Size = New System.Drawing.Size(448, 73)
        Me.frameShowHideMethod.TabIndex = 0
        Me.frameShowHideMethod.TabStop = False
        Me.frameShowHideMethod.Text = "Show/Hide Method"
        '
        'txtEmailAddressPrefix
        '
        Me.txtEmailAddressPrefix.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtEmailAddressPrefix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmailAddressPrefix.Location = New System.Drawing.Point(389, 19)
        Me.txtEmailAddressPrefix.Name = "txtEmailAddressPrefix"
        Me.txtEmailAddressPrefix.Size = New System.Drawing.Size(53, 18)
        Me.txtEmailAddressPrefix.TabIndex = 2
        Me.txtEmailAddressPrefix.Tag = Nothing
        '
        'lblEmailAddressPrefix
        '
        Me.lblEmailAddressPrefix.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEmailAddressPrefix.AutoSize = True
        Me.lblEmailAddressPrefix.ForeColor = System.Drawing.Color.Black
        Me.lblEmailAddressPrefix.Location = New System.Drawing.Point(322, 19)
        Me.lblEmailAddressPrefix.Name = "lblEmailAddressPrefix"
        Me.lblEmailAddressPrefix.Size = New System.Drawing.Size(62, 19)
        Me.lblEmailAddressPrefix.TabIndex = 4
        Me.lblEmailAddressPrefix.Text = "Email prefix:"
        Me.lblEmailAddressPrefix.UseMnemonic = True
        '
        'txtFaxNumberPrefix
        '
        Me.txtFaxNumberPrefix.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtFaxNumberPrefix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFaxNumberPrefix.Location = New System.Drawing.Point(254, 19)
        Me.txtFaxNumberPrefix.Name = "txtFaxNumberPrefix"
        Me.txtFaxNumberPrefix.Size = New System.Drawing.Size(53, 18)
        Me.txtFaxNumberPrefix.TabIndex = 1
        Me.txtFaxNumberPrefix.Tag = Nothing
        '
        'lblFaxPrefix
        '
        Me.lblFaxPrefix.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFaxPrefix.AutoSize = True
        Me.lblFaxPrefix.ForeColor = System.Drawing.Color.Black
        Me.lblFaxPrefix.Location = New System.Drawing.Point(195, 19)
        Me.lblFaxPrefix.Name = "lblFaxPrefix"
        Me.lblFaxPrefix.Size = New System.Drawing.Size(54, 19)
        Me.lblFaxPrefix.TabIndex = 2
        Me.lblFaxPrefix.Text = "Fax prefix:"
        Me.lblFaxPrefix.UseMnemonic = True
        '
        'optMethodHidden
        '
        Me.optMethodHidden.AutoSize = True
        Me.optMethodHidden.ForeColor = System.Drawing.Color.Black
        Me.optMethodHidden.Location = New System.Drawing.Point(28, 42)
        Me.optMethodHidden.Name = "optMethodHidden"
        Me.optMethodHidden.Size = New System.Drawing.Size(341, 17)
        Me.optMethodHidden.TabIndex = 3
        Me.optMethodHidden.TabStop = True
        Me.optMethodHidden.Text = "Use ""Hidden"" method (compatible with Business Contact Manager)"
        Me.optMethodHidden.UseVisualStyleBackColor = True
        '
        'optMethodPrefix
        '
        Me.optMethodPrefix.AutoSize = True
        Me.optMethodPrefix.ForeColor = System.Drawing.Color.Black
        Me.optMethodPrefix.Location = New System.Drawing.Point(28, 19)
        Me.optMethodPrefix.Name = "optMethodPrefix"
        Me.optMethodPrefix.Size = New System.Drawing.Size(122, 17)
        Me.optMethodPrefix.TabIndex = 0
        Me.optMethodPrefix.TabStop = True
        Me.optMethodPrefix.Text = "Use ""Prefix"" Method"
        Me.optMethodPrefix.UseVisualStyleBackColor = True
        '
        'UC1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.Controls.Add(Me.C1DockingTab1)
        Me.Name = "UC1"
        Me.Size = New System.Drawing.Size(480, 400)
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.frmAutoFolders.ResumeLayout(False)
        CType(Me.lstAutoFolderList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAutoEnable.ResumeLayout(False)
        Me.frmAutoEnable.PerformLayout()
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.frmManualProgress.ResumeLayout(False)
        Me.frmManualFolders.ResumeLayout(False)
        CType(Me.lstManualFolderList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage3.ResumeLayout(False)
        Me.frmAdvancedSettings.ResumeLayout(False)
        Me.frmAdvancedSettings.PerformLayout()
        Me.frameShowHideMethod.ResumeLayout(False)
        Me.frameShowHideMethod.PerformLayout()
        CType(Me.txtEmailAddressPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFaxNumberPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents frmAutoFolders As System.Windows.Forms.GroupBox
    Friend WithEvents frmAutoEnable As System.Windows.Forms.GroupBox
    Friend WithEvents chkEnableAutoHide As System.Windows.Forms.CheckBox
    Friend WithEvents lstAutoFolderList As C1.Win.C1List.C1List
    Friend WithEvents cmdAutoChooseFolder As C1.Win.C1Input.C1Button
    Friend WithEvents cmdAutoChooseMultiFolder As C1.Win.C1Input.C1Button
    Friend WithEvents cmdHideButton As C1.Win.C1Input.C1Button
    Friend WithEvents cmdShowButton As C1.Win.C1Input.C1Button
    Friend WithEvents frmManualProgress As System.Windows.Forms.GroupBox
    Friend WithEvents frmManualFolders As System.Windows.Forms.GroupBox
    Friend WithEvents cmdManualChooseMultiFolder As C1.Win.C1Input.C1Button
    Friend WithEvents cmdManualChooseFolder As C1.Win.C1Input.C1Button
    Friend WithEvents lstManualFolderList As C1.Win.C1List.C1List
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFolderName As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents frmAdvancedSettings As System.Windows.Forms.GroupBox
    Friend WithEvents frameShowHideMethod As System.Windows.Forms.GroupBox
    Friend WithEvents optMethodHidden As System.Windows.Forms.RadioButton
    Friend WithEvents optMethodPrefix As System.Windows.Forms.RadioButton
    Friend WithEvents lblInstructions2 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents lblInstructions1 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents chkIncludeEmail As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeOtherFax As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeHomeFax As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeBusinessFax As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeEmail3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeEmail2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtFaxNumberPrefix As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblFaxPrefix As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents txtEmailAddressPrefix As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblEmailAddressPrefix As C1.Win.C1SuperTooltip.C1SuperLabel
#End Region
End Class
