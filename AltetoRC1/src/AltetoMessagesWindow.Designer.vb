<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AltetoMessagesWindow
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
        Me.components = New System.ComponentModel.Container
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AltetoMessagesWindow))
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.RepositoryItemMemoEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.AltetoCallWindowRibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.RefreshActivitiesBarButtonItem = New DevExpress.XtraBars.BarButtonItem
        Me.ExportActivitiesBarButtonItem = New DevExpress.XtraBars.BarButtonItem
        Me.PlayVoicemailBarButtonItem = New DevExpress.XtraBars.BarButtonItem
        Me.ReturnCallBarButtonItem = New DevExpress.XtraBars.BarButtonItem
        Me.RespondtoTextBarButtonItem = New DevExpress.XtraBars.BarButtonItem
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemMemoEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.PauseRefreshBarButtonItem = New DevExpress.XtraBars.BarButtonItem
        Me.AltetoActivitiesRibbonPage = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.AltetoActivitiesRibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.ActivityRibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.StandardBarAndDockingController = New DevExpress.XtraBars.DefaultBarAndDockingController(Me.components)
        Me.ContactXtraTabControl = New DevExpress.XtraTab.XtraTabControl
        Me.AllActivitiesXtraTabPage = New DevExpress.XtraTab.XtraTabPage
        Me.AllActivitiesGridControl = New DevExpress.XtraGrid.GridControl
        Me.AltetoMessageBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MessageActivitiesGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colmId = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colmDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colmType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colmFrom = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colmTo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colmData = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colmAudio = New DevExpress.XtraGrid.Columns.GridColumn
        Me.TextsXtraTabPage = New DevExpress.XtraTab.XtraTabPage
        Me.TextActivitiesGridControl = New DevExpress.XtraGrid.GridControl
        Me.TextActivityGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemMemoEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PhoneActivitiesXtraTabPage = New DevExpress.XtraTab.XtraTabPage
        Me.PhoneActivitiesGridControl = New DevExpress.XtraGrid.GridControl
        Me.PhoneActivityGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemMemoEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.VoicemailsXtraTabPage = New DevExpress.XtraTab.XtraTabPage
        Me.VoicemailActivitiesGridControl = New DevExpress.XtraGrid.GridControl
        Me.VoicemailsGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.AltetoScheduleBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SelectedMessageDetailGroupBox = New System.Windows.Forms.GroupBox
        Me.createContactButton = New System.Windows.Forms.Button
        Me.contactNameLabel = New System.Windows.Forms.Label
        Me.OpenContactButton = New System.Windows.Forms.Button
        Me.selectedMessageContactLabel = New System.Windows.Forms.Label
        Me.AltetoMessageCheckTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MessagesToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AltetoCallWindowRibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContactXtraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContactXtraTabControl.SuspendLayout()
        Me.AllActivitiesXtraTabPage.SuspendLayout()
        CType(Me.AllActivitiesGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AltetoMessageBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MessageActivitiesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TextsXtraTabPage.SuspendLayout()
        CType(Me.TextActivitiesGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextActivityGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PhoneActivitiesXtraTabPage.SuspendLayout()
        CType(Me.PhoneActivitiesGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhoneActivityGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VoicemailsXtraTabPage.SuspendLayout()
        CType(Me.VoicemailActivitiesGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VoicemailsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AltetoScheduleBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SelectedMessageDetailGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'RepositoryItemMemoEdit4
        '
        Me.RepositoryItemMemoEdit4.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemMemoEdit4.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.RepositoryItemMemoEdit4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.RepositoryItemMemoEdit4.Name = "RepositoryItemMemoEdit4"
        '
        'AltetoCallWindowRibbonControl
        '
        Me.AltetoCallWindowRibbonControl.ApplicationButtonText = Nothing
        '
        '
        '
        Me.AltetoCallWindowRibbonControl.ExpandCollapseItem.Id = 0
        Me.AltetoCallWindowRibbonControl.ExpandCollapseItem.Name = ""
        Me.AltetoCallWindowRibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.AltetoCallWindowRibbonControl.ExpandCollapseItem, Me.RefreshActivitiesBarButtonItem, Me.ExportActivitiesBarButtonItem, Me.PlayVoicemailBarButtonItem, Me.ReturnCallBarButtonItem, Me.RespondtoTextBarButtonItem, Me.BarEditItem1, Me.PauseRefreshBarButtonItem})
        Me.AltetoCallWindowRibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.AltetoCallWindowRibbonControl.MaxItemId = 9
        Me.AltetoCallWindowRibbonControl.Name = "AltetoCallWindowRibbonControl"
        Me.AltetoCallWindowRibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.AltetoActivitiesRibbonPage})
        Me.AltetoCallWindowRibbonControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit5})
        Me.AltetoCallWindowRibbonControl.SelectedPage = Me.AltetoActivitiesRibbonPage
        Me.AltetoCallWindowRibbonControl.Size = New System.Drawing.Size(1008, 146)
        '
        'RefreshActivitiesBarButtonItem
        '
        Me.RefreshActivitiesBarButtonItem.Caption = "Start Active Refresh"
        Me.RefreshActivitiesBarButtonItem.Enabled = False
        Me.RefreshActivitiesBarButtonItem.Glyph = My.Resources.Resources.gnome_view_refresh
        Me.RefreshActivitiesBarButtonItem.Id = 1
        Me.RefreshActivitiesBarButtonItem.Name = "RefreshActivitiesBarButtonItem"
        Me.RefreshActivitiesBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem1.Appearance.Image = My.Resources.Resources.arrow_circle
        ToolTipTitleItem1.Appearance.Options.UseImage = True
        ToolTipTitleItem1.Image = My.Resources.Resources.arrow_circle
        ToolTipTitleItem1.Text = "Start Active Refresh"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Active Refresh in Alteto automatically checks Google Voice for new activities. Act" & _
            "ive Refresh is on by default."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.RefreshActivitiesBarButtonItem.SuperTip = SuperToolTip1
        '
        'ExportActivitiesBarButtonItem
        '
        Me.ExportActivitiesBarButtonItem.Caption = "Export All Activities"
        Me.ExportActivitiesBarButtonItem.Glyph = My.Resources.Resources.arrow
        Me.ExportActivitiesBarButtonItem.Id = 2
        Me.ExportActivitiesBarButtonItem.Name = "ExportActivitiesBarButtonItem"
        Me.ExportActivitiesBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem2.Appearance.Image = My.Resources.Resources.arrow
        ToolTipTitleItem2.Appearance.Options.UseImage = True
        ToolTipTitleItem2.Image = My.Resources.Resources.arrow
        ToolTipTitleItem2.Text = "Export All Activities"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Export all the Google Voice Activities. Save the activities in an Excel 2007/2010" & _
            " spreadsheet for further analysis or archiving."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.ExportActivitiesBarButtonItem.SuperTip = SuperToolTip2
        '
        'PlayVoicemailBarButtonItem
        '
        Me.PlayVoicemailBarButtonItem.Caption = "Play Voicemail"
        Me.PlayVoicemailBarButtonItem.Glyph = My.Resources.Resources.speaker_volume
        Me.PlayVoicemailBarButtonItem.Id = 4
        Me.PlayVoicemailBarButtonItem.Name = "PlayVoicemailBarButtonItem"
        ToolTipTitleItem3.Appearance.Image = My.Resources.Resources.speaker_volume
        ToolTipTitleItem3.Appearance.Options.UseImage = True
        ToolTipTitleItem3.Image = My.Resources.Resources.speaker_volume
        ToolTipTitleItem3.Text = "Play Voicemail"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "If the selected activity is a voicemail, Alteto! 2010 plays the selected voicemail" & _
            "."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.PlayVoicemailBarButtonItem.SuperTip = SuperToolTip3
        '
        'ReturnCallBarButtonItem
        '
        Me.ReturnCallBarButtonItem.Caption = "Respond with Call"
        Me.ReturnCallBarButtonItem.Glyph = My.Resources.Resources.androidsense
        Me.ReturnCallBarButtonItem.Id = 5
        Me.ReturnCallBarButtonItem.Name = "ReturnCallBarButtonItem"
        ToolTipTitleItem4.Text = "Respond with Call"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Initiates a call with the number associated with the selected activity."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.ReturnCallBarButtonItem.SuperTip = SuperToolTip4
        '
        'RespondtoTextBarButtonItem
        '
        Me.RespondtoTextBarButtonItem.Caption = "Respond with Text"
        Me.RespondtoTextBarButtonItem.Glyph = My.Resources.Resources.balloon_ellipsis
        Me.RespondtoTextBarButtonItem.Id = 6
        Me.RespondtoTextBarButtonItem.Name = "RespondtoTextBarButtonItem"
        ToolTipTitleItem5.Text = "Respond with Text"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Initiates a text with the number associated with the selected activity."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.RespondtoTextBarButtonItem.SuperTip = SuperToolTip5
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "BarEditItem1"
        Me.BarEditItem1.Edit = Me.RepositoryItemMemoEdit5
        Me.BarEditItem1.Id = 7
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'RepositoryItemMemoEdit5
        '
        Me.RepositoryItemMemoEdit5.Name = "RepositoryItemMemoEdit5"
        '
        'PauseRefreshBarButtonItem
        '
        Me.PauseRefreshBarButtonItem.Caption = "Pause Active Refresh"
        Me.PauseRefreshBarButtonItem.Glyph = My.Resources.Resources.pause_button
        Me.PauseRefreshBarButtonItem.Id = 8
        Me.PauseRefreshBarButtonItem.Name = "PauseRefreshBarButtonItem"
        Me.PauseRefreshBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem6.Text = "Pause Active Refresh"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Pauses Active Refresh and checking for new messages on Google Voice. Select 'Paus" & _
            "e Active Refresh' to view historical data easily. Re-enable Active Refresh by se" & _
            "lecting 'Start Active Refresh'."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.PauseRefreshBarButtonItem.SuperTip = SuperToolTip6
        '
        'AltetoActivitiesRibbonPage
        '
        Me.AltetoActivitiesRibbonPage.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.AltetoActivitiesRibbonPageGroup, Me.ActivityRibbonPageGroup})
        Me.AltetoActivitiesRibbonPage.Name = "AltetoActivitiesRibbonPage"
        Me.AltetoActivitiesRibbonPage.Text = "Alteto! 2010"
        '
        'AltetoActivitiesRibbonPageGroup
        '
        Me.AltetoActivitiesRibbonPageGroup.ItemLinks.Add(Me.RefreshActivitiesBarButtonItem)
        Me.AltetoActivitiesRibbonPageGroup.ItemLinks.Add(Me.PauseRefreshBarButtonItem)
        Me.AltetoActivitiesRibbonPageGroup.ItemLinks.Add(Me.ExportActivitiesBarButtonItem)
        Me.AltetoActivitiesRibbonPageGroup.Name = "AltetoActivitiesRibbonPageGroup"
        Me.AltetoActivitiesRibbonPageGroup.Text = "Activities"
        '
        'ActivityRibbonPageGroup
        '
        Me.ActivityRibbonPageGroup.ItemLinks.Add(Me.PlayVoicemailBarButtonItem)
        Me.ActivityRibbonPageGroup.ItemLinks.Add(Me.ReturnCallBarButtonItem)
        Me.ActivityRibbonPageGroup.ItemLinks.Add(Me.RespondtoTextBarButtonItem)
        Me.ActivityRibbonPageGroup.Name = "ActivityRibbonPageGroup"
        Me.ActivityRibbonPageGroup.Text = "Activity"
        '
        'StandardBarAndDockingController
        '
        Me.StandardBarAndDockingController.Controller.LookAndFeel.SkinName = "Black"
        Me.StandardBarAndDockingController.Controller.LookAndFeel.UseDefaultLookAndFeel = False
        '
        'ContactXtraTabControl
        '
        Me.ContactXtraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ContactXtraTabControl.Location = New System.Drawing.Point(12, 201)
        Me.ContactXtraTabControl.LookAndFeel.SkinName = "Blue"
        Me.ContactXtraTabControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ContactXtraTabControl.Name = "ContactXtraTabControl"
        Me.ContactXtraTabControl.SelectedTabPage = Me.AllActivitiesXtraTabPage
        Me.ContactXtraTabControl.Size = New System.Drawing.Size(984, 517)
        Me.ContactXtraTabControl.TabIndex = 2
        Me.ContactXtraTabControl.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.AllActivitiesXtraTabPage, Me.TextsXtraTabPage, Me.PhoneActivitiesXtraTabPage, Me.VoicemailsXtraTabPage})
        '
        'AllActivitiesXtraTabPage
        '
        Me.AllActivitiesXtraTabPage.Controls.Add(Me.AllActivitiesGridControl)
        Me.AllActivitiesXtraTabPage.Name = "AllActivitiesXtraTabPage"
        Me.AllActivitiesXtraTabPage.Size = New System.Drawing.Size(979, 492)
        Me.AllActivitiesXtraTabPage.Text = "All Activities"
        '
        'AllActivitiesGridControl
        '
        Me.AllActivitiesGridControl.AllowRestoreSelectionAndFocusedRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.AllActivitiesGridControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.AllActivitiesGridControl.DataSource = Me.AltetoMessageBindingSource
        Me.AllActivitiesGridControl.Location = New System.Drawing.Point(3, 3)
        Me.AllActivitiesGridControl.LookAndFeel.SkinName = "Black"
        Me.AllActivitiesGridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.AllActivitiesGridControl.MainView = Me.MessageActivitiesGridView
        Me.AllActivitiesGridControl.MenuManager = Me.AltetoCallWindowRibbonControl
        Me.AllActivitiesGridControl.Name = "AllActivitiesGridControl"
        Me.AllActivitiesGridControl.Size = New System.Drawing.Size(973, 486)
        Me.AllActivitiesGridControl.TabIndex = 0
        Me.AllActivitiesGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MessageActivitiesGridView})
        '
        'AltetoMessageBindingSource
        '
        Me.AltetoMessageBindingSource.DataSource = GetType(Global.IxbeRel.AltetoMessage)
        '
        'MessageActivitiesGridView
        '
        Me.MessageActivitiesGridView.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.MessageActivitiesGridView.Appearance.OddRow.Options.UseBackColor = True
        Me.MessageActivitiesGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colmId, Me.colmDate, Me.colmType, Me.colmFrom, Me.colmTo, Me.colmData, Me.colmAudio})
        Me.MessageActivitiesGridView.GridControl = Me.AllActivitiesGridControl
        Me.MessageActivitiesGridView.Name = "MessageActivitiesGridView"
        Me.MessageActivitiesGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.MessageActivitiesGridView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.MessageActivitiesGridView.OptionsBehavior.AllowIncrementalSearch = True
        Me.MessageActivitiesGridView.OptionsBehavior.AutoUpdateTotalSummary = False
        Me.MessageActivitiesGridView.OptionsBehavior.Editable = False
        Me.MessageActivitiesGridView.OptionsBehavior.ReadOnly = True
        Me.MessageActivitiesGridView.OptionsFind.AlwaysVisible = True
        Me.MessageActivitiesGridView.OptionsView.EnableAppearanceOddRow = True
        Me.MessageActivitiesGridView.OptionsView.RowAutoHeight = True
        Me.MessageActivitiesGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colmDate, DevExpress.Data.ColumnSortOrder.Descending)})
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
        'colmType
        '
        Me.colmType.Caption = "Type"
        Me.colmType.FieldName = "mType"
        Me.colmType.Name = "colmType"
        Me.colmType.Visible = True
        Me.colmType.VisibleIndex = 1
        Me.colmType.Width = 90
        '
        'colmFrom
        '
        Me.colmFrom.Caption = "From"
        Me.colmFrom.FieldName = "mFrom"
        Me.colmFrom.Name = "colmFrom"
        Me.colmFrom.Visible = True
        Me.colmFrom.VisibleIndex = 2
        Me.colmFrom.Width = 90
        '
        'colmTo
        '
        Me.colmTo.Caption = "To"
        Me.colmTo.FieldName = "mTo"
        Me.colmTo.Name = "colmTo"
        Me.colmTo.Visible = True
        Me.colmTo.VisibleIndex = 3
        Me.colmTo.Width = 90
        '
        'colmData
        '
        Me.colmData.Caption = "Message"
        Me.colmData.ColumnEdit = Me.RepositoryItemMemoEdit4
        Me.colmData.FieldName = "mData"
        Me.colmData.Name = "colmData"
        Me.colmData.Visible = True
        Me.colmData.VisibleIndex = 4
        Me.colmData.Width = 551
        '
        'colmAudio
        '
        Me.colmAudio.FieldName = "mAudio"
        Me.colmAudio.Name = "colmAudio"
        '
        'TextsXtraTabPage
        '
        Me.TextsXtraTabPage.Controls.Add(Me.TextActivitiesGridControl)
        Me.TextsXtraTabPage.Name = "TextsXtraTabPage"
        Me.TextsXtraTabPage.Size = New System.Drawing.Size(979, 492)
        Me.TextsXtraTabPage.Text = "Texts"
        '
        'TextActivitiesGridControl
        '
        Me.TextActivitiesGridControl.AllowRestoreSelectionAndFocusedRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.TextActivitiesGridControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TextActivitiesGridControl.DataSource = Me.AltetoMessageBindingSource
        Me.TextActivitiesGridControl.Location = New System.Drawing.Point(3, 3)
        Me.TextActivitiesGridControl.LookAndFeel.SkinName = "Black"
        Me.TextActivitiesGridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TextActivitiesGridControl.MainView = Me.TextActivityGridView
        Me.TextActivitiesGridControl.MenuManager = Me.AltetoCallWindowRibbonControl
        Me.TextActivitiesGridControl.Name = "TextActivitiesGridControl"
        Me.TextActivitiesGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit2, Me.RepositoryItemMemoEdit3})
        Me.TextActivitiesGridControl.Size = New System.Drawing.Size(973, 486)
        Me.TextActivitiesGridControl.TabIndex = 0
        Me.TextActivitiesGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.TextActivityGridView})
        '
        'TextActivityGridView
        '
        Me.TextActivityGridView.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextActivityGridView.Appearance.OddRow.Options.UseBackColor = True
        Me.TextActivityGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7})
        Me.TextActivityGridView.GridControl = Me.TextActivitiesGridControl
        Me.TextActivityGridView.Name = "TextActivityGridView"
        Me.TextActivityGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.TextActivityGridView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.TextActivityGridView.OptionsBehavior.AllowIncrementalSearch = True
        Me.TextActivityGridView.OptionsBehavior.AutoUpdateTotalSummary = False
        Me.TextActivityGridView.OptionsBehavior.Editable = False
        Me.TextActivityGridView.OptionsBehavior.ReadOnly = True
        Me.TextActivityGridView.OptionsFind.AlwaysVisible = True
        Me.TextActivityGridView.OptionsView.EnableAppearanceOddRow = True
        Me.TextActivityGridView.OptionsView.RowAutoHeight = True
        Me.TextActivityGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn2, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'GridColumn1
        '
        Me.GridColumn1.FieldName = "mId"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Time "
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemDateEdit2
        Me.GridColumn2.FieldName = "mDate"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 130
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Type"
        Me.GridColumn3.FieldName = "mType"
        Me.GridColumn3.Name = "GridColumn3"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "From"
        Me.GridColumn4.FieldName = "mFrom"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 1
        Me.GridColumn4.Width = 87
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "To"
        Me.GridColumn5.FieldName = "mTo"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 2
        Me.GridColumn5.Width = 87
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Message"
        Me.GridColumn6.ColumnEdit = Me.RepositoryItemMemoEdit3
        Me.GridColumn6.FieldName = "mData"
        Me.GridColumn6.MinWidth = 500
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        Me.GridColumn6.Width = 647
        '
        'RepositoryItemMemoEdit3
        '
        Me.RepositoryItemMemoEdit3.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemMemoEdit3.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.RepositoryItemMemoEdit3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.RepositoryItemMemoEdit3.Name = "RepositoryItemMemoEdit3"
        Me.RepositoryItemMemoEdit3.ReadOnly = True
        '
        'GridColumn7
        '
        Me.GridColumn7.FieldName = "mAudio"
        Me.GridColumn7.Name = "GridColumn7"
        '
        'PhoneActivitiesXtraTabPage
        '
        Me.PhoneActivitiesXtraTabPage.Controls.Add(Me.PhoneActivitiesGridControl)
        Me.PhoneActivitiesXtraTabPage.Name = "PhoneActivitiesXtraTabPage"
        Me.PhoneActivitiesXtraTabPage.Size = New System.Drawing.Size(979, 492)
        Me.PhoneActivitiesXtraTabPage.Text = "Phone Activites"
        '
        'PhoneActivitiesGridControl
        '
        Me.PhoneActivitiesGridControl.AllowRestoreSelectionAndFocusedRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.PhoneActivitiesGridControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PhoneActivitiesGridControl.DataSource = Me.AltetoMessageBindingSource
        Me.PhoneActivitiesGridControl.Location = New System.Drawing.Point(3, 3)
        Me.PhoneActivitiesGridControl.LookAndFeel.SkinName = "Black"
        Me.PhoneActivitiesGridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PhoneActivitiesGridControl.MainView = Me.PhoneActivityGridView
        Me.PhoneActivitiesGridControl.MenuManager = Me.AltetoCallWindowRibbonControl
        Me.PhoneActivitiesGridControl.Name = "PhoneActivitiesGridControl"
        Me.PhoneActivitiesGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit3, Me.RepositoryItemMemoEdit2})
        Me.PhoneActivitiesGridControl.Size = New System.Drawing.Size(973, 486)
        Me.PhoneActivitiesGridControl.TabIndex = 0
        Me.PhoneActivitiesGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.PhoneActivityGridView})
        '
        'PhoneActivityGridView
        '
        Me.PhoneActivityGridView.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PhoneActivityGridView.Appearance.OddRow.Options.UseBackColor = True
        Me.PhoneActivityGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14})
        Me.PhoneActivityGridView.GridControl = Me.PhoneActivitiesGridControl
        Me.PhoneActivityGridView.Name = "PhoneActivityGridView"
        Me.PhoneActivityGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.PhoneActivityGridView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.PhoneActivityGridView.OptionsBehavior.AllowIncrementalSearch = True
        Me.PhoneActivityGridView.OptionsBehavior.AutoUpdateTotalSummary = False
        Me.PhoneActivityGridView.OptionsBehavior.Editable = False
        Me.PhoneActivityGridView.OptionsBehavior.ReadOnly = True
        Me.PhoneActivityGridView.OptionsFind.AlwaysVisible = True
        Me.PhoneActivityGridView.OptionsView.EnableAppearanceOddRow = True
        Me.PhoneActivityGridView.OptionsView.RowAutoHeight = True
        Me.PhoneActivityGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn9, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'GridColumn8
        '
        Me.GridColumn8.FieldName = "mId"
        Me.GridColumn8.Name = "GridColumn8"
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Time "
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemDateEdit3
        Me.GridColumn9.FieldName = "mDate"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 0
        Me.GridColumn9.Width = 130
        '
        'RepositoryItemDateEdit3
        '
        Me.RepositoryItemDateEdit3.AutoHeight = False
        Me.RepositoryItemDateEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit3.Name = "RepositoryItemDateEdit3"
        Me.RepositoryItemDateEdit3.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Type"
        Me.GridColumn10.FieldName = "mType"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 1
        Me.GridColumn10.Width = 90
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "From"
        Me.GridColumn11.FieldName = "mFrom"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 2
        Me.GridColumn11.Width = 90
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "To"
        Me.GridColumn12.FieldName = "mTo"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 3
        Me.GridColumn12.Width = 641
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Message"
        Me.GridColumn13.ColumnEdit = Me.RepositoryItemMemoEdit2
        Me.GridColumn13.FieldName = "mData"
        Me.GridColumn13.Name = "GridColumn13"
        '
        'RepositoryItemMemoEdit2
        '
        Me.RepositoryItemMemoEdit2.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemMemoEdit2.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.RepositoryItemMemoEdit2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.RepositoryItemMemoEdit2.Name = "RepositoryItemMemoEdit2"
        Me.RepositoryItemMemoEdit2.ReadOnly = True
        '
        'GridColumn14
        '
        Me.GridColumn14.FieldName = "mAudio"
        Me.GridColumn14.Name = "GridColumn14"
        '
        'VoicemailsXtraTabPage
        '
        Me.VoicemailsXtraTabPage.Controls.Add(Me.VoicemailActivitiesGridControl)
        Me.VoicemailsXtraTabPage.Name = "VoicemailsXtraTabPage"
        Me.VoicemailsXtraTabPage.Size = New System.Drawing.Size(979, 492)
        Me.VoicemailsXtraTabPage.Text = "Voicemails"
        '
        'VoicemailActivitiesGridControl
        '
        Me.VoicemailActivitiesGridControl.AllowRestoreSelectionAndFocusedRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.VoicemailActivitiesGridControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.VoicemailActivitiesGridControl.DataSource = Me.AltetoMessageBindingSource
        Me.VoicemailActivitiesGridControl.Location = New System.Drawing.Point(3, 3)
        Me.VoicemailActivitiesGridControl.LookAndFeel.SkinName = "Black"
        Me.VoicemailActivitiesGridControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.VoicemailActivitiesGridControl.MainView = Me.VoicemailsGridView
        Me.VoicemailActivitiesGridControl.MenuManager = Me.AltetoCallWindowRibbonControl
        Me.VoicemailActivitiesGridControl.Name = "VoicemailActivitiesGridControl"
        Me.VoicemailActivitiesGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit4, Me.RepositoryItemMemoEdit1})
        Me.VoicemailActivitiesGridControl.Size = New System.Drawing.Size(973, 486)
        Me.VoicemailActivitiesGridControl.TabIndex = 0
        Me.VoicemailActivitiesGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.VoicemailsGridView})
        '
        'VoicemailsGridView
        '
        Me.VoicemailsGridView.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VoicemailsGridView.Appearance.OddRow.Options.UseBackColor = True
        Me.VoicemailsGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21})
        Me.VoicemailsGridView.GridControl = Me.VoicemailActivitiesGridControl
        Me.VoicemailsGridView.Name = "VoicemailsGridView"
        Me.VoicemailsGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.VoicemailsGridView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.VoicemailsGridView.OptionsBehavior.AllowIncrementalSearch = True
        Me.VoicemailsGridView.OptionsBehavior.AutoUpdateTotalSummary = False
        Me.VoicemailsGridView.OptionsBehavior.Editable = False
        Me.VoicemailsGridView.OptionsBehavior.ReadOnly = True
        Me.VoicemailsGridView.OptionsFind.AlwaysVisible = True
        Me.VoicemailsGridView.OptionsView.EnableAppearanceOddRow = True
        Me.VoicemailsGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn16, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'GridColumn15
        '
        Me.GridColumn15.FieldName = "mId"
        Me.GridColumn15.Name = "GridColumn15"
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Time "
        Me.GridColumn16.ColumnEdit = Me.RepositoryItemDateEdit4
        Me.GridColumn16.FieldName = "mDate"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 0
        Me.GridColumn16.Width = 130
        '
        'RepositoryItemDateEdit4
        '
        Me.RepositoryItemDateEdit4.AutoHeight = False
        Me.RepositoryItemDateEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit4.Name = "RepositoryItemDateEdit4"
        Me.RepositoryItemDateEdit4.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Type"
        Me.GridColumn17.FieldName = "mType"
        Me.GridColumn17.Name = "GridColumn17"
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "From"
        Me.GridColumn18.FieldName = "mFrom"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 1
        Me.GridColumn18.Width = 90
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "To"
        Me.GridColumn19.FieldName = "mTo"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 2
        Me.GridColumn19.Width = 731
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Message"
        Me.GridColumn20.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.GridColumn20.FieldName = "mData"
        Me.GridColumn20.Name = "GridColumn20"
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemMemoEdit1.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        Me.RepositoryItemMemoEdit1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        Me.RepositoryItemMemoEdit1.ReadOnly = True
        '
        'GridColumn21
        '
        Me.GridColumn21.FieldName = "mAudio"
        Me.GridColumn21.Name = "GridColumn21"
        '
        'AltetoScheduleBindingSource
        '
        Me.AltetoScheduleBindingSource.DataSource = GetType(AltetoSchedule)
        '
        'SelectedMessageDetailGroupBox
        '
        Me.SelectedMessageDetailGroupBox.Controls.Add(Me.createContactButton)
        Me.SelectedMessageDetailGroupBox.Controls.Add(Me.contactNameLabel)
        Me.SelectedMessageDetailGroupBox.Controls.Add(Me.OpenContactButton)
        Me.SelectedMessageDetailGroupBox.Controls.Add(Me.selectedMessageContactLabel)
        Me.SelectedMessageDetailGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectedMessageDetailGroupBox.Location = New System.Drawing.Point(12, 152)
        Me.SelectedMessageDetailGroupBox.Name = "SelectedMessageDetailGroupBox"
        Me.SelectedMessageDetailGroupBox.Size = New System.Drawing.Size(984, 43)
        Me.SelectedMessageDetailGroupBox.TabIndex = 4
        Me.SelectedMessageDetailGroupBox.TabStop = False
        Me.SelectedMessageDetailGroupBox.Text = "Contact Information"
        '
        'createContactButton
        '
        Me.createContactButton.Enabled = False
        Me.createContactButton.Image = My.Resources.Resources.user_add
        Me.createContactButton.Location = New System.Drawing.Point(762, 14)
        Me.createContactButton.Name = "createContactButton"
        Me.createContactButton.Size = New System.Drawing.Size(104, 23)
        Me.createContactButton.TabIndex = 3
        Me.createContactButton.Text = "Create Contact "
        Me.createContactButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.MessagesToolTip.SetToolTip(Me.createContactButton, "Initiates the creation of a Contact Card in Outlook for the unknown number associa" & _
                "ted with the selected activity.")
        Me.createContactButton.UseVisualStyleBackColor = True
        '
        'contactNameLabel
        '
        Me.contactNameLabel.AutoSize = True
        Me.contactNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contactNameLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.contactNameLabel.Location = New System.Drawing.Point(150, 19)
        Me.contactNameLabel.Name = "contactNameLabel"
        Me.contactNameLabel.Size = New System.Drawing.Size(93, 13)
        Me.contactNameLabel.TabIndex = 2
        Me.contactNameLabel.Text = "Unknown Contact"
        Me.contactNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OpenContactButton
        '
        Me.OpenContactButton.Image = My.Resources.Resources.user
        Me.OpenContactButton.Location = New System.Drawing.Point(872, 14)
        Me.OpenContactButton.Name = "OpenContactButton"
        Me.OpenContactButton.Size = New System.Drawing.Size(106, 23)
        Me.OpenContactButton.TabIndex = 1
        Me.OpenContactButton.Text = "Open Contact"
        Me.OpenContactButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.MessagesToolTip.SetToolTip(Me.OpenContactButton, "Alteto detects if the number associated with the selected activity belongs to a con" & _
                "tact in Outlook. If so, this opens the associated Contact Card.")
        Me.OpenContactButton.UseVisualStyleBackColor = True
        '
        'selectedMessageContactLabel
        '
        Me.selectedMessageContactLabel.AutoSize = True
        Me.selectedMessageContactLabel.ForeColor = System.Drawing.Color.Black
        Me.selectedMessageContactLabel.Location = New System.Drawing.Point(6, 19)
        Me.selectedMessageContactLabel.Name = "selectedMessageContactLabel"
        Me.selectedMessageContactLabel.Size = New System.Drawing.Size(129, 13)
        Me.selectedMessageContactLabel.TabIndex = 0
        Me.selectedMessageContactLabel.Text = "Selected Activity Contact:"
        Me.selectedMessageContactLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AltetoMessageCheckTimer
        '
        Me.AltetoMessageCheckTimer.Interval = 1000
        '
        'AltetoMessagesWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.SelectedMessageDetailGroupBox)
        Me.Controls.Add(Me.ContactXtraTabControl)
        Me.Controls.Add(Me.AltetoCallWindowRibbonControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "AltetoMessagesWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alteto Activities"
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AltetoCallWindowRibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContactXtraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContactXtraTabControl.ResumeLayout(False)
        Me.AllActivitiesXtraTabPage.ResumeLayout(False)
        CType(Me.AllActivitiesGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AltetoMessageBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MessageActivitiesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TextsXtraTabPage.ResumeLayout(False)
        CType(Me.TextActivitiesGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextActivityGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PhoneActivitiesXtraTabPage.ResumeLayout(False)
        CType(Me.PhoneActivitiesGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhoneActivityGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VoicemailsXtraTabPage.ResumeLayout(False)
        CType(Me.VoicemailActivitiesGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VoicemailsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AltetoScheduleBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SelectedMessageDetailGroupBox.ResumeLayout(False)
        Me.SelectedMessageDetailGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AltetoCallWindowRibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents AltetoActivitiesRibbonPage As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents AltetoActivitiesRibbonPageGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents StandardBarAndDockingController As DevExpress.XtraBars.DefaultBarAndDockingController
    Friend WithEvents ContactXtraTabControl As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents AllActivitiesXtraTabPage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents AllActivitiesGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents MessageActivitiesGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents VoicemailsXtraTabPage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents VoicemailActivitiesGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents VoicemailsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TextsXtraTabPage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TextActivitiesGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents TextActivityGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PhoneActivitiesXtraTabPage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PhoneActivitiesGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents PhoneActivityGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RefreshActivitiesBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ExportActivitiesBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AltetoMessageBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlayVoicemailBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ReturnCallBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RespondtoTextBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ActivityRibbonPageGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents colmId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmFrom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmTo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmData As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmAudio As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemMemoEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents SelectedMessageDetailGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents contactNameLabel As System.Windows.Forms.Label
    Friend WithEvents OpenContactButton As System.Windows.Forms.Button
    Friend WithEvents selectedMessageContactLabel As System.Windows.Forms.Label
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemMemoEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents AltetoMessageCheckTimer As System.Windows.Forms.Timer
    Friend WithEvents createContactButton As System.Windows.Forms.Button
    Friend WithEvents PauseRefreshBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AltetoScheduleBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MessagesToolTip As System.Windows.Forms.ToolTip
End Class
