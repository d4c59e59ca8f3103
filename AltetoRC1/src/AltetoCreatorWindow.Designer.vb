<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AltetoCreatorWindow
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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AltetoCreatorWindow))
        Dim RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.AltetoCreatorRibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.StandardBarAndDockingController = New DevExpress.XtraBars.DefaultBarAndDockingController(Me.components)
        Me.AltetoNowBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.AddRecipientsBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.RemoveRecipientsBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ClearAllSettingsBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.AltetoDayBarEditItem = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.AltetoTimeBarEditItem = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        Me.ScheduleAltetoBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.AltetoCreatorRibbonPage = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.CreateAAltetoRibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.scheduleAltetoRibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.AltetoBroadCastRecipsGroupBox = New System.Windows.Forms.GroupBox()
        Me.AltetoBroadCastRecipGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AltetoContactBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AltetoBroadCastRecipGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colclamrContactFullName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colclamrReceiveCallbackNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colclamrCellPhoneNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colclamrEmailAddress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AltetoBroadcastMsgGroupBox = New System.Windows.Forms.GroupBox()
        Me.altetoSMSCharCountLabel = New System.Windows.Forms.Label()
        Me.smsAltetoTextBox = New System.Windows.Forms.TextBox()
        Me.AltetoBroadcastMsgCounterLabel = New System.Windows.Forms.Label()
        Me.AttachmentsGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AltetoAttachmentBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AttachmentsGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colclamrFileName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colclamrFileLocation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AttachmentsGroupBox = New System.Windows.Forms.GroupBox()
        Me.AddAttachmentButton = New System.Windows.Forms.Button()
        Me.RemoveAttachmentButton = New System.Windows.Forms.Button()
        Me.altetoAttachOpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.BroadcastToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SendConferenceInviteCheckBox = New System.Windows.Forms.CheckBox()
        CType(Me.AltetoCreatorRibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AltetoBroadCastRecipsGroupBox.SuspendLayout()
        CType(Me.AltetoBroadCastRecipGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AltetoContactBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AltetoBroadCastRecipGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AltetoBroadcastMsgGroupBox.SuspendLayout()
        CType(Me.AttachmentsGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AltetoAttachmentBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AttachmentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AttachmentsGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'AltetoCreatorRibbonControl
        '
        Me.AltetoCreatorRibbonControl.ApplicationButtonText = Nothing
        Me.AltetoCreatorRibbonControl.Controller = Me.StandardBarAndDockingController.Controller
        Me.AltetoCreatorRibbonControl.ExpandCollapseItem.Id = 0
        Me.AltetoCreatorRibbonControl.ExpandCollapseItem.Name = ""
        Me.AltetoCreatorRibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.AltetoCreatorRibbonControl.ExpandCollapseItem, Me.AltetoNowBarButtonItem, Me.AddRecipientsBarButtonItem, Me.RemoveRecipientsBarButtonItem, Me.ClearAllSettingsBarButtonItem, Me.AltetoDayBarEditItem, Me.AltetoTimeBarEditItem, Me.ScheduleAltetoBarButtonItem})
        Me.AltetoCreatorRibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.AltetoCreatorRibbonControl.MaxItemId = 12
        Me.AltetoCreatorRibbonControl.Name = "AltetoCreatorRibbonControl"
        Me.AltetoCreatorRibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.AltetoCreatorRibbonPage})
        Me.AltetoCreatorRibbonControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.RepositoryItemCheckEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemTimeEdit1})
        Me.AltetoCreatorRibbonControl.SelectedPage = Me.AltetoCreatorRibbonPage
        Me.AltetoCreatorRibbonControl.Size = New System.Drawing.Size(1008, 146)
        '
        'StandardBarAndDockingController
        '
        Me.StandardBarAndDockingController.Controller.LookAndFeel.SkinName = "Black"
        Me.StandardBarAndDockingController.Controller.LookAndFeel.UseDefaultLookAndFeel = False
        '
        'AltetoNowBarButtonItem
        '
        Me.AltetoNowBarButtonItem.Caption = "Broadcast Alteto!"
        Me.AltetoNowBarButtonItem.Glyph = My.Resources.Resources.icon_048
        Me.AltetoNowBarButtonItem.Id = 1
        Me.AltetoNowBarButtonItem.Name = "AltetoNowBarButtonItem"
        Me.AltetoNowBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem1.Text = "Broadcast Alteto!"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Sends the text message, a shortened URL to attached files, and a flash conferenc" & _
            "e invite to selected recipients with a mobile number."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem2)
        Me.AltetoNowBarButtonItem.SuperTip = SuperToolTip1
        '
        'AddRecipientsBarButtonItem
        '
        Me.AddRecipientsBarButtonItem.Caption = "Add Recipient(s)"
        Me.AddRecipientsBarButtonItem.Glyph = My.Resources.Resources.user_add
        Me.AddRecipientsBarButtonItem.Id = 2
        Me.AddRecipientsBarButtonItem.Name = "AddRecipientsBarButtonItem"
        '
        'RemoveRecipientsBarButtonItem
        '
        Me.RemoveRecipientsBarButtonItem.Caption = "Remove Recipient(s)"
        Me.RemoveRecipientsBarButtonItem.Enabled = False
        Me.RemoveRecipientsBarButtonItem.Glyph = My.Resources.Resources.user_delete
        Me.RemoveRecipientsBarButtonItem.Id = 3
        Me.RemoveRecipientsBarButtonItem.Name = "RemoveRecipientsBarButtonItem"
        '
        'ClearAllSettingsBarButtonItem
        '
        Me.ClearAllSettingsBarButtonItem.Caption = "Clear Broadcast Values"
        Me.ClearAllSettingsBarButtonItem.Glyph = My.Resources.Resources.cross_circle
        Me.ClearAllSettingsBarButtonItem.Id = 4
        Me.ClearAllSettingsBarButtonItem.Name = "ClearAllSettingsBarButtonItem"
        '
        'AltetoDayBarEditItem
        '
        Me.AltetoDayBarEditItem.Caption = "Alteto! Broadcast Date"
        Me.AltetoDayBarEditItem.Edit = Me.RepositoryItemDateEdit2
        Me.AltetoDayBarEditItem.Enabled = False
        Me.AltetoDayBarEditItem.Glyph = My.Resources.Resources.calendar_day
        Me.AltetoDayBarEditItem.Id = 8
        Me.AltetoDayBarEditItem.Name = "AltetoDayBarEditItem"
        Me.AltetoDayBarEditItem.Width = 125
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'AltetoTimeBarEditItem
        '
        Me.AltetoTimeBarEditItem.Caption = "Alteto! Broadcast Time"
        Me.AltetoTimeBarEditItem.Edit = Me.RepositoryItemTimeEdit1
        Me.AltetoTimeBarEditItem.Enabled = False
        Me.AltetoTimeBarEditItem.Glyph = My.Resources.Resources.clock
        Me.AltetoTimeBarEditItem.Id = 9
        Me.AltetoTimeBarEditItem.Name = "AltetoTimeBarEditItem"
        Me.AltetoTimeBarEditItem.Width = 125
        '
        'RepositoryItemTimeEdit1
        '
        Me.RepositoryItemTimeEdit1.AutoHeight = False
        Me.RepositoryItemTimeEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemTimeEdit1.Name = "RepositoryItemTimeEdit1"
        '
        'ScheduleAltetoBarButtonItem
        '
        Me.ScheduleAltetoBarButtonItem.Caption = "Schedule Alteto! Broadcast"
        Me.ScheduleAltetoBarButtonItem.Glyph = My.Resources.Resources.clock
        Me.ScheduleAltetoBarButtonItem.Id = 10
        Me.ScheduleAltetoBarButtonItem.Name = "ScheduleAltetoBarButtonItem"
        Me.ScheduleAltetoBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem2.Text = "Schedule Alteto! Broadcast"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = resources.GetString("ToolTipItem4.Text")
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem3)
        Me.ScheduleAltetoBarButtonItem.SuperTip = SuperToolTip2
        '
        'AltetoCreatorRibbonPage
        '
        Me.AltetoCreatorRibbonPage.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CreateAAltetoRibbonPageGroup, Me.scheduleAltetoRibbonPageGroup})
        Me.AltetoCreatorRibbonPage.Name = "AltetoCreatorRibbonPage"
        Me.AltetoCreatorRibbonPage.Text = "Alteto! 2010"
        '
        'CreateAAltetoRibbonPageGroup
        '
        Me.CreateAAltetoRibbonPageGroup.ItemLinks.Add(Me.AltetoNowBarButtonItem)
        Me.CreateAAltetoRibbonPageGroup.ItemLinks.Add(Me.ScheduleAltetoBarButtonItem)
        Me.CreateAAltetoRibbonPageGroup.ItemLinks.Add(Me.AddRecipientsBarButtonItem)
        Me.CreateAAltetoRibbonPageGroup.ItemLinks.Add(Me.RemoveRecipientsBarButtonItem)
        Me.CreateAAltetoRibbonPageGroup.ItemLinks.Add(Me.ClearAllSettingsBarButtonItem)
        Me.CreateAAltetoRibbonPageGroup.Name = "CreateAAltetoRibbonPageGroup"
        Me.CreateAAltetoRibbonPageGroup.Text = "Alteto! "
        '
        'scheduleAltetoRibbonPageGroup
        '
        Me.scheduleAltetoRibbonPageGroup.ItemLinks.Add(Me.AltetoDayBarEditItem)
        Me.scheduleAltetoRibbonPageGroup.ItemLinks.Add(Me.AltetoTimeBarEditItem)
        Me.scheduleAltetoRibbonPageGroup.Name = "scheduleAltetoRibbonPageGroup"
        Me.scheduleAltetoRibbonPageGroup.Text = "Schedule Alteto!"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'AltetoBroadCastRecipsGroupBox
        '
        Me.AltetoBroadCastRecipsGroupBox.Controls.Add(Me.AltetoBroadCastRecipGridControl)
        Me.AltetoBroadCastRecipsGroupBox.Location = New System.Drawing.Point(417, 152)
        Me.AltetoBroadCastRecipsGroupBox.Name = "AltetoBroadCastRecipsGroupBox"
        Me.AltetoBroadCastRecipsGroupBox.Size = New System.Drawing.Size(579, 566)
        Me.AltetoBroadCastRecipsGroupBox.TabIndex = 1
        Me.AltetoBroadCastRecipsGroupBox.TabStop = False
        Me.AltetoBroadCastRecipsGroupBox.Text = "Alteto! Broadcast Recipients"
        '
        'AltetoBroadCastRecipGridControl
        '
        Me.AltetoBroadCastRecipGridControl.DataSource = Me.AltetoContactBindingSource
        Me.AltetoBroadCastRecipGridControl.Location = New System.Drawing.Point(6, 19)
        Me.AltetoBroadCastRecipGridControl.LookAndFeel.SkinName = "Black"
        Me.AltetoBroadCastRecipGridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.AltetoBroadCastRecipGridControl.MainView = Me.AltetoBroadCastRecipGridView
        Me.AltetoBroadCastRecipGridControl.MenuManager = Me.AltetoCreatorRibbonControl
        Me.AltetoBroadCastRecipGridControl.Name = "AltetoBroadCastRecipGridControl"
        Me.AltetoBroadCastRecipGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit2})
        Me.AltetoBroadCastRecipGridControl.Size = New System.Drawing.Size(567, 541)
        Me.AltetoBroadCastRecipGridControl.TabIndex = 0
        Me.AltetoBroadCastRecipGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.AltetoBroadCastRecipGridView})
        '
        'AltetoContactBindingSource
        '
        Me.AltetoContactBindingSource.DataSource = GetType(AltetoContact)
        '
        'AltetoBroadCastRecipGridView
        '
        Me.AltetoBroadCastRecipGridView.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.AltetoBroadCastRecipGridView.Appearance.OddRow.Options.UseBackColor = True
        Me.AltetoBroadCastRecipGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colclamrContactFullName, Me.colclamrReceiveCallbackNumber, Me.colclamrCellPhoneNumber, Me.colclamrEmailAddress})
        Me.AltetoBroadCastRecipGridView.GridControl = Me.AltetoBroadCastRecipGridControl
        Me.AltetoBroadCastRecipGridView.Name = "AltetoBroadCastRecipGridView"
        Me.AltetoBroadCastRecipGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.AltetoBroadCastRecipGridView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.AltetoBroadCastRecipGridView.OptionsBehavior.Editable = False
        Me.AltetoBroadCastRecipGridView.OptionsBehavior.ReadOnly = True
        Me.AltetoBroadCastRecipGridView.OptionsFind.AlwaysVisible = True
        Me.AltetoBroadCastRecipGridView.OptionsSelection.MultiSelect = True
        Me.AltetoBroadCastRecipGridView.OptionsView.EnableAppearanceOddRow = True
        Me.AltetoBroadCastRecipGridView.OptionsView.RowAutoHeight = True
        '
        'colclamrContactFullName
        '
        Me.colclamrContactFullName.Caption = "Recipient"
        Me.colclamrContactFullName.ColumnEdit = Me.RepositoryItemMemoEdit2
        Me.colclamrContactFullName.FieldName = "altetoContactFullName"
        Me.colclamrContactFullName.Name = "colclamrContactFullName"
        Me.colclamrContactFullName.Visible = True
        Me.colclamrContactFullName.VisibleIndex = 0
        '
        'RepositoryItemMemoEdit2
        '
        Me.RepositoryItemMemoEdit2.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemMemoEdit2.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.RepositoryItemMemoEdit2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.RepositoryItemMemoEdit2.Name = "RepositoryItemMemoEdit2"
        Me.RepositoryItemMemoEdit2.ReadOnly = True
        '
        'colclamrReceiveCallbackNumber
        '
        Me.colclamrReceiveCallbackNumber.ColumnEdit = Me.RepositoryItemMemoEdit2
        Me.colclamrReceiveCallbackNumber.FieldName = "altetoReceiveCallbackNumber"
        Me.colclamrReceiveCallbackNumber.Name = "colclamrReceiveCallbackNumber"
        '
        'colclamrCellPhoneNumber
        '
        Me.colclamrCellPhoneNumber.Caption = "Mobile"
        Me.colclamrCellPhoneNumber.ColumnEdit = Me.RepositoryItemMemoEdit2
        Me.colclamrCellPhoneNumber.FieldName = "altetoCellPhoneNumber"
        Me.colclamrCellPhoneNumber.Name = "colclamrCellPhoneNumber"
        Me.colclamrCellPhoneNumber.Visible = True
        Me.colclamrCellPhoneNumber.VisibleIndex = 1
        '
        'colclamrEmailAddress
        '
        Me.colclamrEmailAddress.Caption = "Email"
        Me.colclamrEmailAddress.ColumnEdit = Me.RepositoryItemMemoEdit2
        Me.colclamrEmailAddress.FieldName = "altetoEmailAddress"
        Me.colclamrEmailAddress.Name = "colclamrEmailAddress"
        Me.colclamrEmailAddress.Visible = True
        Me.colclamrEmailAddress.VisibleIndex = 2
        '
        'AltetoBroadcastMsgGroupBox
        '
        Me.AltetoBroadcastMsgGroupBox.Controls.Add(Me.SendConferenceInviteCheckBox)
        Me.AltetoBroadcastMsgGroupBox.Controls.Add(Me.altetoSMSCharCountLabel)
        Me.AltetoBroadcastMsgGroupBox.Controls.Add(Me.smsAltetoTextBox)
        Me.AltetoBroadcastMsgGroupBox.Controls.Add(Me.AltetoBroadcastMsgCounterLabel)
        Me.AltetoBroadcastMsgGroupBox.Location = New System.Drawing.Point(12, 152)
        Me.AltetoBroadcastMsgGroupBox.Name = "AltetoBroadcastMsgGroupBox"
        Me.AltetoBroadcastMsgGroupBox.Size = New System.Drawing.Size(402, 150)
        Me.AltetoBroadcastMsgGroupBox.TabIndex = 2
        Me.AltetoBroadcastMsgGroupBox.TabStop = False
        Me.AltetoBroadcastMsgGroupBox.Text = "Alteto! Broadcast Message"
        '
        'altetoSMSCharCountLabel
        '
        Me.altetoSMSCharCountLabel.AutoSize = True
        Me.altetoSMSCharCountLabel.Location = New System.Drawing.Point(318, 131)
        Me.altetoSMSCharCountLabel.Margin = New System.Windows.Forms.Padding(3)
        Me.altetoSMSCharCountLabel.Name = "altetoSMSCharCountLabel"
        Me.altetoSMSCharCountLabel.Size = New System.Drawing.Size(66, 13)
        Me.altetoSMSCharCountLabel.TabIndex = 3
        Me.altetoSMSCharCountLabel.Text = "0 characters"
        Me.altetoSMSCharCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'smsAltetoTextBox
        '
        Me.smsAltetoTextBox.AcceptsReturn = True
        Me.smsAltetoTextBox.Location = New System.Drawing.Point(6, 19)
        Me.smsAltetoTextBox.Multiline = True
        Me.smsAltetoTextBox.Name = "smsAltetoTextBox"
        Me.smsAltetoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.smsAltetoTextBox.Size = New System.Drawing.Size(390, 102)
        Me.smsAltetoTextBox.TabIndex = 0
        '
        'AltetoBroadcastMsgCounterLabel
        '
        Me.AltetoBroadcastMsgCounterLabel.AutoSize = True
        Me.AltetoBroadcastMsgCounterLabel.Location = New System.Drawing.Point(498, 16)
        Me.AltetoBroadcastMsgCounterLabel.Name = "AltetoBroadcastMsgCounterLabel"
        Me.AltetoBroadcastMsgCounterLabel.Size = New System.Drawing.Size(102, 13)
        Me.AltetoBroadcastMsgCounterLabel.TabIndex = 2
        Me.AltetoBroadcastMsgCounterLabel.Text = "0 of 160 characters "
        '
        'AttachmentsGridControl
        '
        Me.AttachmentsGridControl.DataSource = Me.AltetoAttachmentBindingSource
        Me.AttachmentsGridControl.Location = New System.Drawing.Point(6, 48)
        Me.AttachmentsGridControl.LookAndFeel.SkinName = "Black"
        Me.AttachmentsGridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.AttachmentsGridControl.MainView = Me.AttachmentsGridView
        Me.AttachmentsGridControl.MenuManager = Me.AltetoCreatorRibbonControl
        Me.AttachmentsGridControl.Name = "AttachmentsGridControl"
        Me.AttachmentsGridControl.Size = New System.Drawing.Size(390, 356)
        Me.AttachmentsGridControl.TabIndex = 3
        Me.AttachmentsGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.AttachmentsGridView})
        '
        'AltetoAttachmentBindingSource
        '
        Me.AltetoAttachmentBindingSource.DataSource = GetType(AltetoAttachment)
        '
        'AttachmentsGridView
        '
        Me.AttachmentsGridView.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.AttachmentsGridView.Appearance.OddRow.Options.UseBackColor = True
        Me.AttachmentsGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colclamrFileName, Me.colclamrFileLocation})
        Me.AttachmentsGridView.GridControl = Me.AttachmentsGridControl
        Me.AttachmentsGridView.Name = "AttachmentsGridView"
        Me.AttachmentsGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.AttachmentsGridView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.AttachmentsGridView.OptionsBehavior.Editable = False
        Me.AttachmentsGridView.OptionsBehavior.ReadOnly = True
        Me.AttachmentsGridView.OptionsFind.AlwaysVisible = True
        Me.AttachmentsGridView.OptionsSelection.MultiSelect = True
        Me.AttachmentsGridView.OptionsView.EnableAppearanceOddRow = True
        Me.AttachmentsGridView.OptionsView.RowAutoHeight = True
        '
        'colclamrFileName
        '
        Me.colclamrFileName.Caption = "File"
        RepositoryItemMemoEdit1.Appearance.Options.UseTextOptions = True
        RepositoryItemMemoEdit1.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        RepositoryItemMemoEdit1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        RepositoryItemMemoEdit1.ReadOnly = True
        Me.colclamrFileName.ColumnEdit = RepositoryItemMemoEdit1
        Me.colclamrFileName.FieldName = "altetoFileName"
        Me.colclamrFileName.Name = "colclamrFileName"
        Me.colclamrFileName.Visible = True
        Me.colclamrFileName.VisibleIndex = 0
        '
        'colclamrFileLocation
        '
        Me.colclamrFileLocation.Caption = "Location"
        Me.colclamrFileLocation.ColumnEdit = RepositoryItemMemoEdit1
        Me.colclamrFileLocation.FieldName = "altetoFileLocation"
        Me.colclamrFileLocation.Name = "colclamrFileLocation"
        Me.colclamrFileLocation.Visible = True
        Me.colclamrFileLocation.VisibleIndex = 1
        '
        'AttachmentsGroupBox
        '
        Me.AttachmentsGroupBox.Controls.Add(Me.AddAttachmentButton)
        Me.AttachmentsGroupBox.Controls.Add(Me.RemoveAttachmentButton)
        Me.AttachmentsGroupBox.Controls.Add(Me.AttachmentsGridControl)
        Me.AttachmentsGroupBox.Location = New System.Drawing.Point(12, 308)
        Me.AttachmentsGroupBox.Name = "AttachmentsGroupBox"
        Me.AttachmentsGroupBox.Size = New System.Drawing.Size(402, 410)
        Me.AttachmentsGroupBox.TabIndex = 5
        Me.AttachmentsGroupBox.TabStop = False
        Me.AttachmentsGroupBox.Text = "Alteto! Broadcast Attachments"
        '
        'AddAttachmentButton
        '
        Me.AddAttachmentButton.Image = My.Resources.Resources.paper_clip
        Me.AddAttachmentButton.Location = New System.Drawing.Point(240, 19)
        Me.AddAttachmentButton.Name = "AddAttachmentButton"
        Me.AddAttachmentButton.Size = New System.Drawing.Size(75, 23)
        Me.AddAttachmentButton.TabIndex = 5
        Me.AddAttachmentButton.Text = "Attach"
        Me.AddAttachmentButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BroadcastToolTip.SetToolTip(Me.AddAttachmentButton, "Select and attach files that will be uploaded by Alteto! 2010 and presented to bro" & _
                "adcast recipients.")
        Me.AddAttachmentButton.UseVisualStyleBackColor = True
        '
        'RemoveAttachmentButton
        '
        Me.RemoveAttachmentButton.Enabled = False
        Me.RemoveAttachmentButton.Image = My.Resources.Resources.delete
        Me.RemoveAttachmentButton.Location = New System.Drawing.Point(321, 19)
        Me.RemoveAttachmentButton.Name = "RemoveAttachmentButton"
        Me.RemoveAttachmentButton.Size = New System.Drawing.Size(75, 23)
        Me.RemoveAttachmentButton.TabIndex = 4
        Me.RemoveAttachmentButton.Text = "Remove"
        Me.RemoveAttachmentButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RemoveAttachmentButton.UseVisualStyleBackColor = True
        '
        'altetoAttachOpenFileDialog
        '
        Me.altetoAttachOpenFileDialog.FileName = "OpenFileDialog1"
        Me.altetoAttachOpenFileDialog.Multiselect = True
        Me.altetoAttachOpenFileDialog.Title = "Select a Alteto! Broadcast Attachment"
        '
        'SendConferenceInviteCheckBox
        '
        Me.SendConferenceInviteCheckBox.AutoSize = True
        Me.SendConferenceInviteCheckBox.Checked = True
        Me.SendConferenceInviteCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SendConferenceInviteCheckBox.Location = New System.Drawing.Point(6, 127)
        Me.SendConferenceInviteCheckBox.Name = "SendConferenceInviteCheckBox"
        Me.SendConferenceInviteCheckBox.Size = New System.Drawing.Size(161, 17)
        Me.SendConferenceInviteCheckBox.TabIndex = 4
        Me.SendConferenceInviteCheckBox.Text = "Send flash conference invite"
        Me.BroadcastToolTip.SetToolTip(Me.SendConferenceInviteCheckBox, "If checked, sends a flash conference invite as part of broadcast. ")
        Me.SendConferenceInviteCheckBox.UseVisualStyleBackColor = True
        '
        'AltetoCreatorWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.AttachmentsGroupBox)
        Me.Controls.Add(Me.AltetoBroadcastMsgGroupBox)
        Me.Controls.Add(Me.AltetoBroadCastRecipsGroupBox)
        Me.Controls.Add(Me.AltetoCreatorRibbonControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AltetoCreatorWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create A Alteto! Broadcast"
        CType(Me.AltetoCreatorRibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AltetoBroadCastRecipsGroupBox.ResumeLayout(False)
        CType(Me.AltetoBroadCastRecipGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AltetoContactBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AltetoBroadCastRecipGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AltetoBroadcastMsgGroupBox.ResumeLayout(False)
        Me.AltetoBroadcastMsgGroupBox.PerformLayout()
        CType(Me.AttachmentsGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AltetoAttachmentBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AttachmentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AttachmentsGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AltetoCreatorRibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents AltetoCreatorRibbonPage As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents CreateAAltetoRibbonPageGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents StandardBarAndDockingController As DevExpress.XtraBars.DefaultBarAndDockingController
    Friend WithEvents AltetoBroadCastRecipsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents AltetoBroadCastRecipGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents AltetoBroadCastRecipGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents AltetoBroadcastMsgGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents AltetoBroadcastMsgCounterLabel As System.Windows.Forms.Label
    Friend WithEvents smsAltetoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AttachmentsGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents AttachmentsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents AttachmentsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents AddAttachmentButton As System.Windows.Forms.Button
    Friend WithEvents RemoveAttachmentButton As System.Windows.Forms.Button
    Friend WithEvents AltetoContactBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colclamrContactFullName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colclamrReceiveCallbackNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colclamrCellPhoneNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colclamrEmailAddress As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AltetoAttachmentBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colclamrFileName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colclamrFileLocation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AltetoNowBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AddRecipientsBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RemoveRecipientsBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ClearAllSettingsBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents altetoSMSCharCountLabel As System.Windows.Forms.Label
    Friend WithEvents altetoAttachOpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RepositoryItemMemoEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents scheduleAltetoRibbonPageGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents AltetoDayBarEditItem As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents AltetoTimeBarEditItem As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTimeEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit
    Friend WithEvents ScheduleAltetoBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BroadcastToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents SendConferenceInviteCheckBox As System.Windows.Forms.CheckBox

End Class
