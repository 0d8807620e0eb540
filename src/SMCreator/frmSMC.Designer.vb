Namespace SMCreator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSMC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSMC))
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SitePopup = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.TipHelper = New System.Windows.Forms.ToolTip(Me.components)
        Me.FileOpenDialog = New System.Windows.Forms.OpenFileDialog()
        Me.OldImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.TreeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.imageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.DockingManager = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.MainPanel = New DevExpress.XtraBars.Docking.DockPanel()
        Me.MainPanelContainer = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.EditorTabs = New System.Windows.Forms.TabControl()
        Me.SetupPage = New System.Windows.Forms.TabPage()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.ActionButton = New System.Windows.Forms.Button()
        Me.PathLabel = New System.Windows.Forms.Label()
        Me.SiteToolStrip = New System.Windows.Forms.ToolStrip()
        Me.SiteStructureButton = New System.Windows.Forms.ToolStripButton()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.AddRootButton = New System.Windows.Forms.ToolStripButton()
        Me.AddChildButton = New System.Windows.Forms.ToolStripButton()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.MoveUpButton = New System.Windows.Forms.ToolStripButton()
        Me.MoveDownButton = New System.Windows.Forms.ToolStripButton()
        Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolButton = New System.Windows.Forms.ToolStripButton()
        Me.SetRootButton = New System.Windows.Forms.Button()
        Me.SitePanelSplit = New System.Windows.Forms.SplitContainer()
        Me.SiteTree = New System.Windows.Forms.TreeView()
        Me.PropertyEditor = New System.Windows.Forms.PropertyGrid()
        Me.RootPathBox = New System.Windows.Forms.TextBox()
        Me.FilePage = New System.Windows.Forms.TabPage()
        Me.ContentBox = New System.Windows.Forms.RichTextBox()
        Me.MainBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.MenuBar = New DevExpress.XtraBars.Bar()
        Me.FileMenu = New DevExpress.XtraBars.BarSubItem()
        Me.NewSitemapItem = New DevExpress.XtraBars.BarButtonItem()
        Me.OpenSitemapButton = New DevExpress.XtraBars.BarButtonItem()
        Me.PreferencesItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ToolsMenu = New DevExpress.XtraBars.BarSubItem()
        Me.RecentFilesMenu = New DevExpress.XtraBars.BarLinkContainerItem()
        Me.ExitItem = New DevExpress.XtraBars.BarButtonItem()
        Me.HelpMenu = New DevExpress.XtraBars.BarSubItem()
        Me.HelpFileItem = New DevExpress.XtraBars.BarButtonItem()
        Me.AboutItem = New DevExpress.XtraBars.BarButtonItem()
        Me.StatusBar = New DevExpress.XtraBars.Bar()
        Me.CurrentFileItem = New DevExpress.XtraBars.BarButtonItem()
        Me.ErrorStatusItem = New DevExpress.XtraBars.BarStaticItem()
        Me.TopBarDock = New DevExpress.XtraBars.BarDockControl()
        Me.BottomBarDock = New DevExpress.XtraBars.BarDockControl()
        Me.LeftBarDock = New DevExpress.XtraBars.BarDockControl()
        Me.RightBarDock = New DevExpress.XtraBars.BarDockControl()
        Me.TreePanel = New DevExpress.XtraBars.Docking.DockPanel()
        Me.TreePanelContainer = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.MainSplitter = New DevExpress.XtraEditors.SplitContainerControl()
        Me.FolderTree = New SkySoftware.FolderViewControl.FolderView()
        Me.FileList = New SkySoftware.FileViewControl.FileView(Me.components)
        Me.FileContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenSitemapMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenXmlItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MdiTabManager = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        CType(Me.SitePopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockingManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelContainer.SuspendLayout()
        Me.EditorTabs.SuspendLayout()
        Me.SetupPage.SuspendLayout()
        Me.SiteToolStrip.SuspendLayout()
        Me.SitePanelSplit.Panel1.SuspendLayout()
        Me.SitePanelSplit.Panel2.SuspendLayout()
        Me.SitePanelSplit.SuspendLayout()
        Me.FilePage.SuspendLayout()
        CType(Me.MainBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TreePanel.SuspendLayout()
        Me.TreePanelContainer.SuspendLayout()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.SuspendLayout()
        Me.FileContextMenu.SuspendLayout()
        CType(Me.MdiTabManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SitePopup
        '
        Me.SitePopup.Name = "PopupMenu1"
        '
        'TipHelper
        '
        Me.TipHelper.AutoPopDelay = 0
        Me.TipHelper.InitialDelay = 100
        Me.TipHelper.ReshowDelay = 500
        Me.TipHelper.ShowAlways = True
        '
        'FileOpenDialog
        '
        Me.FileOpenDialog.FileName = "OpenFileDialog1"
        '
        'OldImageList
        '
        Me.OldImageList.ImageStream = CType(resources.GetObject("OldImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.OldImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.OldImageList.Images.SetKeyName(0, "DocumentHS.ico")
        Me.OldImageList.Images.SetKeyName(1, "folder.ico")
        Me.OldImageList.Images.SetKeyName(2, "QuasazoLogo.bmp")
        '
        'TreeImageList
        '
        Me.TreeImageList.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TreeImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.TreeImageList.Images.SetKeyName(0, "")
        Me.TreeImageList.Images.SetKeyName(1, "")
        Me.TreeImageList.Images.SetKeyName(2, "")
        Me.TreeImageList.Images.SetKeyName(3, "GhostVoltronIcon.ico")
        Me.TreeImageList.Images.SetKeyName(4, "2000-01-06 01_47_15_00.ICO")
        Me.TreeImageList.Images.SetKeyName(5, "0000-01-01 00_00_00_00.ico")
        Me.TreeImageList.Images.SetKeyName(6, "0000-01-01 00_00_00_00.ico")
        '
        'imageCollection1
        '
        Me.imageCollection1.ImageSize = New System.Drawing.Size(32, 32)
        Me.imageCollection1.ImageStream = CType(resources.GetObject("imageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'DockingManager
        '
        Me.DockingManager.Form = Me
        Me.DockingManager.HiddenPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.MainPanel})
        Me.DockingManager.MenuManager = Me.MainBarManager
        Me.DockingManager.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.TreePanel})
        Me.DockingManager.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.MainPanelContainer)
        Me.MainPanel.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.MainPanel.ID = New System.Guid("7fbc5fe1-8d4b-45f7-8301-6ebbf1ac2e88")
        Me.MainPanel.Location = New System.Drawing.Point(207, 49)
        Me.MainPanel.Name = "DockPanel1"
        Me.MainPanel.OriginalSize = New System.Drawing.Size(0, 0)
        Me.MainPanel.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.MainPanel.SavedIndex = 0
        Me.MainPanel.Size = New System.Drawing.Size(400, 506)
        Me.MainPanel.Text = "DockPanel1"
        Me.MainPanel.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
        '
        'MainPanelContainer
        '
        Me.MainPanelContainer.Controls.Add(Me.EditorTabs)
        Me.MainPanelContainer.Location = New System.Drawing.Point(3, 25)
        Me.MainPanelContainer.Name = "DockPanel1_Container"
        Me.MainPanelContainer.Size = New System.Drawing.Size(394, 478)
        Me.MainPanelContainer.TabIndex = 0
        '
        'EditorTabs
        '
        Me.EditorTabs.Controls.Add(Me.SetupPage)
        Me.EditorTabs.Controls.Add(Me.FilePage)
        Me.EditorTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EditorTabs.Location = New System.Drawing.Point(0, 0)
        Me.EditorTabs.Name = "tabControl1"
        Me.EditorTabs.SelectedIndex = 0
        Me.EditorTabs.Size = New System.Drawing.Size(394, 478)
        Me.EditorTabs.TabIndex = 7
        '
        'SetupPage
        '
        Me.SetupPage.Controls.Add(Me.SaveButton)
        Me.SetupPage.Controls.Add(Me.ActionButton)
        Me.SetupPage.Controls.Add(Me.PathLabel)
        Me.SetupPage.Controls.Add(Me.SiteToolStrip)
        Me.SetupPage.Controls.Add(Me.SetRootButton)
        Me.SetupPage.Controls.Add(Me.SitePanelSplit)
        Me.SetupPage.Controls.Add(Me.RootPathBox)
        Me.SetupPage.Location = New System.Drawing.Point(4, 22)
        Me.SetupPage.Name = "tpSetup"
        Me.SetupPage.Padding = New System.Windows.Forms.Padding(3)
        Me.SetupPage.Size = New System.Drawing.Size(386, 452)
        Me.SetupPage.TabIndex = 0
        Me.SetupPage.Text = "Setup Pane"
        Me.SetupPage.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Location = New System.Drawing.Point(254, 51)
        Me.SaveButton.Name = "btnSave"
        Me.SaveButton.Size = New System.Drawing.Size(76, 20)
        Me.SaveButton.TabIndex = 2
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'ActionButton
        '
        Me.ActionButton.Location = New System.Drawing.Point(172, 51)
        Me.ActionButton.Name = "Button1"
        Me.ActionButton.Size = New System.Drawing.Size(76, 20)
        Me.ActionButton.TabIndex = 6
        Me.ActionButton.Text = "Button1"
        Me.ActionButton.UseVisualStyleBackColor = True
        '
        'PathLabel
        '
        Me.PathLabel.AutoSize = True
        Me.PathLabel.Location = New System.Drawing.Point(3, 28)
        Me.PathLabel.Name = "Label4"
        Me.PathLabel.Size = New System.Drawing.Size(58, 13)
        Me.PathLabel.TabIndex = 8
        Me.PathLabel.Text = "Site Root:"
        '
        'SiteToolStrip
        '
        Me.SiteToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.SiteToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SiteStructureButton, Me.FirstSeparator, Me.AddRootButton, Me.AddChildButton, Me.SecondSeparator, Me.MoveUpButton, Me.MoveDownButton, Me.ThirdSeparator, Me.SaveToolButton})
        Me.SiteToolStrip.Location = New System.Drawing.Point(3, 3)
        Me.SiteToolStrip.Name = "ts1"
        Me.SiteToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.SiteToolStrip.Size = New System.Drawing.Size(380, 25)
        Me.SiteToolStrip.TabIndex = 8
        '
        'SiteStructureButton
        '
        Me.SiteStructureButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SiteStructureButton.Image = CType(resources.GetObject("tsbSiteStructure.Image"), System.Drawing.Image)
        Me.SiteStructureButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SiteStructureButton.Name = "tsbSiteStructure"
        Me.SiteStructureButton.Size = New System.Drawing.Size(23, 22)
        Me.SiteStructureButton.Text = "Site Structure"
        Me.SiteStructureButton.ToolTipText = "Site Structure"
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = "ToolStripSeparator2"
        Me.FirstSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'AddRootButton
        '
        Me.AddRootButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddRootButton.Image = CType(resources.GetObject("tsbAddRoot.Image"), System.Drawing.Image)
        Me.AddRootButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddRootButton.Name = "tsbAddRoot"
        Me.AddRootButton.Size = New System.Drawing.Size(23, 22)
        Me.AddRootButton.Text = "Site Structure"
        Me.AddRootButton.ToolTipText = "Add Web Root"
        '
        'AddChildButton
        '
        Me.AddChildButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddChildButton.Image = CType(resources.GetObject("tsbAddChild.Image"), System.Drawing.Image)
        Me.AddChildButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddChildButton.Name = "tsbAddChild"
        Me.AddChildButton.Size = New System.Drawing.Size(23, 22)
        Me.AddChildButton.Text = "Site Structure"
        Me.AddChildButton.ToolTipText = "Add Child"
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "ToolStripSeparator3"
        Me.SecondSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'MoveUpButton
        '
        Me.MoveUpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveUpButton.Image = CType(resources.GetObject("tsbUp.Image"), System.Drawing.Image)
        Me.MoveUpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MoveUpButton.Name = "tsbUp"
        Me.MoveUpButton.Size = New System.Drawing.Size(23, 22)
        Me.MoveUpButton.Text = "Site Structure"
        Me.MoveUpButton.ToolTipText = "Promote child"
        '
        'MoveDownButton
        '
        Me.MoveDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveDownButton.Image = CType(resources.GetObject("tsbDown.Image"), System.Drawing.Image)
        Me.MoveDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MoveDownButton.Name = "tsbDown"
        Me.MoveDownButton.Size = New System.Drawing.Size(23, 22)
        Me.MoveDownButton.Text = "Site Structure"
        Me.MoveDownButton.ToolTipText = "Demote child"
        '
        'ThirdSeparator
        '
        Me.ThirdSeparator.Name = "ToolStripSeparator4"
        Me.ThirdSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'SaveToolButton
        '
        Me.SaveToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolButton.Image = CType(resources.GetObject("tsBtnSave.Image"), System.Drawing.Image)
        Me.SaveToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolButton.Name = "tsBtnSave"
        Me.SaveToolButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolButton.Text = "Site Structure"
        '
        'SetRootButton
        '
        Me.SetRootButton.Location = New System.Drawing.Point(90, 51)
        Me.SetRootButton.Name = "BtnSetRoot"
        Me.SetRootButton.Size = New System.Drawing.Size(76, 20)
        Me.SetRootButton.TabIndex = 1
        Me.SetRootButton.Text = "Set Root"
        Me.SetRootButton.UseVisualStyleBackColor = True
        '
        'SitePanelSplit
        '
        Me.SitePanelSplit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SitePanelSplit.Location = New System.Drawing.Point(8, 77)
        Me.SitePanelSplit.Name = "split1"
        '
        'SitePanelSplit.Panel1
        '
        Me.SitePanelSplit.Panel1.Controls.Add(Me.SiteTree)
        '
        'SitePanelSplit.Panel2
        '
        Me.SitePanelSplit.Panel2.Controls.Add(Me.PropertyEditor)
        Me.SitePanelSplit.Size = New System.Drawing.Size(374, 369)
        Me.SitePanelSplit.SplitterDistance = 148
        Me.SitePanelSplit.TabIndex = 6
        '
        'SiteTree
        '
        Me.SiteTree.AllowDrop = True
        Me.SiteTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SiteTree.Location = New System.Drawing.Point(0, 0)
        Me.SiteTree.Name = "tvSite"
        Me.SiteTree.Size = New System.Drawing.Size(148, 369)
        Me.SiteTree.TabIndex = 0
        '
        'PropertyEditor
        '
        Me.PropertyEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PropertyEditor.Location = New System.Drawing.Point(0, 0)
        Me.PropertyEditor.Name = "pg1"
        Me.PropertyEditor.Size = New System.Drawing.Size(222, 369)
        Me.PropertyEditor.TabIndex = 0
        '
        'RootPathBox
        '
        Me.RootPathBox.Location = New System.Drawing.Point(59, 25)
        Me.RootPathBox.Name = "txtRoot"
        Me.RootPathBox.Size = New System.Drawing.Size(333, 20)
        Me.RootPathBox.TabIndex = 0
        '
        'FilePage
        '
        Me.FilePage.Controls.Add(Me.ContentBox)
        Me.FilePage.Location = New System.Drawing.Point(4, 22)
        Me.FilePage.Name = "tpFile"
        Me.FilePage.Padding = New System.Windows.Forms.Padding(3)
        Me.FilePage.Size = New System.Drawing.Size(386, 452)
        Me.FilePage.TabIndex = 1
        Me.FilePage.Text = "Direct edit"
        Me.FilePage.UseVisualStyleBackColor = True
        '
        'ContentBox
        '
        Me.ContentBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContentBox.Location = New System.Drawing.Point(6, 7)
        Me.ContentBox.Name = "rtb"
        Me.ContentBox.Size = New System.Drawing.Size(388, 516)
        Me.ContentBox.TabIndex = 0
        Me.ContentBox.Text = ""
        '
        'MainBarManager
        '
        Me.MainBarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.MenuBar, Me.StatusBar})
        Me.MainBarManager.DockControls.Add(Me.TopBarDock)
        Me.MainBarManager.DockControls.Add(Me.BottomBarDock)
        Me.MainBarManager.DockControls.Add(Me.LeftBarDock)
        Me.MainBarManager.DockControls.Add(Me.RightBarDock)
        Me.MainBarManager.DockManager = Me.DockingManager
        Me.MainBarManager.Form = Me
        Me.MainBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.FileMenu, Me.NewSitemapItem, Me.OpenSitemapButton, Me.PreferencesItem, Me.ToolsMenu, Me.RecentFilesMenu, Me.ExitItem, Me.HelpMenu, Me.HelpFileItem, Me.AboutItem, Me.CurrentFileItem, Me.ErrorStatusItem})
        Me.MainBarManager.MainMenu = Me.MenuBar
        Me.MainBarManager.MaxItemId = 13
        Me.MainBarManager.StatusBar = Me.StatusBar
        '
        'MenuBar
        '
        Me.MenuBar.BarName = "Main Menu"
        Me.MenuBar.DockCol = 0
        Me.MenuBar.DockRow = 0
        Me.MenuBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.MenuBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.FileMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.HelpMenu)})
        Me.MenuBar.OptionsBar.MultiLine = True
        Me.MenuBar.OptionsBar.UseWholeRow = True
        Me.MenuBar.Text = "Main Menu"
        '
        'FileMenu
        '
        Me.FileMenu.Caption = "File"
        Me.FileMenu.Id = 0
        Me.FileMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.NewSitemapItem), New DevExpress.XtraBars.LinkPersistInfo(Me.OpenSitemapButton), New DevExpress.XtraBars.LinkPersistInfo(Me.PreferencesItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ToolsMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.ExitItem, True)})
        Me.FileMenu.MergeType = DevExpress.XtraBars.BarMenuMerge.MergeItems
        Me.FileMenu.Name = "BarSubItem1"
        '
        'NewSitemapItem
        '
        Me.NewSitemapItem.Caption = "Preferences"
        Me.NewSitemapItem.Id = 1
        Me.NewSitemapItem.Name = "BarButtonItem1"
        '
        'OpenSitemapButton
        '
        Me.OpenSitemapButton.Caption = "Exit"
        Me.OpenSitemapButton.Id = 2
        Me.OpenSitemapButton.Name = "BarButtonItem2"
        '
        'PreferencesItem
        '
        Me.PreferencesItem.Caption = "Preferences"
        Me.PreferencesItem.Id = 3
        Me.PreferencesItem.MergeOrder = 5
        Me.PreferencesItem.Name = "bbiPreferences"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.Caption = "Edit"
        Me.ToolsMenu.Id = 4
        Me.ToolsMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.RecentFilesMenu)})
        Me.ToolsMenu.MergeOrder = 6
        Me.ToolsMenu.Name = "BarSubItem2"
        '
        'RecentFilesMenu
        '
        Me.RecentFilesMenu.Caption = "BarLinkContainerItem1"
        Me.RecentFilesMenu.Id = 5
        Me.RecentFilesMenu.Name = "BarLinkContainerItem1"
        '
        'ExitItem
        '
        Me.ExitItem.Caption = "BarButtonItem3"
        Me.ExitItem.Id = 6
        Me.ExitItem.MergeOrder = 7
        Me.ExitItem.Name = "BarButtonItem3"
        '
        'HelpMenu
        '
        Me.HelpMenu.Caption = "Window"
        Me.HelpMenu.Id = 7
        Me.HelpMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.HelpFileItem), New DevExpress.XtraBars.LinkPersistInfo(Me.AboutItem)})
        Me.HelpMenu.MergeOrder = 3
        Me.HelpMenu.Name = "BarSubItem3"
        '
        'HelpFileItem
        '
        Me.HelpFileItem.Caption = "Help File"
        Me.HelpFileItem.Id = 8
        Me.HelpFileItem.Name = "bbiHelpFile"
        '
        'AboutItem
        '
        Me.AboutItem.Caption = "About"
        Me.AboutItem.Id = 9
        Me.AboutItem.Name = "bbiAbout"
        '
        'StatusBar
        '
        Me.StatusBar.BarName = "Status Bar"
        Me.StatusBar.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.StatusBar.DockCol = 0
        Me.StatusBar.DockRow = 0
        Me.StatusBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.StatusBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.CurrentFileItem), New DevExpress.XtraBars.LinkPersistInfo(Me.ErrorStatusItem)})
        Me.StatusBar.OptionsBar.AllowQuickCustomization = False
        Me.StatusBar.OptionsBar.DrawDragBorder = False
        Me.StatusBar.OptionsBar.UseWholeRow = True
        Me.StatusBar.Text = "Status Bar"
        '
        'CurrentFileItem
        '
        Me.CurrentFileItem.Id = 10
        Me.CurrentFileItem.Name = "OpenFileName"
        '
        'ErrorStatusItem
        '
        Me.ErrorStatusItem.Id = 11
        Me.ErrorStatusItem.Name = "bbError"
        Me.ErrorStatusItem.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'TopBarDock
        '
        Me.TopBarDock.CausesValidation = False
        Me.TopBarDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopBarDock.Location = New System.Drawing.Point(0, 0)
        Me.TopBarDock.Size = New System.Drawing.Size(683, 22)
        '
        'BottomBarDock
        '
        Me.BottomBarDock.CausesValidation = False
        Me.BottomBarDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomBarDock.Location = New System.Drawing.Point(0, 487)
        Me.BottomBarDock.Size = New System.Drawing.Size(683, 23)
        '
        'LeftBarDock
        '
        Me.LeftBarDock.CausesValidation = False
        Me.LeftBarDock.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftBarDock.Location = New System.Drawing.Point(0, 22)
        Me.LeftBarDock.Size = New System.Drawing.Size(0, 465)
        '
        'RightBarDock
        '
        Me.RightBarDock.CausesValidation = False
        Me.RightBarDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightBarDock.Location = New System.Drawing.Point(683, 22)
        Me.RightBarDock.Size = New System.Drawing.Size(0, 465)
        '
        'TreePanel
        '
        Me.TreePanel.Controls.Add(Me.TreePanelContainer)
        Me.TreePanel.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.TreePanel.ID = New System.Guid("8d4fae70-5dbe-4c7b-9857-a5e28d65d5f4")
        Me.TreePanel.Location = New System.Drawing.Point(0, 22)
        Me.TreePanel.Name = "DockPanel2"
        Me.TreePanel.OriginalSize = New System.Drawing.Size(200, 200)
        Me.TreePanel.Size = New System.Drawing.Size(200, 465)
        Me.TreePanel.Text = "Files"
        '
        'TreePanelContainer
        '
        Me.TreePanelContainer.Controls.Add(Me.MainSplitter)
        Me.TreePanelContainer.Location = New System.Drawing.Point(4, 23)
        Me.TreePanelContainer.Name = "DockPanel2_Container"
        Me.TreePanelContainer.Size = New System.Drawing.Size(192, 438)
        Me.TreePanelContainer.TabIndex = 0
        '
        'MainSplitter
        '
        Me.MainSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitter.Horizontal = False
        Me.MainSplitter.Location = New System.Drawing.Point(0, 0)
        Me.MainSplitter.Name = "SplitContainerControl1"
        '
        'MainSplitter.Panel1
        '
        Me.MainSplitter.Panel1.Controls.Add(Me.FolderTree)
        Me.MainSplitter.Panel1.Text = "Panel1"
        '
        'MainSplitter.Panel2
        '
        Me.MainSplitter.Panel2.Controls.Add(Me.FileList)
        Me.MainSplitter.Panel2.Text = "Panel2"
        Me.MainSplitter.Size = New System.Drawing.Size(192, 438)
        Me.MainSplitter.SplitterPosition = 142
        Me.MainSplitter.TabIndex = 11
        Me.MainSplitter.Text = "SplitContainerControl1"
        '
        'FolderTree
        '
        Me.FolderTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FolderTree.FileView = Me.FileList
        Me.FolderTree.Location = New System.Drawing.Point(0, 0)
        Me.FolderTree.Name = "FolderView1"
        Me.FolderTree.Size = New System.Drawing.Size(192, 142)
        Me.FolderTree.TabIndex = 2
        Me.FolderTree.Text = "FolderView1"
        '
        'FileList
        '
        Me.FileList.AllowDiveIntoFolders = False
        Me.FileList.AllowFileExecution = False
        Me.FileList.AllowMultipleSelection = False
        Me.FileList.ContextMenuStrip = Me.FileContextMenu
        Me.FileList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileList.FilePattern = "sitemap*.xml"
        Me.FileList.Location = New System.Drawing.Point(0, 0)
        Me.FileList.Name = "FileView1"
        Me.FileList.ShowBackgroundMenu = False
        Me.FileList.ShowContextMenus = False
        Me.FileList.ShowFolders = False
        Me.FileList.ShowHiddenItems = False
        Me.FileList.ShowInfoTips = False
        Me.FileList.ShowSpecialFolders = False
        Me.FileList.ShowUIDialogs = False
        Me.FileList.Size = New System.Drawing.Size(192, 291)
        Me.FileList.TabIndex = 0
        Me.FileList.Text = "FileView1"
        Me.FileList.ViewStyle = SkySoftware.FileViewControl.ViewStyles.Report
        '
        'FileContextMenu
        '
        Me.FileContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenSitemapMenuItem, Me.OpenXmlItem})
        Me.FileContextMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.FileContextMenu.Name = "cms2"
        Me.FileContextMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.FileContextMenu.Size = New System.Drawing.Size(159, 48)
        '
        'OpenSitemapMenuItem
        '
        Me.OpenSitemapMenuItem.Name = "tsMIOpenSitemap"
        Me.OpenSitemapMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.OpenSitemapMenuItem.Text = "Open As Sitemap"
        '
        'OpenXmlItem
        '
        Me.OpenXmlItem.Name = "tsmItemOpenXML"
        Me.OpenXmlItem.Size = New System.Drawing.Size(158, 22)
        Me.OpenXmlItem.Text = "Open as XML"
        '
        'MdiTabManager
        '
        Me.MdiTabManager.Appearance.BackColor = System.Drawing.Color.DimGray
        Me.MdiTabManager.Appearance.Options.UseBackColor = True
        Me.MdiTabManager.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.MdiTabManager.HeaderOrientation = DevExpress.XtraTab.TabOrientation.Horizontal
        Me.MdiTabManager.MdiParent = Me
        '
        'frmSMC
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 510)
        Me.Controls.Add(Me.TreePanel)
        Me.Controls.Add(Me.LeftBarDock)
        Me.Controls.Add(Me.RightBarDock)
        Me.Controls.Add(Me.BottomBarDock)
        Me.Controls.Add(Me.TopBarDock)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MinimumSize = New System.Drawing.Size(556, 468)
        Me.Name = "frmSMC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.SitePopup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockingManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelContainer.ResumeLayout(False)
        Me.EditorTabs.ResumeLayout(False)
        Me.SetupPage.ResumeLayout(False)
        Me.SetupPage.PerformLayout()
        Me.SiteToolStrip.ResumeLayout(False)
        Me.SiteToolStrip.PerformLayout()
        Me.SitePanelSplit.Panel1.ResumeLayout(False)
        Me.SitePanelSplit.Panel2.ResumeLayout(False)
        Me.SitePanelSplit.ResumeLayout(False)
        Me.FilePage.ResumeLayout(False)
        CType(Me.MainBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TreePanel.ResumeLayout(False)
        Me.TreePanelContainer.ResumeLayout(False)
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.ResumeLayout(False)
        Me.FileContextMenu.ResumeLayout(False)
        CType(Me.MdiTabManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SitePopup As DevExpress.XtraBars.PopupMenu
    Friend WithEvents TipHelper As System.Windows.Forms.ToolTip
    Friend WithEvents FileOpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OldImageList As System.Windows.Forms.ImageList
    Friend WithEvents TreeImageList As System.Windows.Forms.ImageList
    Private WithEvents imageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents DockingManager As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents TreePanel As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents TreePanelContainer As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents MainSplitter As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents FolderTree As SkySoftware.FolderViewControl.FolderView
    Friend WithEvents FileList As SkySoftware.FileViewControl.FileView
    Friend WithEvents MainPanel As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents MainPanelContainer As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents EditorTabs As System.Windows.Forms.TabControl
    Friend WithEvents SetupPage As System.Windows.Forms.TabPage
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents ActionButton As System.Windows.Forms.Button
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents SiteToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents SiteStructureButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddRootButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AddChildButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MoveUpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MoveDownButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SetRootButton As System.Windows.Forms.Button
    Friend WithEvents SitePanelSplit As System.Windows.Forms.SplitContainer
    Friend WithEvents SiteTree As System.Windows.Forms.TreeView
    Friend WithEvents RootPathBox As System.Windows.Forms.TextBox
    Friend WithEvents FilePage As System.Windows.Forms.TabPage
    Friend WithEvents ContentBox As System.Windows.Forms.RichTextBox
    Friend WithEvents PropertyEditor As System.Windows.Forms.PropertyGrid
    Friend WithEvents FileContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenSitemapMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MdiTabManager As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Friend WithEvents OpenXmlItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeftBarDock As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RightBarDock As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BottomBarDock As DevExpress.XtraBars.BarDockControl
    Friend WithEvents TopBarDock As DevExpress.XtraBars.BarDockControl
    Friend WithEvents MainBarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents MenuBar As DevExpress.XtraBars.Bar
    Friend WithEvents FileMenu As DevExpress.XtraBars.BarSubItem
    Friend WithEvents NewSitemapItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents OpenSitemapButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PreferencesItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ToolsMenu As DevExpress.XtraBars.BarSubItem
    Friend WithEvents RecentFilesMenu As DevExpress.XtraBars.BarLinkContainerItem
    Friend WithEvents ExitItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents HelpMenu As DevExpress.XtraBars.BarSubItem
    Friend WithEvents HelpFileItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents StatusBar As DevExpress.XtraBars.Bar
    Friend WithEvents AboutItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CurrentFileItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ErrorStatusItem As DevExpress.XtraBars.BarStaticItem

End Class
End Namespace
