Namespace SMCreator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmXMLView
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.components = New System.ComponentModel.Container
        Dim config1 As Syncfusion.Windows.Forms.Edit.Implementation.Config.Config = New Syncfusion.Windows.Forms.Edit.Implementation.Config.Config
        Me.OuterXmlBox = New System.Windows.Forms.TextBox
        Me.XmlContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Editor = New Syncfusion.Windows.Forms.Edit.EditControl
        Me.ToolbarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.MainBar = New DevExpress.XtraBars.Bar
        Me.FileMenu = New DevExpress.XtraBars.BarSubItem
        Me.SaveButton = New DevExpress.XtraBars.BarButtonItem
        Me.StatusBarItem = New DevExpress.XtraBars.Bar
        Me.TopDock = New DevExpress.XtraBars.BarDockControl
        Me.BottomDock = New DevExpress.XtraBars.BarDockControl
        Me.LeftDock = New DevExpress.XtraBars.BarDockControl
        Me.RightDock = New DevExpress.XtraBars.BarDockControl
        Me.XmlContextMenu.SuspendLayout()
        CType(Me.Editor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolbarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OuterXmlBox
        '
        Me.OuterXmlBox.Location = New System.Drawing.Point(240, 179)
        Me.OuterXmlBox.Multiline = True
        Me.OuterXmlBox.Name = "txtOuterXML"
        Me.OuterXmlBox.Size = New System.Drawing.Size(348, 125)
        Me.OuterXmlBox.TabIndex = 10
        Me.OuterXmlBox.Visible = False
        '
        'XmlContextMenu
        '
        Me.XmlContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveMenuItem})
        Me.XmlContextMenu.Name = "ContextMenuStrip1"
        Me.XmlContextMenu.Size = New System.Drawing.Size(153, 48)
        '
        'SaveMenuItem
        '
        Me.SaveMenuItem.Name = "tsItemSave"
        Me.SaveMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SaveMenuItem.Text = "Save"
        '
        'Editor
        '
        Me.Editor.Configurator = config1
        Me.Editor.ContextMenuEnabled = False
        Me.Editor.ContextMenuStrip = Me.XmlContextMenu
        Me.Editor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Editor.FileExtensions = New String() {".aspx"}
        Me.Editor.LineNumbersFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Editor.Location = New System.Drawing.Point(0, 22)
        Me.Editor.Name = "rtb"
        Me.Editor.RenderRightToLeft = False
        Me.Editor.SaveOnClose = False
        Me.Editor.ScrollPosition = New System.Drawing.Point(0, 0)
        Me.Editor.ShowContextTooltip = False
        Me.Editor.ShowHorizontalSplitters = False
        Me.Editor.ShowIndicatorMargin = False
        Me.Editor.ShowOutliningCollapsers = False
        Me.Editor.ShowVerticalSplitters = False
        Me.Editor.Size = New System.Drawing.Size(292, 228)
        Me.Editor.StatusBarSettings.StatusPanel.MinWidth = 70
        Me.Editor.StatusBarSettings.TextPanel.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.Editor.TabIndex = 12
        Me.Editor.Text = ""
        Me.Editor.VisualColumn = 1
        '
        'ToolbarManager
        '
        Me.ToolbarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.MainBar, Me.StatusBarItem})
        Me.ToolbarManager.DockControls.Add(Me.TopDock)
        Me.ToolbarManager.DockControls.Add(Me.BottomDock)
        Me.ToolbarManager.DockControls.Add(Me.LeftDock)
        Me.ToolbarManager.DockControls.Add(Me.RightDock)
        Me.ToolbarManager.Form = Me
        Me.ToolbarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.FileMenu, Me.SaveButton})
        Me.ToolbarManager.MainMenu = Me.MainBar
        Me.ToolbarManager.MaxItemId = 2
        Me.ToolbarManager.StatusBar = Me.StatusBarItem
        '
        'MainBar
        '
        Me.MainBar.BarName = "Main menu"
        Me.MainBar.DockCol = 0
        Me.MainBar.DockRow = 0
        Me.MainBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.MainBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.FileMenu)})
        Me.MainBar.OptionsBar.MultiLine = True
        Me.MainBar.OptionsBar.UseWholeRow = True
        Me.MainBar.Text = "Main menu"
        '
        'FileMenu
        '
        Me.FileMenu.Caption = "&File"
        Me.FileMenu.Id = 0
        Me.FileMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SaveButton)})
        Me.FileMenu.MergeType = DevExpress.XtraBars.BarMenuMerge.MergeItems
        Me.FileMenu.Name = "BarSubItem1"
        '
        'SaveButton
        '
        Me.SaveButton.Caption = "&Save"
        Me.SaveButton.Id = 1
        Me.SaveButton.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S)
        Me.SaveButton.MergeOrder = 2
        Me.SaveButton.Name = "bbiSave"
        '
        'StatusBarItem
        '
        Me.StatusBarItem.BarName = "StatusBar"
        Me.StatusBarItem.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.StatusBarItem.DockCol = 0
        Me.StatusBarItem.DockRow = 0
        Me.StatusBarItem.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.StatusBarItem.OptionsBar.AllowQuickCustomization = False
        Me.StatusBarItem.OptionsBar.DrawDragBorder = False
        Me.StatusBarItem.OptionsBar.UseWholeRow = True
        Me.StatusBarItem.Text = "StatusBar"
        '
        'TopDock
        '
        Me.TopDock.CausesValidation = False
        Me.TopDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopDock.Location = New System.Drawing.Point(0, 0)
        Me.TopDock.Size = New System.Drawing.Size(292, 22)
        '
        'BottomDock
        '
        Me.BottomDock.CausesValidation = False
        Me.BottomDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomDock.Location = New System.Drawing.Point(0, 250)
        Me.BottomDock.Size = New System.Drawing.Size(292, 23)
        '
        'LeftDock
        '
        Me.LeftDock.CausesValidation = False
        Me.LeftDock.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftDock.Location = New System.Drawing.Point(0, 22)
        Me.LeftDock.Size = New System.Drawing.Size(0, 228)
        '
        'RightDock
        '
        Me.RightDock.CausesValidation = False
        Me.RightDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightDock.Location = New System.Drawing.Point(292, 22)
        Me.RightDock.Size = New System.Drawing.Size(0, 228)
        '
        'frmXMLView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 273)
        Me.Controls.Add(Me.Editor)
        Me.Controls.Add(Me.OuterXmlBox)
        Me.Controls.Add(Me.LeftDock)
        Me.Controls.Add(Me.RightDock)
        Me.Controls.Add(Me.BottomDock)
        Me.Controls.Add(Me.TopDock)
        Me.Name = "frmXMLView"
        Me.Text = "frmXMLView"
        Me.XmlContextMenu.ResumeLayout(False)
        CType(Me.Editor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolbarManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OuterXmlBox As System.Windows.Forms.TextBox
    Friend WithEvents XmlContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Editor As Syncfusion.Windows.Forms.Edit.EditControl
    Friend WithEvents ToolbarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents MainBar As DevExpress.XtraBars.Bar
    Friend WithEvents FileMenu As DevExpress.XtraBars.BarSubItem
    Friend WithEvents SaveButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents StatusBarItem As DevExpress.XtraBars.Bar
    Friend WithEvents TopDock As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BottomDock As DevExpress.XtraBars.BarDockControl
    Friend WithEvents LeftDock As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RightDock As DevExpress.XtraBars.BarDockControl
End Class
End Namespace
