<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AltetoBroadcastsWindow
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
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AltetoBroadcastsWindow))
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BroadcastsGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AltetoScheduleBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BroadcastGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colclamrExecutionTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.colclamrScheduleMessage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.RecipientsCardView = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BandedGridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutView1 = New DevExpress.XtraGrid.Views.Layout.LayoutView()
        Me.LayoutViewColumn1 = New DevExpress.XtraGrid.Columns.LayoutViewColumn()
        Me.layoutViewField_LayoutViewColumn1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewField()
        Me.LayoutViewCard1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BroadcastsBarAndDockingController = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.BroadcastDetailBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.DeleteBroadcastBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.RefreshBroadcastsBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.BroadcastRibbonPage = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.BroadcastRibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRichTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemRichTextEdit()
        Me.RecipientsListBoxControl = New DevExpress.XtraEditors.ListBoxControl()
        Me.AltetoRecipientsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AttachmentsListBoxControl = New DevExpress.XtraEditors.ListBoxControl()
        Me.AltetoAttachmentsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BroadcastDetailXtraTabControl = New DevExpress.XtraTab.XtraTabControl()
        Me.RecipientsXtraTabPage = New DevExpress.XtraTab.XtraTabPage()
        Me.AttachmentsXtraTabPage = New DevExpress.XtraTab.XtraTabPage()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BroadcastsGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AltetoScheduleBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BroadcastGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecipientsCardView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutViewField_LayoutViewColumn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BroadcastsBarAndDockingController, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecipientsListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AltetoRecipientsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AttachmentsListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AltetoAttachmentsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BroadcastDetailXtraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BroadcastDetailXtraTabControl.SuspendLayout()
        Me.RecipientsXtraTabPage.SuspendLayout()
        Me.AttachmentsXtraTabPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn3})
        Me.GridView1.GridControl = Me.BroadcastsGridControl
        Me.GridView1.Name = "GridView1"
        Me.GridView1.VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Recipient "
        Me.GridColumn1.FieldName = "altetoRecipients.altetoContactFullName"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Cell Phone Number"
        Me.GridColumn3.FieldName = "altetoRecipients.altetoCellPhoneNumber"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        '
        'BroadcastsGridControl
        '
        Me.BroadcastsGridControl.AllowRestoreSelectionAndFocusedRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.BroadcastsGridControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BroadcastsGridControl.DataMember = Nothing
        Me.BroadcastsGridControl.DataSource = Me.AltetoScheduleBindingSource
        Me.BroadcastsGridControl.Location = New System.Drawing.Point(12, 152)
        Me.BroadcastsGridControl.LookAndFeel.SkinName = "Black"
        Me.BroadcastsGridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BroadcastsGridControl.MainView = Me.BroadcastGridView
        Me.BroadcastsGridControl.Name = "BroadcastsGridControl"
        Me.BroadcastsGridControl.Size = New System.Drawing.Size(509, 398)
        Me.BroadcastsGridControl.TabIndex = 0
        Me.BroadcastsGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.BroadcastGridView, Me.RecipientsCardView, Me.GridView2, Me.LayoutView1, Me.GridView3, Me.GridView1})
        '
        'AltetoScheduleBindingSource
        '
        Me.AltetoScheduleBindingSource.DataSource = GetType(AltetoSchedule)
        '
        'BroadcastGridView
        '
        Me.BroadcastGridView.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BroadcastGridView.Appearance.OddRow.Options.UseBackColor = True
        Me.BroadcastGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colclamrExecutionTime, Me.colclamrScheduleMessage})
        Me.BroadcastGridView.GridControl = Me.BroadcastsGridControl
        Me.BroadcastGridView.Name = "BroadcastGridView"
        Me.BroadcastGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.BroadcastGridView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.BroadcastGridView.OptionsBehavior.Editable = False
        Me.BroadcastGridView.OptionsBehavior.ReadOnly = True
        Me.BroadcastGridView.OptionsDetail.EnableMasterViewMode = False
        Me.BroadcastGridView.OptionsFind.AlwaysVisible = True
        Me.BroadcastGridView.OptionsView.EnableAppearanceOddRow = True
        Me.BroadcastGridView.OptionsView.RowAutoHeight = True
        Me.BroadcastGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colclamrExecutionTime, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'colclamrExecutionTime
        '
        Me.colclamrExecutionTime.Caption = "Broadcast Time"
        Me.colclamrExecutionTime.ColumnEdit = Me.RepositoryItemDateEdit2
        Me.colclamrExecutionTime.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.colclamrExecutionTime.FieldName = "altetoExecutionTime"
        Me.colclamrExecutionTime.Name = "colclamrExecutionTime"
        Me.colclamrExecutionTime.Visible = True
        Me.colclamrExecutionTime.VisibleIndex = 0
        Me.colclamrExecutionTime.Width = 160
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.DisplayFormat.FormatString = "G"
        Me.RepositoryItemDateEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemDateEdit2.EditFormat.FormatString = "G"
        Me.RepositoryItemDateEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'colclamrScheduleMessage
        '
        Me.colclamrScheduleMessage.Caption = "Message"
        Me.colclamrScheduleMessage.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.colclamrScheduleMessage.FieldName = "altetoScheduleMessage"
        Me.colclamrScheduleMessage.Name = "colclamrScheduleMessage"
        Me.colclamrScheduleMessage.Visible = True
        Me.colclamrScheduleMessage.VisibleIndex = 1
        Me.colclamrScheduleMessage.Width = 352
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'RecipientsCardView
        '
        Me.RecipientsCardView.FocusedCardTopFieldIndex = 0
        Me.RecipientsCardView.GridControl = Me.BroadcastsGridControl
        Me.RecipientsCardView.Name = "RecipientsCardView"
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.BandedGridColumn2})
        Me.GridView2.GridControl = Me.BroadcastsGridControl
        Me.GridView2.Name = "GridView2"
        '
        'BandedGridColumn2
        '
        Me.BandedGridColumn2.Caption = "Recipient Phone"
        Me.BandedGridColumn2.FieldName = "altetoRecipients.altetoCellPhoneNumber"
        Me.BandedGridColumn2.Name = "BandedGridColumn2"
        Me.BandedGridColumn2.Visible = True
        Me.BandedGridColumn2.VisibleIndex = 0
        '
        'LayoutView1
        '
        Me.LayoutView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.LayoutViewColumn() {Me.LayoutViewColumn1})
        Me.LayoutView1.GridControl = Me.BroadcastsGridControl
        Me.LayoutView1.Name = "LayoutView1"
        Me.LayoutView1.TemplateCard = Me.LayoutViewCard1
        '
        'LayoutViewColumn1
        '
        Me.LayoutViewColumn1.Caption = "LayoutViewColumn1"
        Me.LayoutViewColumn1.FieldName = "altetoRecipients"
        Me.LayoutViewColumn1.LayoutViewField = Me.layoutViewField_LayoutViewColumn1
        Me.LayoutViewColumn1.Name = "LayoutViewColumn1"
        '
        'layoutViewField_LayoutViewColumn1
        '
        Me.layoutViewField_LayoutViewColumn1.EditorPreferredWidth = 10
        Me.layoutViewField_LayoutViewColumn1.Location = New System.Drawing.Point(0, 0)
        Me.layoutViewField_LayoutViewColumn1.Name = "layoutViewField_LayoutViewColumn1"
        Me.layoutViewField_LayoutViewColumn1.Size = New System.Drawing.Size(118, 20)
        Me.layoutViewField_LayoutViewColumn1.TextSize = New System.Drawing.Size(100, 13)
        '
        'LayoutViewCard1
        '
        Me.LayoutViewCard1.ExpandButtonLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutViewCard1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layoutViewField_LayoutViewColumn1})
        Me.LayoutViewCard1.Name = "layoutViewTemplateCard"
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.BroadcastsGridControl
        Me.GridView3.Name = "GridView3"
        '
        'BroadcastsBarAndDockingController
        '
        Me.BroadcastsBarAndDockingController.LookAndFeel.SkinName = "Black"
        Me.BroadcastsBarAndDockingController.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BroadcastsBarAndDockingController.PropertiesBar.AllowLinkLighting = False
        '
        'BroadcastDetailBarButtonItem
        '
        Me.BroadcastDetailBarButtonItem.Caption = "Broadcast Detail"
        Me.BroadcastDetailBarButtonItem.Glyph = My.Resources.Resources.icon_048
        Me.BroadcastDetailBarButtonItem.Id = 2
        Me.BroadcastDetailBarButtonItem.Name = "BroadcastDetailBarButtonItem"
        Me.BroadcastDetailBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationButtonText = Nothing
        Me.RibbonControl1.Controller = Me.BroadcastsBarAndDockingController
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.ExpandCollapseItem.Name = ""
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.DeleteBroadcastBarButtonItem, Me.RefreshBroadcastsBarButtonItem})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 9
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.BroadcastRibbonPage})
        Me.RibbonControl1.SelectedPage = Me.BroadcastRibbonPage
        Me.RibbonControl1.Size = New System.Drawing.Size(784, 146)
        '
        'DeleteBroadcastBarButtonItem
        '
        Me.DeleteBroadcastBarButtonItem.Caption = "Cancel Alteto! Broadcast"
        Me.DeleteBroadcastBarButtonItem.Glyph = My.Resources.Resources.cross_circle
        Me.DeleteBroadcastBarButtonItem.Id = 1
        Me.DeleteBroadcastBarButtonItem.Name = "DeleteBroadcastBarButtonItem"
        Me.DeleteBroadcastBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem7.Text = "Cancel Alteto! Broadcast"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Cancel the selected scheduled Alteto to prevent the broadcast from occurring as sch" & _
            "eduled. "
        SuperToolTip4.Items.Add(ToolTipTitleItem7)
        SuperToolTip4.Items.Add(ToolTipItem7)
        Me.DeleteBroadcastBarButtonItem.SuperTip = SuperToolTip4
        '
        'RefreshBroadcastsBarButtonItem
        '
        Me.RefreshBroadcastsBarButtonItem.Caption = "Refresh Broadcasts"
        Me.RefreshBroadcastsBarButtonItem.Glyph = My.Resources.Resources.gnome_view_refresh
        Me.RefreshBroadcastsBarButtonItem.Id = 8
        Me.RefreshBroadcastsBarButtonItem.Name = "RefreshBroadcastsBarButtonItem"
        Me.RefreshBroadcastsBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem8.Text = "Refresh Broadcasts"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Get the latest list of scheduled Clamrs to manage."
        SuperToolTip5.Items.Add(ToolTipTitleItem8)
        SuperToolTip5.Items.Add(ToolTipItem8)
        Me.RefreshBroadcastsBarButtonItem.SuperTip = SuperToolTip5
        '
        'BroadcastRibbonPage
        '
        Me.BroadcastRibbonPage.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.BroadcastRibbonPageGroup})
        Me.BroadcastRibbonPage.Name = "BroadcastRibbonPage"
        Me.BroadcastRibbonPage.Text = "Alteto! 2010"
        '
        'BroadcastRibbonPageGroup
        '
        Me.BroadcastRibbonPageGroup.ItemLinks.Add(Me.RefreshBroadcastsBarButtonItem)
        Me.BroadcastRibbonPageGroup.ItemLinks.Add(Me.DeleteBroadcastBarButtonItem)
        Me.BroadcastRibbonPageGroup.Name = "BroadcastRibbonPageGroup"
        Me.BroadcastRibbonPageGroup.Text = "Manage"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "BarEditItem1"
        Me.BarEditItem1.Edit = Me.RepositoryItemRichTextEdit1
        Me.BarEditItem1.Id = 7
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'RepositoryItemRichTextEdit1
        '
        Me.RepositoryItemRichTextEdit1.Name = "RepositoryItemRichTextEdit1"
        Me.RepositoryItemRichTextEdit1.ShowCaretInReadOnly = False
        '
        'RecipientsListBoxControl
        '
        Me.RecipientsListBoxControl.DataSource = Me.AltetoRecipientsBindingSource
        Me.RecipientsListBoxControl.DisplayMember = "altetoCellPhoneNumber"
        Me.RecipientsListBoxControl.Location = New System.Drawing.Point(3, 3)
        Me.RecipientsListBoxControl.LookAndFeel.SkinName = "Black"
        Me.RecipientsListBoxControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RecipientsListBoxControl.Name = "RecipientsListBoxControl"
        Me.RecipientsListBoxControl.Size = New System.Drawing.Size(233, 366)
        Me.RecipientsListBoxControl.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.RecipientsListBoxControl.TabIndex = 1
        '
        'AltetoRecipientsBindingSource
        '
        Me.AltetoRecipientsBindingSource.DataMember = "altetoRecipients"
        Me.AltetoRecipientsBindingSource.DataSource = Me.AltetoScheduleBindingSource
        '
        'AttachmentsListBoxControl
        '
        Me.AttachmentsListBoxControl.DataSource = Me.AltetoAttachmentsBindingSource
        Me.AttachmentsListBoxControl.DisplayMember = "altetoFileName"
        Me.AttachmentsListBoxControl.Location = New System.Drawing.Point(3, 3)
        Me.AttachmentsListBoxControl.LookAndFeel.SkinName = "Black"
        Me.AttachmentsListBoxControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.AttachmentsListBoxControl.Name = "AttachmentsListBoxControl"
        Me.AttachmentsListBoxControl.Size = New System.Drawing.Size(233, 366)
        Me.AttachmentsListBoxControl.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.AttachmentsListBoxControl.TabIndex = 2
        '
        'AltetoAttachmentsBindingSource
        '
        Me.AltetoAttachmentsBindingSource.DataMember = "altetoAttachments"
        Me.AltetoAttachmentsBindingSource.DataSource = Me.AltetoScheduleBindingSource
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(345, -19)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Attachments"
        '
        'BroadcastDetailXtraTabControl
        '
        Me.BroadcastDetailXtraTabControl.Location = New System.Drawing.Point(527, 152)
        Me.BroadcastDetailXtraTabControl.LookAndFeel.SkinName = "Black"
        Me.BroadcastDetailXtraTabControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BroadcastDetailXtraTabControl.Name = "BroadcastDetailXtraTabControl"
        Me.BroadcastDetailXtraTabControl.SelectedTabPage = Me.RecipientsXtraTabPage
        Me.BroadcastDetailXtraTabControl.Size = New System.Drawing.Size(245, 398)
        Me.BroadcastDetailXtraTabControl.TabIndex = 6
        Me.BroadcastDetailXtraTabControl.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.RecipientsXtraTabPage, Me.AttachmentsXtraTabPage})
        '
        'RecipientsXtraTabPage
        '
        Me.RecipientsXtraTabPage.Controls.Add(Me.RecipientsListBoxControl)
        Me.RecipientsXtraTabPage.Name = "RecipientsXtraTabPage"
        Me.RecipientsXtraTabPage.Size = New System.Drawing.Size(240, 373)
        Me.RecipientsXtraTabPage.Text = "Recipient"
        '
        'AttachmentsXtraTabPage
        '
        Me.AttachmentsXtraTabPage.Controls.Add(Me.AttachmentsListBoxControl)
        Me.AttachmentsXtraTabPage.Name = "AttachmentsXtraTabPage"
        Me.AttachmentsXtraTabPage.Size = New System.Drawing.Size(240, 373)
        Me.AttachmentsXtraTabPage.Text = "Attachments"
        '
        'AltetoBroadcastsWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.BroadcastDetailXtraTabControl)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Controls.Add(Me.BroadcastsGridControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AltetoBroadcastsWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Alteto! Broadcasts"
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BroadcastsGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AltetoScheduleBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BroadcastGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecipientsCardView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutViewField_LayoutViewColumn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BroadcastsBarAndDockingController, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecipientsListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AltetoRecipientsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AttachmentsListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AltetoAttachmentsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BroadcastDetailXtraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BroadcastDetailXtraTabControl.ResumeLayout(False)
        Me.RecipientsXtraTabPage.ResumeLayout(False)
        Me.AttachmentsXtraTabPage.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BroadcastsGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents AltetoScheduleBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BroadcastGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colclamrExecutionTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colclamrScheduleMessage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BroadcastsBarAndDockingController As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents BroadcastDetailBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents DeleteBroadcastBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BroadcastRibbonPage As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents BroadcastRibbonPageGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RecipientsCardView As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BandedGridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents LayoutView1 As DevExpress.XtraGrid.Views.Layout.LayoutView
    Friend WithEvents LayoutViewColumn1 As DevExpress.XtraGrid.Columns.LayoutViewColumn
    Friend WithEvents layoutViewField_LayoutViewColumn1 As DevExpress.XtraGrid.Views.Layout.LayoutViewField
    Friend WithEvents LayoutViewCard1 As DevExpress.XtraGrid.Views.Layout.LayoutViewCard
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRichTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemRichTextEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RecipientsListBoxControl As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents AttachmentsListBoxControl As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents AltetoRecipientsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents AltetoAttachmentsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BroadcastDetailXtraTabControl As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents RecipientsXtraTabPage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents AttachmentsXtraTabPage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents RefreshBroadcastsBarButtonItem As DevExpress.XtraBars.BarButtonItem
End Class
