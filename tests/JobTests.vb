Imports Bootstrap
Imports DevExpress.XtraBars
Imports SMCreator

''' <summary>
''' One test for each job of the program, run through its own forms as a user runs them.
''' </summary>
Public Class JobTests
    Inherits UiTest

    ''' <summary>
    ''' Runs the whole start-up with no arguments and reacts to each form it shows: it reads the
    ''' splash screen's version text, presses Continue on the licence dialog, and closes the main
    ''' window once it appears.
    ''' </summary>
    <Fact>
    Public Sub Job01_StartShowsTheSplashAndTheLicenceDialog_ContinueOpensTheMainWindow()
        Dim version As String = Nothing
        Dim licenceShown, licenceShownBeforeMainWindow As Boolean
        WhileShowing(Sub() Call New AppStartup().Run(New String() {}),
                     Function(form)
                         If TypeOf form Is SplashScreen1 Then version = CType(form, SplashScreen1).Version.Text
                         If TypeOf form Is LicenseDialog Then
                             licenceShown = True
                             CType(form, LicenseDialog).ContinueButton.PerformClick()
                         End If
                         If TypeOf form Is frmSMC Then
                             ' The flag is copied at the moment frmSMC appears, so the last
                             ' assertion fails if the licence dialog only comes after the main
                             ' window.
                             licenceShownBeforeMainWindow = licenceShown
                             form.Close()
                         End If
                         ' The callback reports True for the main window alone; every other form
                         ' gets False.
                         Return TypeOf form Is frmSMC
                     End Function)
        Assert.Matches("^Version \d+\.\d+\.\d+\.\d+$", version)
        Assert.True(licenceShownBeforeMainWindow)
    End Sub

    ''' <summary>
    ''' Checks the layout round trip: the bounds, tree panel width and splitter position set before
    ''' Close must reappear in a fresh window.
    ''' </summary>
    <Fact>
    Public Sub Job02_ClosingSavesTheLayoutAndTheNextStartRestoresIt()
        Dim window As frmSMC = MainWindow()
        window.SetBounds(30, 40, 800, 600)
        window.TreePanel.Width = 250
        window.MainSplitter.SplitterPosition = 120
        window.Close()

        ' Reload throws away unsaved in-memory values, so only what Close persisted can make the
        ' assertions below pass.
        My.Settings.Reload()
        Dim again As frmSMC = My.Forms.frmSMC
        again.Show()
        Assert.Equal(New Rectangle(30, 40, 800, 600), again.Bounds)
        Assert.Equal(250, again.TreePanel.Width)
        Assert.Equal(120, again.MainSplitter.SplitterPosition)
        ' The folder tree must also reopen at the starting folder.
        Assert.Equal(Site, again.FolderTree.SelectedNode.Path)
    End Sub

    <Fact>
    Public Sub Job03_AFolderListsItsSitemaps_DoubleClickingAFolderSetsTheNewSitemapRoot()
        Dim window As frmSMC = MainWindow()
        ' The names are sorted ordinally so the directory's listing order doesn't matter;
        ' "sitemap-shop.xml" comes first because '-' sorts below '.'.
        Assert.Equal(New String() {"sitemap-shop.xml", "sitemap.xml"},
                     window.FileList.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text).OrderBy(Function(name) name, StringComparer.Ordinal).ToArray())

        ' A new-sitemap tab is opened before the sub folder is selected, so the double-click has a
        ' tab whose root box it can fill.
        window.NewSitemapItem.PerformClick()
        window.FolderTree.SelectNode(SiteFile("sub"), Nothing, True)
        ' OnDoubleClick is invoked just as the tree's own double-click would invoke it; the active
        ' tab's root box must then hold the sub folder's full path.
        Raise(window.FolderTree, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(SiteFile("sub"), CType(window.ActiveMdiChild, SiteStructureForm).txtRoot.Text)
    End Sub

    ''' <summary>
    ''' Opening sitemap.xml must make an smEdit the active child showing the file's text, with the
    ''' loc line four spaces in.
    ''' </summary>
    <Fact>
    Public Sub Job04_DoubleClickingASitemapOpensItAsATab_OpeningItAgainSaysItIsOpen()
        Dim window As frmSMC = MainWindow()
        DoubleClickItem(window.FileList, FileItem(window, "sitemap.xml"))

        Dim tab As smEdit = Assert.IsType(Of smEdit)(window.ActiveMdiChild)
        Assert.Contains("    <loc>home</loc>", tab.Editor.Text)
        ' The tab shows the folder, while the current-file caption and the first recent-files
        ' entry show the full path.
        Assert.Equal(Site, window.MdiTabManager.SelectedPage.Text)
        Assert.Equal(SiteFile("sitemap.xml"), window.CurrentFileItem.Caption)
        Assert.Equal(SiteFile("sitemap.xml"), window.RecentFilesMenu.ItemLinks(0).Item.Caption)

        ' A second double-click on the same file must only report "This file is already open." and
        ' leave a single child.
        DoubleClickItem(window.FileList, FileItem(window, "sitemap.xml"))
        Assert.Equal("This file is already open.", window.ErrorStatusItem.Caption)
        Assert.Single(window.MdiChildren)
    End Sub

    <Fact>
    Public Sub Job05_OpenAsXmlShowsTheIndentedXml()
        Dim window As frmSMC = MainWindow()
        FileItem(window, "sitemap-shop.xml").Selected = True
        window.OpenXmlItem.PerformClick()

        Dim viewer As frmXMLView = Assert.IsType(Of frmXMLView)(window.ActiveMdiChild)
        ' Carriage returns are dropped before splitting, so the comparison holds whether lines end
        ' in CRLF or LF; each nesting level adds two spaces, which puts loc four spaces in at
        ' depth two.
        Assert.Equal(New String() {"<urlset>", "  <url>", "    <loc>shop</loc>", "  </url>", "</urlset>"},
                     viewer.Editor.Text.Replace(vbCr, "").Split(ChrW(10)))
        Assert.Equal(SiteFile("sitemap-shop.xml"), window.MdiTabManager.SelectedPage.Text)
    End Sub

    ''' <summary>
    ''' Ctrl+S is built as a key-down message (0x100) and fed to the viewer's inner RichTextBox
    ''' through ProcessCmdKey, so saving has to work from the keyboard path and not from a menu
    ''' item.
    ''' </summary>
    <Fact>
    Public Sub Job06_CtrlSWritesTheActiveViewersTextToItsOwnFile_AlsoAfterAnotherViewerCloses()
        Dim window As frmSMC = MainWindow()
        window.FileList.Focus()
        DoubleClickItem(window.FileList, FileItem(window, "sitemap.xml"))
        FileItem(window, "sitemap-shop.xml").Selected = True
        window.OpenXmlItem.PerformClick()
        Dim viewer As frmXMLView = CType(window.ActiveMdiChild, frmXMLView)
        Dim box As RichTextBox = viewer.Editor.Controls.OfType(Of RichTextBox)().Single()
        Dim ctrlS As Message = Message.Create(box.Handle, &H100, New IntPtr(Keys.S), IntPtr.Zero)
        viewer.Editor.Text = "<urlset />"
        Raise(box, "ProcessCmdKey", ctrlS, Keys.Control Or Keys.S)
        ' Only the active viewer's file may change; sitemap.xml, open in the other tab, must keep
        ' its original one-line text.
        Assert.Equal("<urlset />", File.ReadAllText(SiteFile("sitemap-shop.xml")))
        Assert.Equal("<urlset><url><loc>home</loc></url></urlset>", File.ReadAllText(SiteFile("sitemap.xml")))

        ' The other viewer is made active and closed, as its tab's close button does.
        Dim other As Form = window.MdiChildren.Single(Function(child) child IsNot viewer)
        ' After the other child closes, Ctrl+S must still write the shop file and not the closed
        ' one's.
        other.Activate()
        other.Close()
        viewer.Editor.Text = "<shop />"
        Raise(box, "ProcessCmdKey", ctrlS, Keys.Control Or Keys.S)
        Assert.Equal("<shop />", File.ReadAllText(SiteFile("sitemap-shop.xml")))
    End Sub

    ''' <summary>
    ''' With the starting folder selected, a new sitemap must take Site as its root and leave the
    ''' error status empty.
    ''' </summary>
    <Fact>
    Public Sub Job07_NewSitemapOpensATabRootedAtTheSelectedFolder()
        Dim window As frmSMC = MainWindow()
        window.NewSitemapItem.PerformClick()
        Assert.Equal(Site, Assert.IsType(Of SiteStructureForm)(window.ActiveMdiChild).txtRoot.Text)
        Assert.Equal("", window.ErrorStatusItem.Caption)
    End Sub

    <Fact>
    Public Sub Job08_ScanningListsSubFoldersFirstThenTheFilesOfTheChosenExtensions()
        ' Only html and xml files count for this scan.
        My.Settings.extensions = "html,xml"
        Dim form As SiteStructureForm = NewSitemapForm()
        form.tsbSiteStructure.PerformClick()

        Dim root As TreeNode = form.tvSite.Nodes(0)
        Assert.Equal(Path.GetFileName(Site), root.Text)
        ' The sub folder must come first under the root, and the root is named after the last part
        ' of Site.
        Assert.Equal("sub", root.Nodes(0).Text)
        ' Sub has no children under html,xml, whereas Job10 with aspx finds page inside it, so the
        ' extension filter also applies inside sub folders.
        Assert.Equal(0, root.Nodes(0).Nodes.Count)
        ' The root's remaining children are sorted ordinally before comparing, so only their set
        ' is checked, not their order.
        Assert.Equal(New String() {"index.html", "sitemap-shop.xml", "sitemap.xml"},
                     root.Nodes.Cast(Of TreeNode)().Skip(1).Select(Function(node) node.Text).OrderBy(Function(name) name, StringComparer.Ordinal).ToArray())
    End Sub

    <Fact>
    Public Sub Job09_NodesMoveAmongTheirSiblings_DoubleClickShowsTheNodeWithARelativeUrl()
        Dim form As SiteStructureForm = NewSitemapForm()
        form.tsbSiteStructure.PerformClick()
        Dim root As TreeNode = form.tvSite.Nodes(0)
        ' Node index 2 moves up to index 1, then down twice to index 3; Assert.Same proves the
        ' same node object is moved each time, not a copy.
        Dim node As TreeNode = root.Nodes(2)
        form.tvSite.SelectedNode = node
        form.tsbUp.PerformClick()
        Assert.Same(node, root.Nodes(1))
        form.tsbDown.PerformClick()
        form.tsbDown.PerformClick()
        Assert.Same(node, root.Nodes(3))

        ' Given the name about.aspx, a Tag of C:\site\about.aspx and a root of C:\site, the node
        ' shown in the property grid must be titled "about" with the URL "..\..\about.aspx".
        node.Text = "about.aspx"
        node.Tag = "C:\site\about.aspx"
        form.txtRoot.Text = "C:\site"
        Raise(form.tvSite, "OnDoubleClick", EventArgs.Empty)
        Dim shown As smNode = Assert.IsType(Of smNode)(form.pg1.SelectedObject)
        Assert.Equal("about", shown.Title)
        Assert.Equal("..\..\about.aspx", shown.URL)

        Dim folder As TreeNode = root.Nodes(0)
        Dim page As TreeNode = folder.Nodes(0)
        form.tvSite.SelectedNode = folder
        ' Delete is answered No first, which must keep the folder, then Yes, which must remove it;
        ' the button is matched by its text with '&' mnemonics stripped.
        For Each answer As String In {"No", "Yes"}
            WhileShowing(Sub() form.mnuDelete.PerformClick(),
                         Function(box)
                             Dim button As Button = box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = answer)
                             If button IsNot Nothing Then button.PerformClick()
                             Return button IsNot Nothing
                         End Function)
            Assert.Equal(answer = "No", root.Nodes.Contains(folder))
        Next
        ' The folder's former child must belong to no tree afterwards, so deleting a folder
        ' removes its whole subtree.
        Assert.Null(page.TreeView)
    End Sub

    <Fact>
    Public Sub Job10_SaveXmlWritesTheTreeShowsItInTheFileTabAndRefreshesTheFileList()
        ' Only aspx pages go into this tree.
        My.Settings.extensions = "aspx"
        Dim form As SiteStructureForm = NewSitemapForm()
        form.tsbSiteStructure.PerformClick()
        WhileShowing(Sub() form.btnSave.PerformClick(),
                     Function(dialog)
                         ' Forms without a combo box reading "sitemap.xml" are passed over; on the
                         ' save dialog the name is changed to sitemap-new.xml before Save is
                         ' pressed.
                         Dim name As ComboBox = dialog.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(box) box.Text = "sitemap.xml")
                         If name Is Nothing Then Return False
                         name.Text = "sitemap-new.xml"
                         dialog.Controls.OfType(Of Button)().First(Function(button) button.Text = "Save").PerformClick()
                         Return True
                     End Function)

        Dim saved As New Xml.XmlDocument()
        saved.Load(SiteFile("sitemap-new.xml"))
        ' The saved document must nest a root element a, then an element named after Site's
        ' folder, then sub, then page.
        Assert.NotNull(saved.SelectSingleNode("/a/" & Path.GetFileName(Site) & "/sub/page"))
        ' The rich text box must show the page element six spaces in, directly inside sub, and the
        ' main window's file list must now list the new file.
        Assert.Contains(vbLf & "      <page sFilename="""" />" & vbLf & "    </sub>", form.rtb.Text)
        Assert.NotNull(FileItem(My.Forms.frmSMC, "sitemap-new.xml"))
    End Sub

    ''' <summary>
    ''' Every preference must survive Reload, so OK has to persist them.
    ''' </summary>
    <Fact>
    Public Sub Job11_PreferencesAreSavedAndTheEditorsShowLineNumbers()
        Dim prefs As New frmPreferences()
        prefs.Show()
        prefs.ExtensionsBox.Text = "aspx,html"
        prefs.LineNumbersCheck.Checked = True
        prefs.MruSpin.Text = "7"
        prefs.OkButton.PerformClick()

        My.Settings.Reload()
        Assert.Equal("aspx,html", My.Settings.extensions)
        Assert.True(My.Settings.ShowLineNumbers)
        ' The spin box's text "7" must come back as the integer 7.
        Assert.Equal(7, My.Settings.MaxMRU)
        Dim viewer As New frmXMLView()
        viewer.Show()
        ' A viewer created after the change must show line numbers as soon as it is shown.
        Assert.True(viewer.Editor.ShowLineNumbers)
    End Sub

    ''' <summary>
    ''' Two files are opened in order, so the newest, the shop file, must head the list after a
    ''' restart.
    ''' </summary>
    <Fact>
    Public Sub Job12_RecentFilesAreNewestFirst_KeptBetweenRuns_AndOpenOnClick()
        Dim window As frmSMC = MainWindow()
        window.OpenSitemapfile(SiteFile("sitemap.xml"))
        window.OpenSitemapfile(SiteFile("sitemap-shop.xml"))
        window.Close()

        My.Settings.Reload()
        Dim again As frmSMC = MainWindow()
        Assert.Equal(New String() {SiteFile("sitemap-shop.xml"), SiteFile("sitemap.xml")}, RecentFiles(again))
        ' Clicking entry 1 (sitemap.xml) must open it and move it to the top: [shop, sitemap]
        ' becomes [sitemap, shop].
        CType(again.RecentFilesMenu.ItemLinks(1).Item, BarEditItem).PerformClick()
        Assert.Equal(SiteFile("sitemap.xml"), CType(again.ActiveMdiChild, smEdit).DocName)
        Assert.Equal(New String() {SiteFile("sitemap.xml"), SiteFile("sitemap-shop.xml")}, RecentFiles(again))
    End Sub

    <Fact>
    Public Sub Job13_AboutShowsTheProgramsTitleVersionAndCopyright()
        Dim window As frmSMC = MainWindow()
        Dim program As Reflection.Assembly = GetType(frmSMC).Assembly
        Dim shown As String() = Nothing
        WhileShowing(Sub() window.AboutItem.PerformClick(),
                     Function(form)
                         If Not TypeOf form Is AboutBox1 Then Return False
                         Dim about As AboutBox1 = CType(form, AboutBox1)
                         shown = {about.TitleLabel.Text, about.VersionLabel.Text, about.CopyrightLabel.Text}
                         about.OKButton.PerformClick()
                         Return True
                     End Function)
        Assert.Equal(New String() {
            program.GetCustomAttributes(GetType(Reflection.AssemblyTitleAttribute), False).Cast(Of Reflection.AssemblyTitleAttribute)().Single().Title,
            "Version " & program.GetName().Version.ToString(),
            program.GetCustomAttributes(GetType(Reflection.AssemblyCopyrightAttribute), False).Cast(Of Reflection.AssemblyCopyrightAttribute)().Single().Copyright}, shown)
    End Sub

    ''' <summary>
    ''' Exit must dispose the main window and persist both the last folder and an MRU list holding
    ''' just the one file opened.
    ''' </summary>
    <Fact>
    Public Sub Job15_ExitClosesTheMainWindowAndSavesSettingsAndRecentFiles()
        Dim window As frmSMC = MainWindow()
        window.OpenSitemapfile(SiteFile("sitemap.xml"))
        window.ExitItem.PerformClick()

        Assert.True(window.IsDisposed)
        My.Settings.Reload()
        Assert.Equal(Site, My.Settings.LastOpenPath)
        Assert.Equal(New String() {SiteFile("sitemap.xml")}, My.Settings.MRU.Cast(Of String)().ToArray())
    End Sub

    <Fact>
    Public Sub Job16_ColumnPickerOffersTheGivenNames_OkOnlyWhenThereIsOne()
        ' Given names, Add is enabled and the first name, "Title", is preselected; given none, Add
        ' is disabled; the pickers are disposed without ever being shown.
        Using picker As New NewColumn(New String() {"Title", "URL"})
            Assert.True(picker.ButtonAdd.Enabled)
            Assert.Equal("Title", picker.SelectedColumn)
        End Using
        Using empty As New NewColumn(New String() {})
            Assert.False(empty.ButtonAdd.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Job17_TheViewersContextChoiceListOffersSave()
        Dim viewer As New frmXMLView()
        viewer.Show()
        Dim offered As List(Of String) = Nothing
        ' The handler copies the controller's items, so the list checked below holds the choices
        ' as they stood after the event was raised.
        AddHandler viewer.Editor.ContextChoiceOpen, Sub(controller) offered = New List(Of String)(controller.Items)
        ' Raising OnKeyDown on the inner box fires its KeyDown event as a real Ctrl+Space would,
        ' and "Save" must be among the choices offered.
        Raise(viewer.Editor.Controls.OfType(Of RichTextBox)().Single(), "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Space))
        Assert.Contains("Save", offered)
    End Sub
End Class
