Namespace SMCreator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiteStructureForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim config1 As Syncfusion.Windows.Forms.Edit.Implementation.Config.Config = New Syncfusion.Windows.Forms.Edit.Implementation.Config.Config()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SiteStructureForm))
        Me.tabControl1 = New System.Windows.Forms.TabControl()
        Me.SetupTab = New System.Windows.Forms.TabPage()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ts1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSiteStructure = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAddRoot = New System.Windows.Forms.ToolStripButton()
        Me.tsbAddChild = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbUp = New System.Windows.Forms.ToolStripButton()
        Me.tsbDown = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsBtnSave = New System.Windows.Forms.ToolStripButton()
        Me.BtnSetRoot = New System.Windows.Forms.Button()
        Me.split1 = New System.Windows.Forms.SplitContainer()
        Me.tvSite = New System.Windows.Forms.TreeView()
        Me.txtOuterXML = New System.Windows.Forms.TextBox()
        Me.pg1 = New System.Windows.Forms.PropertyGrid()
        Me.txtRoot = New System.Windows.Forms.TextBox()
        Me.tpFile = New System.Windows.Forms.TabPage()
        Me.rtb = New Syncfusion.Windows.Forms.Edit.EditControl()
        Me.cms1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRoot = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.OldImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tabControl1.SuspendLayout()
        Me.SetupTab.SuspendLayout()
        Me.ts1.SuspendLayout()
        Me.split1.Panel1.SuspendLayout()
        Me.split1.Panel2.SuspendLayout()
        Me.split1.SuspendLayout()
        Me.tpFile.SuspendLayout()
        CType(Me.rtb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.SetupTab)
        Me.tabControl1.Controls.Add(Me.tpFile)
        Me.tabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControl1.Location = New System.Drawing.Point(0, 0)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(421, 344)
        Me.tabControl1.TabIndex = 8
        '
        'SetupTab
        '
        Me.SetupTab.Controls.Add(Me.btnSave)
        Me.SetupTab.Controls.Add(Me.Label4)
        Me.SetupTab.Controls.Add(Me.ts1)
        Me.SetupTab.Controls.Add(Me.split1)
        Me.SetupTab.Controls.Add(Me.txtRoot)
        Me.SetupTab.Location = New System.Drawing.Point(4, 22)
        Me.SetupTab.Name = "tpSetup"
        Me.SetupTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SetupTab.Size = New System.Drawing.Size(413, 318)
        Me.SetupTab.TabIndex = 0
        Me.SetupTab.Text = "Setup"
        Me.SetupTab.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(278, 25)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(76, 20)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "SaveXML"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Root Folder"
        '
        'ts1
        '
        Me.ts1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSiteStructure, Me.ToolStripSeparator2, Me.tsbAddRoot, Me.tsbAddChild, Me.ToolStripSeparator3, Me.tsbUp, Me.tsbDown, Me.ToolStripSeparator4, Me.tsBtnSave})
        Me.ts1.Location = New System.Drawing.Point(3, 3)
        Me.ts1.Name = "ts1"
        Me.ts1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ts1.Size = New System.Drawing.Size(407, 25)
        Me.ts1.TabIndex = 8
        '
        'tsbSiteStructure
        '
        Me.tsbSiteStructure.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSiteStructure.Image = CType(resources.GetObject("tsbSiteStructure.Image"), System.Drawing.Image)
        Me.tsbSiteStructure.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSiteStructure.Name = "tsbSiteStructure"
        Me.tsbSiteStructure.Size = New System.Drawing.Size(23, 22)
        Me.tsbSiteStructure.Text = "Loads site folder structure"
        Me.tsbSiteStructure.ToolTipText = "Get Files from Folder"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAddRoot
        '
        Me.tsbAddRoot.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddRoot.Image = CType(resources.GetObject("tsbAddRoot.Image"), System.Drawing.Image)
        Me.tsbAddRoot.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddRoot.Name = "tsbAddRoot"
        Me.tsbAddRoot.Size = New System.Drawing.Size(23, 22)
        Me.tsbAddRoot.Text = "Loads site folder structure"
        Me.tsbAddRoot.ToolTipText = "Add Node"
        Me.tsbAddRoot.Visible = False
        '
        'tsbAddChild
        '
        Me.tsbAddChild.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddChild.Image = CType(resources.GetObject("tsbAddChild.Image"), System.Drawing.Image)
        Me.tsbAddChild.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddChild.Name = "tsbAddChild"
        Me.tsbAddChild.Size = New System.Drawing.Size(23, 22)
        Me.tsbAddChild.Text = "Loads site folder structure"
        Me.tsbAddChild.ToolTipText = "Add Child Node"
        Me.tsbAddChild.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator3.Visible = False
        '
        'tsbUp
        '
        Me.tsbUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUp.Image = CType(resources.GetObject("tsbUp.Image"), System.Drawing.Image)
        Me.tsbUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUp.Name = "tsbUp"
        Me.tsbUp.Size = New System.Drawing.Size(23, 22)
        Me.tsbUp.Text = "Loads site folder structure"
        Me.tsbUp.ToolTipText = "Move Up"
        '
        'tsbDown
        '
        Me.tsbDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDown.Image = CType(resources.GetObject("tsbDown.Image"), System.Drawing.Image)
        Me.tsbDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDown.Name = "tsbDown"
        Me.tsbDown.Size = New System.Drawing.Size(23, 22)
        Me.tsbDown.Text = "Loads site folder structure"
        Me.tsbDown.ToolTipText = "Move Down"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsBtnSave
        '
        Me.tsBtnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsBtnSave.Image = CType(resources.GetObject("tsBtnSave.Image"), System.Drawing.Image)
        Me.tsBtnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBtnSave.Name = "tsBtnSave"
        Me.tsBtnSave.Size = New System.Drawing.Size(23, 22)
        Me.tsBtnSave.Text = "Loads site folder structure"
        '
        'BtnSetRoot
        '
        Me.BtnSetRoot.Location = New System.Drawing.Point(122, 3)
        Me.BtnSetRoot.Name = "BtnSetRoot"
        Me.BtnSetRoot.Size = New System.Drawing.Size(76, 20)
        Me.BtnSetRoot.TabIndex = 1
        Me.BtnSetRoot.Text = "SetRootNode"
        Me.BtnSetRoot.UseVisualStyleBackColor = True
        '
        'split1
        '
        Me.split1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.split1.Location = New System.Drawing.Point(8, 54)
        Me.split1.Name = "split1"
        '
        'split1.Panel1
        '
        Me.split1.Panel1.Controls.Add(Me.tvSite)
        Me.split1.Panel1.Controls.Add(Me.txtOuterXML)
        '
        'split1.Panel2
        '
        Me.split1.Panel2.Controls.Add(Me.pg1)
        Me.split1.Panel2.Controls.Add(Me.BtnSetRoot)
        Me.split1.Panel2Collapsed = True
        Me.split1.Size = New System.Drawing.Size(401, 258)
        Me.split1.SplitterDistance = 176
        Me.split1.TabIndex = 6
        '
        'tvSite
        '
        Me.tvSite.AllowDrop = True
        Me.tvSite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvSite.Location = New System.Drawing.Point(0, 0)
        Me.tvSite.Name = "tvSite"
        Me.tvSite.Size = New System.Drawing.Size(401, 258)
        Me.tvSite.TabIndex = 0
        '
        'txtOuterXML
        '
        Me.txtOuterXML.Location = New System.Drawing.Point(242, 119)
        Me.txtOuterXML.Multiline = True
        Me.txtOuterXML.Name = "txtOuterXML"
        Me.txtOuterXML.Size = New System.Drawing.Size(159, 125)
        Me.txtOuterXML.TabIndex = 9
        Me.txtOuterXML.Visible = False
        '
        'pg1
        '
        Me.pg1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pg1.Location = New System.Drawing.Point(0, 209)
        Me.pg1.Name = "pg1"
        Me.pg1.PropertySort = System.Windows.Forms.PropertySort.Alphabetical
        Me.pg1.Size = New System.Drawing.Size(265, 137)
        Me.pg1.TabIndex = 0
        Me.pg1.Visible = False
        '
        'txtRoot
        '
        Me.txtRoot.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRoot.Location = New System.Drawing.Point(59, 25)
        Me.txtRoot.Name = "txtRoot"
        Me.txtRoot.Size = New System.Drawing.Size(213, 21)
        Me.txtRoot.TabIndex = 0
        '
        'tpFile
        '
        Me.tpFile.Controls.Add(Me.rtb)
        Me.tpFile.Location = New System.Drawing.Point(4, 22)
        Me.tpFile.Name = "tpFile"
        Me.tpFile.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFile.Size = New System.Drawing.Size(413, 318)
        Me.tpFile.TabIndex = 1
        Me.tpFile.Text = "File"
        Me.tpFile.UseVisualStyleBackColor = True
        '
        'rtb
        '
        Me.rtb.Configurator = config1
        Me.rtb.ContextMenuEnabled = False
        Me.rtb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb.LineNumbersFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rtb.Location = New System.Drawing.Point(3, 3)
        Me.rtb.Name = "rtb"
        Me.rtb.RenderRightToLeft = False
        Me.rtb.SaveOnClose = False
        Me.rtb.ScrollPosition = New System.Drawing.Point(0, 0)
        Me.rtb.ShowContextTooltip = False
        Me.rtb.ShowHorizontalSplitters = False
        Me.rtb.ShowIndicatorMargin = False
        Me.rtb.ShowOutliningCollapsers = False
        Me.rtb.ShowVerticalSplitters = False
        Me.rtb.Size = New System.Drawing.Size(407, 312)
        Me.rtb.StatusBarSettings.StatusPanel.MinWidth = 70
        Me.rtb.StatusBarSettings.TextPanel.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.rtb.TabIndex = 0
        Me.rtb.Text = ""
        Me.rtb.VisualColumn = 1
        '
        'cms1
        '
        Me.cms1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRoot, Me.mnuAdd, Me.ToolStripSeparator1, Me.mnuDelete})
        Me.cms1.Name = "cms1"
        Me.cms1.Size = New System.Drawing.Size(160, 76)
        '
        'mnuRoot
        '
        Me.mnuRoot.Name = "mnuRoot"
        Me.mnuRoot.Size = New System.Drawing.Size(159, 22)
        Me.mnuRoot.Text = "Add root node"
        Me.mnuRoot.Visible = False
        '
        'mnuAdd
        '
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(159, 22)
        Me.mnuAdd.Text = "Add as Sibling"
        Me.mnuAdd.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(156, 6)
        Me.ToolStripSeparator1.Visible = False
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(159, 22)
        Me.mnuDelete.Text = "Delete Item"
        '
        'OldImageList1
        '
        Me.OldImageList1.ImageStream = CType(resources.GetObject("OldImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.OldImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.OldImageList1.Images.SetKeyName(0, "")
        Me.OldImageList1.Images.SetKeyName(1, "")
        Me.OldImageList1.Images.SetKeyName(2, "")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        '
        'SiteStructureForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(421, 344)
        Me.Controls.Add(Me.tabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(343, 310)
        Me.Name = "sm"
        Me.Opacity = 0.85R
        Me.Text = " "
        Me.tabControl1.ResumeLayout(False)
        Me.SetupTab.ResumeLayout(False)
        Me.SetupTab.PerformLayout()
        Me.ts1.ResumeLayout(False)
        Me.ts1.PerformLayout()
        Me.split1.Panel1.ResumeLayout(False)
        Me.split1.Panel1.PerformLayout()
        Me.split1.Panel2.ResumeLayout(False)
        Me.split1.ResumeLayout(False)
        Me.tpFile.ResumeLayout(False)
        CType(Me.rtb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents SetupTab As System.Windows.Forms.TabPage
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ts1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSiteStructure As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAddRoot As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAddChild As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsBtnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnSetRoot As System.Windows.Forms.Button
    Friend WithEvents split1 As System.Windows.Forms.SplitContainer
    Friend WithEvents tvSite As System.Windows.Forms.TreeView
    Friend WithEvents pg1 As System.Windows.Forms.PropertyGrid
    Friend WithEvents txtRoot As System.Windows.Forms.TextBox
    Friend WithEvents tpFile As System.Windows.Forms.TabPage
    Friend WithEvents cms1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRoot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OldImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents rtb As Syncfusion.Windows.Forms.Edit.EditControl
    Friend WithEvents txtOuterXML As System.Windows.Forms.TextBox

End Class
End Namespace
