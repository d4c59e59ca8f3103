<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AltetoOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AltetoOptions))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.RegistrationGroupBox = New System.Windows.Forms.GroupBox
        Me.RegistrationTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.UpdateAccountInfoButton = New System.Windows.Forms.Button
        Me.UpdateGVCheckBox = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GoogleVoiceUsernameLabel = New System.Windows.Forms.Label
        Me.GVPasswordMaskedTextBox = New System.Windows.Forms.MaskedTextBox
        Me.GVUsernameTextBox = New System.Windows.Forms.TextBox
        Me.AltetoOptionsRibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.OptionsBarAndDockingController = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.StartTrialBarButtonItem = New DevExpress.XtraBars.BarButtonItem
        Me.RegisterBarButtonItem = New DevExpress.XtraBars.BarButtonItem
        Me.TestGVLoginBarButtonItem = New DevExpress.XtraBars.BarButtonItem
        Me.MaxRetrievalBarEditItem = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.purchaseAltetoBarButtonItem = New DevExpress.XtraBars.BarButtonItem
        Me.OptionsRibbonPage = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.OptionsRibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.GoogleVoiceGroupBox = New System.Windows.Forms.GroupBox
        Me.earliestretrievaldateLabel = New System.Windows.Forms.Label
        Me.earliestRetrievalDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.GVNumberTextBox = New System.Windows.Forms.TextBox
        Me.GVConfigCheckBox = New System.Windows.Forms.CheckBox
        Me.UpdateGVInfoButton = New System.Windows.Forms.Button
        Me.ForwardingNumberComboBox = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SetupToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.RegistrationGroupBox.SuspendLayout()
        CType(Me.AltetoOptionsRibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptionsBarAndDockingController, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GoogleVoiceGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'RegistrationGroupBox
        '
        Me.RegistrationGroupBox.Controls.Add(Me.RegistrationTextBox)
        Me.RegistrationGroupBox.Controls.Add(Me.Label4)
        Me.RegistrationGroupBox.Controls.Add(Me.UpdateAccountInfoButton)
        Me.RegistrationGroupBox.Controls.Add(Me.UpdateGVCheckBox)
        Me.RegistrationGroupBox.Controls.Add(Me.Label2)
        Me.RegistrationGroupBox.Controls.Add(Me.GoogleVoiceUsernameLabel)
        Me.RegistrationGroupBox.Controls.Add(Me.GVPasswordMaskedTextBox)
        Me.RegistrationGroupBox.Controls.Add(Me.GVUsernameTextBox)
        Me.RegistrationGroupBox.Location = New System.Drawing.Point(12, 152)
        Me.RegistrationGroupBox.Name = "RegistrationGroupBox"
        Me.RegistrationGroupBox.Size = New System.Drawing.Size(632, 97)
        Me.RegistrationGroupBox.TabIndex = 0
        Me.RegistrationGroupBox.TabStop = False
        Me.RegistrationGroupBox.Text = "Trial and Registration Information"
        '
        'RegistrationTextBox
        '
        Me.RegistrationTextBox.Enabled = False
        Me.RegistrationTextBox.Location = New System.Drawing.Point(189, 70)
        Me.RegistrationTextBox.Name = "RegistrationTextBox"
        Me.RegistrationTextBox.Size = New System.Drawing.Size(225, 20)
        Me.RegistrationTextBox.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 73)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Alteto! Registration Key:"
        '
        'UpdateAccountInfoButton
        '
        Me.UpdateAccountInfoButton.Enabled = False
        Me.UpdateAccountInfoButton.Image = CType(resources.GetObject("UpdateAccountInfoButton.Image"), System.Drawing.Image)
        Me.UpdateAccountInfoButton.Location = New System.Drawing.Point(551, 63)
        Me.UpdateAccountInfoButton.Name = "UpdateAccountInfoButton"
        Me.UpdateAccountInfoButton.Size = New System.Drawing.Size(75, 23)
        Me.UpdateAccountInfoButton.TabIndex = 5
        Me.UpdateAccountInfoButton.Text = "Save"
        Me.UpdateAccountInfoButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SetupToolTip.SetToolTip(Me.UpdateAccountInfoButton, "Click to save changes made to the GV Account info controls to the left.")
        Me.UpdateAccountInfoButton.UseVisualStyleBackColor = True
        '
        'UpdateGVCheckBox
        '
        Me.UpdateGVCheckBox.AutoSize = True
        Me.UpdateGVCheckBox.Location = New System.Drawing.Point(438, 31)
        Me.UpdateGVCheckBox.Name = "UpdateGVCheckBox"
        Me.UpdateGVCheckBox.Size = New System.Drawing.Size(144, 17)
        Me.UpdateGVCheckBox.TabIndex = 4
        Me.UpdateGVCheckBox.Text = "#1: Update GV Account "
        Me.SetupToolTip.SetToolTip(Me.UpdateGVCheckBox, "Step #1 of Alteto setup: Click to edit Google Account information to the left.")
        Me.UpdateGVCheckBox.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 48)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Google Voice Password:"
        '
        'GoogleVoiceUsernameLabel
        '
        Me.GoogleVoiceUsernameLabel.AutoSize = True
        Me.GoogleVoiceUsernameLabel.Location = New System.Drawing.Point(9, 22)
        Me.GoogleVoiceUsernameLabel.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.GoogleVoiceUsernameLabel.Name = "GoogleVoiceUsernameLabel"
        Me.GoogleVoiceUsernameLabel.Size = New System.Drawing.Size(125, 13)
        Me.GoogleVoiceUsernameLabel.TabIndex = 2
        Me.GoogleVoiceUsernameLabel.Text = "Google Voice Username:"
        '
        'GVPasswordMaskedTextBox
        '
        Me.GVPasswordMaskedTextBox.Enabled = False
        Me.GVPasswordMaskedTextBox.Location = New System.Drawing.Point(189, 45)
        Me.GVPasswordMaskedTextBox.Name = "GVPasswordMaskedTextBox"
        Me.GVPasswordMaskedTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.GVPasswordMaskedTextBox.Size = New System.Drawing.Size(225, 20)
        Me.GVPasswordMaskedTextBox.TabIndex = 1
        Me.SetupToolTip.SetToolTip(Me.GVPasswordMaskedTextBox, "Enter your Google Voice password. To edit here, check the 'Update GV Account Info" & _
                "' checkbox.")
        '
        'GVUsernameTextBox
        '
        Me.GVUsernameTextBox.Enabled = False
        Me.GVUsernameTextBox.Location = New System.Drawing.Point(189, 19)
        Me.GVUsernameTextBox.Name = "GVUsernameTextBox"
        Me.GVUsernameTextBox.Size = New System.Drawing.Size(225, 20)
        Me.GVUsernameTextBox.TabIndex = 0
        Me.SetupToolTip.SetToolTip(Me.GVUsernameTextBox, "Enter your Google Voice username. To edit here, check the 'Update GV Account Info" & _
                "' checkbox.")
        '
        'AltetoOptionsRibbonControl
        '
        Me.AltetoOptionsRibbonControl.ApplicationButtonText = Nothing
        Me.AltetoOptionsRibbonControl.Controller = Me.OptionsBarAndDockingController
        '
        '
        '
        Me.AltetoOptionsRibbonControl.ExpandCollapseItem.Id = 0
        Me.AltetoOptionsRibbonControl.ExpandCollapseItem.Name = ""
        Me.AltetoOptionsRibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.AltetoOptionsRibbonControl.ExpandCollapseItem, Me.StartTrialBarButtonItem, Me.RegisterBarButtonItem, Me.TestGVLoginBarButtonItem, Me.MaxRetrievalBarEditItem, Me.purchaseAltetoBarButtonItem})
        Me.AltetoOptionsRibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.AltetoOptionsRibbonControl.MaxItemId = 9
        Me.AltetoOptionsRibbonControl.Name = "AltetoOptionsRibbonControl"
        Me.AltetoOptionsRibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.OptionsRibbonPage})
        Me.AltetoOptionsRibbonControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1})
        Me.AltetoOptionsRibbonControl.SelectedPage = Me.OptionsRibbonPage
        Me.AltetoOptionsRibbonControl.Size = New System.Drawing.Size(656, 146)
        '
        'OptionsBarAndDockingController
        '
        Me.OptionsBarAndDockingController.LookAndFeel.SkinName = "Black"
        Me.OptionsBarAndDockingController.LookAndFeel.UseDefaultLookAndFeel = False
        Me.OptionsBarAndDockingController.PropertiesBar.AllowLinkLighting = False
        '
        'StartTrialBarButtonItem
        '
        Me.StartTrialBarButtonItem.Caption = "#3: Start Alteto! 2010 Trial"
        Me.StartTrialBarButtonItem.Enabled = False
        Me.StartTrialBarButtonItem.Glyph = CType(resources.GetObject("StartTrialBarButtonItem.Glyph"), System.Drawing.Image)
        Me.StartTrialBarButtonItem.Id = 1
        Me.StartTrialBarButtonItem.Name = "StartTrialBarButtonItem"
        Me.StartTrialBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem1.Appearance.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Appearance.Options.UseImage = True
        ToolTipTitleItem1.Image = CType(resources.GetObject("ToolTipTitleItem1.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "Start Alteto! 2010 Trial"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Registers the Alteto! user in the Alteto user database and enables usage of the sof" & _
            "tware and services. This is a required step in order to utilize Alteto."
        ToolTipTitleItem2.LeftIndent = 6
        ToolTipTitleItem2.Text = "Step #3 of Alteto! 2010 v2.0 setup"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.Items.Add(ToolTipTitleItem2)
        Me.StartTrialBarButtonItem.SuperTip = SuperToolTip1
        '
        'RegisterBarButtonItem
        '
        Me.RegisterBarButtonItem.Caption = "#4: Register Alteto! 2010 Key"
        Me.RegisterBarButtonItem.Enabled = False
        Me.RegisterBarButtonItem.Glyph = CType(resources.GetObject("RegisterBarButtonItem.Glyph"), System.Drawing.Image)
        Me.RegisterBarButtonItem.Id = 2
        Me.RegisterBarButtonItem.Name = "RegisterBarButtonItem"
        Me.RegisterBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem3.Appearance.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem3.Appearance.Options.UseImage = True
        ToolTipTitleItem3.Image = CType(resources.GetObject("ToolTipTitleItem3.Image"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "Register Alteto! 2010 Key"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Enter registration key below in the field 'Alteto! Registration Key:' and then sel" & _
            "ect Register. This starts the user's 1-year subscription to Alteto."
        ToolTipTitleItem4.LeftIndent = 6
        ToolTipTitleItem4.Text = "Step #4 of Alteto! 2010 v2.0 setup"
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.Items.Add(ToolTipTitleItem4)
        Me.RegisterBarButtonItem.SuperTip = SuperToolTip2
        '
        'TestGVLoginBarButtonItem
        '
        Me.TestGVLoginBarButtonItem.Caption = "#2: Test Google Voice Login"
        Me.TestGVLoginBarButtonItem.Enabled = False
        Me.TestGVLoginBarButtonItem.Glyph = CType(resources.GetObject("TestGVLoginBarButtonItem.Glyph"), System.Drawing.Image)
        Me.TestGVLoginBarButtonItem.Id = 3
        Me.TestGVLoginBarButtonItem.Name = "TestGVLoginBarButtonItem"
        Me.TestGVLoginBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem5.Appearance.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem5.Appearance.Options.UseImage = True
        ToolTipTitleItem5.Image = CType(resources.GetObject("ToolTipTitleItem5.Image"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "Test Google Voice Login"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Enter your Google Voice and Google Password information below and then run this te" & _
            "st. This is a required test to start your trial of Alteto! 2010."
        ToolTipTitleItem6.LeftIndent = 6
        ToolTipTitleItem6.Text = "Step #2 of Alteto! 2010 v2.0 setup"
        SuperToolTip3.Items.Add(ToolTipTitleItem5)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.Items.Add(ToolTipTitleItem6)
        Me.TestGVLoginBarButtonItem.SuperTip = SuperToolTip3
        '
        'MaxRetrievalBarEditItem
        '
        Me.MaxRetrievalBarEditItem.Caption = " GV Activity Retrieval Date Limit:"
        Me.MaxRetrievalBarEditItem.Edit = Me.RepositoryItemDateEdit1
        Me.MaxRetrievalBarEditItem.Id = 4
        Me.MaxRetrievalBarEditItem.Name = "MaxRetrievalBarEditItem"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'purchaseAltetoBarButtonItem
        '
        Me.purchaseAltetoBarButtonItem.Caption = "Purchase Alteto! 2010"
        Me.purchaseAltetoBarButtonItem.Glyph = Global.AltetoRC1.My.Resources.Resources.shopping_cart
        Me.purchaseAltetoBarButtonItem.Id = 7
        Me.purchaseAltetoBarButtonItem.Name = "purchaseAltetoBarButtonItem"
        Me.purchaseAltetoBarButtonItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem7.Text = "Purchase Alteto! 2010"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Navigates user directly to the Alteto! website 'Purchase' page. User must visit th" & _
            "is page to purchase and obtain the registration key to register Alteto! 2010."
        SuperToolTip4.Items.Add(ToolTipTitleItem7)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.purchaseAltetoBarButtonItem.SuperTip = SuperToolTip4
        '
        'OptionsRibbonPage
        '
        Me.OptionsRibbonPage.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.OptionsRibbonPageGroup})
        Me.OptionsRibbonPage.Name = "OptionsRibbonPage"
        Me.OptionsRibbonPage.Text = "Alteto! 2010"
        '
        'OptionsRibbonPageGroup
        '
        Me.OptionsRibbonPageGroup.ItemLinks.Add(Me.TestGVLoginBarButtonItem)
        Me.OptionsRibbonPageGroup.ItemLinks.Add(Me.StartTrialBarButtonItem)
        Me.OptionsRibbonPageGroup.ItemLinks.Add(Me.RegisterBarButtonItem)
        Me.OptionsRibbonPageGroup.ItemLinks.Add(Me.purchaseAltetoBarButtonItem)
        Me.OptionsRibbonPageGroup.Name = "OptionsRibbonPageGroup"
        Me.OptionsRibbonPageGroup.Text = "Manage Alteto! 2010"
        '
        'GoogleVoiceGroupBox
        '
        Me.GoogleVoiceGroupBox.Controls.Add(Me.earliestretrievaldateLabel)
        Me.GoogleVoiceGroupBox.Controls.Add(Me.earliestRetrievalDateTimePicker)
        Me.GoogleVoiceGroupBox.Controls.Add(Me.GVNumberTextBox)
        Me.GoogleVoiceGroupBox.Controls.Add(Me.GVConfigCheckBox)
        Me.GoogleVoiceGroupBox.Controls.Add(Me.UpdateGVInfoButton)
        Me.GoogleVoiceGroupBox.Controls.Add(Me.ForwardingNumberComboBox)
        Me.GoogleVoiceGroupBox.Controls.Add(Me.Label1)
        Me.GoogleVoiceGroupBox.Controls.Add(Me.Label3)
        Me.GoogleVoiceGroupBox.Location = New System.Drawing.Point(12, 255)
        Me.GoogleVoiceGroupBox.Name = "GoogleVoiceGroupBox"
        Me.GoogleVoiceGroupBox.Size = New System.Drawing.Size(632, 109)
        Me.GoogleVoiceGroupBox.TabIndex = 4
        Me.GoogleVoiceGroupBox.TabStop = False
        Me.GoogleVoiceGroupBox.Text = "Google Voice Information"
        '
        'earliestretrievaldateLabel
        '
        Me.earliestretrievaldateLabel.AutoSize = True
        Me.earliestretrievaldateLabel.Location = New System.Drawing.Point(9, 87)
        Me.earliestretrievaldateLabel.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.earliestretrievaldateLabel.Name = "earliestretrievaldateLabel"
        Me.earliestretrievaldateLabel.Size = New System.Drawing.Size(115, 13)
        Me.earliestretrievaldateLabel.TabIndex = 9
        Me.earliestretrievaldateLabel.Text = "Earliest Retrieval Date:"
        '
        'earliestRetrievalDateTimePicker
        '
        Me.earliestRetrievalDateTimePicker.Enabled = False
        Me.earliestRetrievalDateTimePicker.Location = New System.Drawing.Point(189, 81)
        Me.earliestRetrievalDateTimePicker.Name = "earliestRetrievalDateTimePicker"
        Me.earliestRetrievalDateTimePicker.Size = New System.Drawing.Size(225, 20)
        Me.earliestRetrievalDateTimePicker.TabIndex = 8
        Me.SetupToolTip.SetToolTip(Me.earliestRetrievalDateTimePicker, "Set the date of the earliest activities in Google Voice  to be retrieved.")
        '
        'GVNumberTextBox
        '
        Me.GVNumberTextBox.Location = New System.Drawing.Point(189, 55)
        Me.GVNumberTextBox.Name = "GVNumberTextBox"
        Me.GVNumberTextBox.ReadOnly = True
        Me.GVNumberTextBox.Size = New System.Drawing.Size(225, 20)
        Me.GVNumberTextBox.TabIndex = 7
        '
        'GVConfigCheckBox
        '
        Me.GVConfigCheckBox.AutoSize = True
        Me.GVConfigCheckBox.Location = New System.Drawing.Point(438, 30)
        Me.GVConfigCheckBox.Name = "GVConfigCheckBox"
        Me.GVConfigCheckBox.Size = New System.Drawing.Size(131, 17)
        Me.GVConfigCheckBox.TabIndex = 6
        Me.GVConfigCheckBox.Text = "#5: Update GV Config"
        Me.SetupToolTip.SetToolTip(Me.GVConfigCheckBox, "Click to edit Google configuration information to the left (e.g. changing your cal" & _
                "lback number).")
        Me.GVConfigCheckBox.UseVisualStyleBackColor = True
        '
        'UpdateGVInfoButton
        '
        Me.UpdateGVInfoButton.Enabled = False
        Me.UpdateGVInfoButton.Image = CType(resources.GetObject("UpdateGVInfoButton.Image"), System.Drawing.Image)
        Me.UpdateGVInfoButton.Location = New System.Drawing.Point(551, 77)
        Me.UpdateGVInfoButton.Name = "UpdateGVInfoButton"
        Me.UpdateGVInfoButton.Size = New System.Drawing.Size(75, 23)
        Me.UpdateGVInfoButton.TabIndex = 6
        Me.UpdateGVInfoButton.Text = "Save"
        Me.UpdateGVInfoButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SetupToolTip.SetToolTip(Me.UpdateGVInfoButton, "Click to save changes made to the GV Config info controls to the left.")
        Me.UpdateGVInfoButton.UseVisualStyleBackColor = True
        '
        'ForwardingNumberComboBox
        '
        Me.ForwardingNumberComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ForwardingNumberComboBox.Enabled = False
        Me.ForwardingNumberComboBox.FormattingEnabled = True
        Me.ForwardingNumberComboBox.Location = New System.Drawing.Point(189, 28)
        Me.ForwardingNumberComboBox.Name = "ForwardingNumberComboBox"
        Me.ForwardingNumberComboBox.Size = New System.Drawing.Size(225, 21)
        Me.ForwardingNumberComboBox.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 58)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Google Voice Number:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 32)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(158, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Google Voice Callback Number:"
        '
        'AltetoOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(656, 376)
        Me.Controls.Add(Me.GoogleVoiceGroupBox)
        Me.Controls.Add(Me.AltetoOptionsRibbonControl)
        Me.Controls.Add(Me.RegistrationGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(662, 404)
        Me.MinimumSize = New System.Drawing.Size(662, 404)
        Me.Name = "AltetoOptions"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alteto! Options"
        Me.TopMost = True
        Me.RegistrationGroupBox.ResumeLayout(False)
        Me.RegistrationGroupBox.PerformLayout()
        CType(Me.AltetoOptionsRibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptionsBarAndDockingController, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GoogleVoiceGroupBox.ResumeLayout(False)
        Me.GoogleVoiceGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RegistrationGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GoogleVoiceUsernameLabel As System.Windows.Forms.Label
    Friend WithEvents GVUsernameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AltetoOptionsRibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents StartTrialBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RegisterBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents OptionsRibbonPage As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents OptionsRibbonPageGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GoogleVoiceGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ForwardingNumberComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UpdateGVCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents UpdateAccountInfoButton As System.Windows.Forms.Button
    Friend WithEvents UpdateGVInfoButton As System.Windows.Forms.Button
    Friend WithEvents GVPasswordMaskedTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TestGVLoginBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GVConfigCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GVNumberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OptionsBarAndDockingController As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents RegistrationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SetupToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MaxRetrievalBarEditItem As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents earliestretrievaldateLabel As System.Windows.Forms.Label
    Friend WithEvents earliestRetrievalDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents purchaseAltetoBarButtonItem As DevExpress.XtraBars.BarButtonItem
End Class
