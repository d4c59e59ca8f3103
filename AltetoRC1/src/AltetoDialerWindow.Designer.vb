<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AltetoDialerWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim superToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AltetoDialerWindow))
        Dim superToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.DialerRibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.DialerBarAndDockingController = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.CallContactBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.TextContactBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ClearPhoneNumberBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.RefreshActivitiesBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.PauseRefreshBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.DialerRibbonPage = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.DialerRibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.CallButton = New System.Windows.Forms.Button()
        Me.TextButton = New System.Windows.Forms.Button()
        Me.AttachFilePhoneButton = New System.Windows.Forms.Button()
        Me.Button0 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextMessageGroupBox = New System.Windows.Forms.GroupBox()
        Me.AttachmentLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.TextMessageTextBox = New System.Windows.Forms.TextBox()
        Me.ContactActivitiesGridControl = New DevExpress.XtraGrid.GridControl()
        Me.ContactMessagesContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PlayVMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AltetoMessageBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.contactactivitiesGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colmId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.colmType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmFrom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmTo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmData = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colmAudio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.TelephoneNumbersComboBox = New System.Windows.Forms.ComboBox()
        Me.altetoDialerAttachOpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TimerMessageCheckTimer = New System.Windows.Forms.Timer(Me.components)
        Me.dialerToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DialerRibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DialerBarAndDockingController, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TextMessageGroupBox.SuspendLayout()
        CType(Me.ContactActivitiesGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContactMessagesContextMenuStrip.SuspendLayout()
        CType(Me.AltetoMessageBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.contactactivitiesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DialerRibbonControl
        '
        Me.DialerRibbonControl.ApplicationButtonText = Nothing
        Me.DialerRibbonControl.Controller = Me.DialerBarAndDockingController
        '
        '
        '
        Me.DialerRibbonControl.ExpandCollapseItem.Id = 0
        Me.DialerRibbonControl.ExpandCollapseItem.Name = ""
        Me.DialerRibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.DialerRibbonControl.ExpandCollapseItem, Me.CallContactBarButtonItem, Me.TextContactBarButtonItem, Me.ClearPhoneNumberBarButtonItem, Me.RefreshActivitiesBarButtonItem, Me.PauseRefreshBarButtonItem})
        Me.DialerRibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.DialerRibbonControl.MaxItemId = 9
        Me.DialerRibbonControl.Name = "DialerRibbonControl"
        Me.DialerRibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DialerRibbonPage})
        Me.DialerRibbonControl.SelectedPage = Me.DialerRibbonPage
        Me.DialerRibbonControl.Size = New System.Drawing.Size(894, 146)
        '
        'DialerBarAndDockingController
        '
        Me.DialerBarAndDockingController.LookAndFeel.SkinName = "Black"
        Me.DialerBarAndDockingController.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DialerBarAndDockingController.PropertiesBar.AllowLinkLighting = False
        '
        'CallContactBarButtonItem
        '
        Me.CallContactBarButtonItem.Caption = "Call Contact with Google Voice"
        Me.CallContactBarButtonItem.Glyph = My.Resources.Resources.androidsense
        Me.CallContactBarButtonItem.Id = 1
        Me.CallContactBarButtonItem.Name = "CallContactBarButtonItem"
        toolTipTitleItem1.Text = "Call Contact"
        toolTipItem1.LeftIndent = 6
        toolTipItem1.Text = "Call the contact at the selected number in the dialer below. Call will be made wit" & _
            "h Google Voice and will initiate at the forwarding number set in Alteto Options."
        superToolTip1.Items.Add(toolTipTitleItem1)
        superToolTip1.Items.Add(toolTipItem1)
        Me.CallContactBarButtonItem.SuperTip = superToolTip1
        '
        'TextContactBarButtonItem
        '
        Me.TextContactBarButtonItem.Caption = "Text Contact with Google Voice"
        Me.TextContactBarButtonItem.Glyph = My.Resources.Resources.balloon_ellipsis
        Me.TextContactBarButtonItem.Id = 2
        Me.TextContactBarButtonItem.Name = "TextContactBarButtonItem"
        toolTipTitleItem2.Text = "Text Contact"
        toolTipItem2.LeftIndent = 6
        toolTipItem2.Text = resources.GetString("ToolTipItem2.Text")
        superToolTip2.Items.Add(toolTipTitleItem2)
        superToolTip2.Items.Add(toolTipItem2)
        Me.TextContactBarButtonItem.SuperTip = superToolTip2
        '
        'ClearPhoneNumberBarButtonItem
        '
        Me.ClearPhoneNumberBarButtonItem.Caption = "Reset Phone Number and Text"
        Me.ClearPhoneNumberBarButtonItem.Glyph = My.Resources.Resources.cross_circle
        Me.ClearPhoneNumberBarButtonItem.Id = 3
        Me.ClearPhoneNumberBarButtonItem.Name = "ClearPhoneNumberBarButtonItem"
        toolTipTitleItem3.Text = "Clear Phone"
        toolTipItem3.LeftIndent = 6
        toolTipItem3.Text = "Clear the current phone number and if text is present, clear the text message bei" & _
            "ng edited."
        superToolTip3.Items.Add(toolTipTitleItem3)
        superToolTip3.Items.Add(toolTipItem3)
        Me.ClearPhoneNumberBarButtonItem.SuperTip = superToolTip3
        '
        'RefreshActivitiesBarButtonItem
        '
        Me.RefreshActivitiesBarButtonItem.Caption = "Start Active Refresh"
        Me.RefreshActivitiesBarButtonItem.Enabled = False
        Me.RefreshActivitiesBarButtonItem.Glyph = My.Resources.Resources.gnome_view_refresh
        Me.RefreshActivitiesBarButtonItem.Id = 5
        Me.RefreshActivitiesBarButtonItem.Name = "RefreshActivitiesBarButtonItem"
        Me.RefreshActivitiesBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        toolTipTitleItem4.Appearance.Image = My.Resources.Resources.arrow_circle
        toolTipTitleItem4.Appearance.Options.UseImage = True
        toolTipTitleItem4.Image = My.Resources.Resources.arrow_circle
        toolTipTitleItem4.Text = "Start Active Refresh"
        toolTipItem4.LeftIndent = 6
        toolTipItem4.Text = "Active Refresh in Alteto automatically checks Google Voice for new activities. Act" & _
            "ive Refresh is on by default."
        superToolTip4.Items.Add(toolTipTitleItem4)
        superToolTip4.Items.Add(toolTipItem4)
        Me.RefreshActivitiesBarButtonItem.SuperTip = superToolTip4
        '
        'PauseRefreshBarButtonItem
        '
        Me.PauseRefreshBarButtonItem.Caption = "Pause Active Refresh"
        Me.PauseRefreshBarButtonItem.Glyph = My.Resources.Resources.pause_button
        Me.PauseRefreshBarButtonItem.Id = 7
        Me.PauseRefreshBarButtonItem.Name = "PauseRefreshBarButtonItem"
        Me.PauseRefreshBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        toolTipTitleItem5.Text = "Pause Active Refresh" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        toolTipItem5.LeftIndent = 6
        toolTipItem5.Text = "Pauses Active Refresh and checking for new messages on Google Voice. Select 'Paus" & _
            "e Active Refresh' to view historical data easily. Re-enable Active Refresh by se" & _
            "lecting 'Start Active Refresh'."
        superToolTip5.Items.Add(toolTipTitleItem5)
        superToolTip5.Items.Add(toolTipItem5)
        Me.PauseRefreshBarButtonItem.SuperTip = superToolTip5
        '
        'DialerRibbonPage
        '
        Me.DialerRibbonPage.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.DialerRibbonPageGroup})
        Me.DialerRibbonPage.Name = "DialerRibbonPage"
        Me.DialerRibbonPage.Text = "Alteto! 2010"
        '
        'DialerRibbonPageGroup
        '
        Me.DialerRibbonPageGroup.ItemLinks.Add(Me.RefreshActivitiesBarButtonItem)
        Me.DialerRibbonPageGroup.ItemLinks.Add(Me.PauseRefreshBarButtonItem)
        Me.DialerRibbonPageGroup.ItemLinks.Add(Me.CallContactBarButtonItem)
        Me.DialerRibbonPageGroup.ItemLinks.Add(Me.TextContactBarButtonItem)
        Me.DialerRibbonPageGroup.ItemLinks.Add(Me.ClearPhoneNumberBarButtonItem)
        Me.DialerRibbonPageGroup.Name = "DialerRibbonPageGroup"
        Me.DialerRibbonPageGroup.Text = "Contact"
        '
        'CallButton
        '
        Me.CallButton.Image = My.Resources.Resources.telephone
        Me.CallButton.Location = New System.Drawing.Point(173, 425)
        Me.CallButton.Name = "CallButton"
        Me.CallButton.Size = New System.Drawing.Size(75, 23)
        Me.CallButton.TabIndex = 27
        Me.CallButton.Text = "Call"
        Me.CallButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.dialerToolTip.SetToolTip(Me.CallButton, "Calls the number selected in the combo box above with Google Voice.")
        Me.CallButton.UseVisualStyleBackColor = True
        '
        'TextButton
        '
        Me.TextButton.Image = My.Resources.Resources.balloon_ellipsis
        Me.TextButton.Location = New System.Drawing.Point(92, 425)
        Me.TextButton.Name = "TextButton"
        Me.TextButton.Size = New System.Drawing.Size(75, 23)
        Me.TextButton.TabIndex = 26
        Me.TextButton.Text = "Text"
        Me.TextButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.dialerToolTip.SetToolTip(Me.TextButton, "Texts the number selected in the combo box above with Google Voice.")
        Me.TextButton.UseVisualStyleBackColor = True
        '
        'AttachFilePhoneButton
        '
        Me.AttachFilePhoneButton.Image = My.Resources.Resources.paper_clip
        Me.AttachFilePhoneButton.Location = New System.Drawing.Point(162, 19)
        Me.AttachFilePhoneButton.Name = "AttachFilePhoneButton"
        Me.AttachFilePhoneButton.Size = New System.Drawing.Size(69, 23)
        Me.AttachFilePhoneButton.TabIndex = 25
        Me.AttachFilePhoneButton.Text = "Attach"
        Me.AttachFilePhoneButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.dialerToolTip.SetToolTip(Me.AttachFilePhoneButton, "Attach file to the text message below. Upon sending of text, Alteto! will upload t" & _
                "he file and provide a shortened URL for the recipient.")
        Me.AttachFilePhoneButton.UseVisualStyleBackColor = True
        '
        'Button0
        '
        Me.Button0.Location = New System.Drawing.Point(92, 541)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(75, 23)
        Me.Button0.TabIndex = 24
        Me.Button0.Text = "0"
        Me.Button0.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(173, 512)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 23)
        Me.Button9.TabIndex = 23
        Me.Button9.Text = "9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(92, 512)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 23)
        Me.Button8.TabIndex = 22
        Me.Button8.Text = "8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(11, 512)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 21
        Me.Button7.Text = "7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(173, 483)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 20
        Me.Button6.Text = "6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(92, 483)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 19
        Me.Button5.Text = "5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(11, 483)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 18
        Me.Button4.Text = "4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(173, 454)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 17
        Me.Button3.Text = "3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(92, 454)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(11, 454)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextMessageGroupBox
        '
        Me.TextMessageGroupBox.Controls.Add(Me.AttachFilePhoneButton)
        Me.TextMessageGroupBox.Controls.Add(Me.AttachmentLinkLabel)
        Me.TextMessageGroupBox.Controls.Add(Me.TextMessageTextBox)
        Me.TextMessageGroupBox.Location = New System.Drawing.Point(12, 152)
        Me.TextMessageGroupBox.Name = "TextMessageGroupBox"
        Me.TextMessageGroupBox.Size = New System.Drawing.Size(237, 241)
        Me.TextMessageGroupBox.TabIndex = 29
        Me.TextMessageGroupBox.TabStop = False
        Me.TextMessageGroupBox.Text = "0 of 160 characters"
        '
        'AttachmentLinkLabel
        '
        Me.AttachmentLinkLabel.AutoEllipsis = True
        Me.AttachmentLinkLabel.Enabled = False
        Me.AttachmentLinkLabel.Location = New System.Drawing.Point(6, 24)
        Me.AttachmentLinkLabel.Name = "AttachmentLinkLabel"
        Me.AttachmentLinkLabel.Size = New System.Drawing.Size(149, 13)
        Me.AttachmentLinkLabel.TabIndex = 26
        Me.AttachmentLinkLabel.TabStop = True
        Me.AttachmentLinkLabel.Text = "Click 'Attach' to add file to text"
        '
        'TextMessageTextBox
        '
        Me.TextMessageTextBox.Location = New System.Drawing.Point(6, 48)
        Me.TextMessageTextBox.Multiline = True
        Me.TextMessageTextBox.Name = "TextMessageTextBox"
        Me.TextMessageTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextMessageTextBox.Size = New System.Drawing.Size(225, 187)
        Me.TextMessageTextBox.TabIndex = 0
        Me.TextMessageTextBox.Text = " "
        '
        'ContactActivitiesGridControl
        '
        Me.ContactActivitiesGridControl.AllowRestoreSelectionAndFocusedRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.ContactActivitiesGridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContactActivitiesGridControl.ContextMenuStrip = Me.ContactMessagesContextMenuStrip
        Me.ContactActivitiesGridControl.DataSource = Me.AltetoMessageBindingSource
        Me.ContactActivitiesGridControl.Location = New System.Drawing.Point(255, 152)
        Me.ContactActivitiesGridControl.LookAndFeel.SkinName = "Black"
        Me.ContactActivitiesGridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ContactActivitiesGridControl.MainView = Me.contactactivitiesGridView
        Me.ContactActivitiesGridControl.MenuManager = Me.DialerRibbonControl
        Me.ContactActivitiesGridControl.Name = "ContactActivitiesGridControl"
        Me.ContactActivitiesGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemMemoEdit1})
        Me.ContactActivitiesGridControl.Size = New System.Drawing.Size(627, 412)
        Me.ContactActivitiesGridControl.TabIndex = 30
        Me.ContactActivitiesGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.contactactivitiesGridView})
        '
        'ContactMessagesContextMenuStrip
        '
        Me.ContactMessagesContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayVMToolStripMenuItem})
        Me.ContactMessagesContextMenuStrip.Name = "ContactMessagesContextMenuStrip"
        Me.ContactMessagesContextMenuStrip.Size = New System.Drawing.Size(153, 48)
        '
        'PlayVMToolStripMenuItem
        '
        Me.PlayVMToolStripMenuItem.Image = My.Resources.Resources.speaker_volume
        Me.PlayVMToolStripMenuItem.Name = "PlayVMToolStripMenuItem"
        Me.PlayVMToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PlayVMToolStripMenuItem.Text = "Play Voicemail"
        '
        'AltetoMessageBindingSource
        '
        Me.AltetoMessageBindingSource.DataSource = GetType(IxbeRel.AltetoMessage)
        '
        'contactactivitiesGridView
        '
        Me.contactactivitiesGridView.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.contactactivitiesGridView.Appearance.OddRow.Options.UseBackColor = True
        Me.contactactivitiesGridView.Appearance.Row.Options.UseTextOptions = True
        Me.contactactivitiesGridView.Appearance.Row.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.contactactivitiesGridView.Appearance.Row.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.contactactivitiesGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colmId, Me.colmDate, Me.colmType, Me.colmFrom, Me.colmTo, Me.colmData, Me.colmAudio})
        Me.contactactivitiesGridView.GridControl = Me.ContactActivitiesGridControl
        Me.contactactivitiesGridView.Name = "contactactivitiesGridView"
        Me.contactactivitiesGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.contactactivitiesGridView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.contactactivitiesGridView.OptionsBehavior.AllowIncrementalSearch = True
        Me.contactactivitiesGridView.OptionsBehavior.AutoUpdateTotalSummary = False
        Me.contactactivitiesGridView.OptionsBehavior.Editable = False
        Me.contactactivitiesGridView.OptionsBehavior.ReadOnly = True
        Me.contactactivitiesGridView.OptionsFind.AlwaysVisible = True
        Me.contactactivitiesGridView.OptionsView.EnableAppearanceOddRow = True
        Me.contactactivitiesGridView.OptionsView.RowAutoHeight = True
        Me.contactactivitiesGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colmDate, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colmId
        '
        Me.colmId.FieldName = "mId"
        Me.colmId.Name = "colmId"
        '
        'colmDate
        '
        Me.colmDate.Caption = "Time "
        Me.colmDate.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.colmDate.FieldName = "mDate"
        Me.colmDate.Name = "colmDate"
        Me.colmDate.SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        Me.colmDate.Visible = True
        Me.colmDate.VisibleIndex = 0
        Me.colmDate.Width = 130
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'colmType
        '
        Me.colmType.Caption = "Type"
        Me.colmType.FieldName = "mType"
        Me.colmType.MinWidth = 65
        Me.colmType.Name = "colmType"
        Me.colmType.Visible = True
        Me.colmType.VisibleIndex = 1
        Me.colmType.Width = 90
        '
        'colmFrom
        '
        Me.colmFrom.Caption = "From"
        Me.colmFrom.FieldName = "mFrom"
        Me.colmFrom.MinWidth = 65
        Me.colmFrom.Name = "colmFrom"
        Me.colmFrom.Visible = True
        Me.colmFrom.VisibleIndex = 2
        Me.colmFrom.Width = 90
        '
        'colmTo
        '
        Me.colmTo.Caption = "To"
        Me.colmTo.FieldName = "mTo"
        Me.colmTo.MinWidth = 65
        Me.colmTo.Name = "colmTo"
        Me.colmTo.Visible = True
        Me.colmTo.VisibleIndex = 3
        Me.colmTo.Width = 90
        '
        'colmData
        '
        Me.colmData.AppearanceCell.Options.UseTextOptions = True
        Me.colmData.AppearanceCell.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.colmData.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colmData.Caption = "Message"
        Me.colmData.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colmData.FieldName = "mData"
        Me.colmData.Name = "colmData"
        Me.colmData.OptionsColumn.ReadOnly = True
        Me.colmData.Visible = True
        Me.colmData.VisibleIndex = 4
        Me.colmData.Width = 206
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'colmAudio
        '
        Me.colmAudio.FieldName = "mAudio"
        Me.colmAudio.Name = "colmAudio"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit1.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.RepositoryItemTextEdit1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.RepositoryItemTextEdit1.AppearanceReadOnly.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit1.AppearanceReadOnly.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.RepositoryItemTextEdit1.AppearanceReadOnly.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        Me.RepositoryItemTextEdit1.ReadOnly = True
        '
        'TelephoneNumbersComboBox
        '
        Me.TelephoneNumbersComboBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TelephoneNumbersComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.TelephoneNumbersComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TelephoneNumbersComboBox.Location = New System.Drawing.Point(11, 399)
        Me.TelephoneNumbersComboBox.MaxDropDownItems = 25
        Me.TelephoneNumbersComboBox.Name = "TelephoneNumbersComboBox"
        Me.TelephoneNumbersComboBox.Size = New System.Drawing.Size(237, 21)
        Me.TelephoneNumbersComboBox.Sorted = True
        Me.TelephoneNumbersComboBox.TabIndex = 32
        '
        'altetoDialerAttachOpenFileDialog
        '
        Me.altetoDialerAttachOpenFileDialog.FileName = "OpenFileDialog1"
        '
        'TimerMessageCheckTimer
        '
        Me.TimerMessageCheckTimer.Interval = 1000
        '
        'AltetoDialerWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 576)
        Me.Controls.Add(Me.ContactActivitiesGridControl)
        Me.Controls.Add(Me.CallButton)
        Me.Controls.Add(Me.TextMessageGroupBox)
        Me.Controls.Add(Me.TelephoneNumbersComboBox)
        Me.Controls.Add(Me.TextButton)
        Me.Controls.Add(Me.Button0)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DialerRibbonControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "AltetoDialerWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alteto! Phone"
        CType(Me.DialerRibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DialerBarAndDockingController, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TextMessageGroupBox.ResumeLayout(False)
        Me.TextMessageGroupBox.PerformLayout()
        CType(Me.ContactActivitiesGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContactMessagesContextMenuStrip.ResumeLayout(False)
        CType(Me.AltetoMessageBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.contactactivitiesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DialerRibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents DialerRibbonPage As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents DialerRibbonPageGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents DialerBarAndDockingController As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents CallButton As System.Windows.Forms.Button
    Friend WithEvents TextButton As System.Windows.Forms.Button
    Friend WithEvents AttachFilePhoneButton As System.Windows.Forms.Button
    Friend WithEvents Button0 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextMessageGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TextMessageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ContactActivitiesGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents contactactivitiesGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TelephoneNumbersComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CallContactBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TextContactBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ClearPhoneNumberBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents colmId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmFrom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmTo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmData As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmAudio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RefreshActivitiesBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents AttachmentLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents altetoDialerAttachOpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TimerMessageCheckTimer As System.Windows.Forms.Timer
    Friend WithEvents PauseRefreshBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AltetoMessageBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ContactMessagesContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PlayVMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dialerToolTip As System.Windows.Forms.ToolTip
End Class
