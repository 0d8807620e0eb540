Imports Bootstrap
Imports DevExpress.XtraBars
Imports SMCreator

''' <summary>
''' The rules, branches and error paths the jobs rest on.
''' </summary>
Public Class RuleTests
    Inherits UiTest

    <Fact>
    Public Sub LicenceActivationIsRefusedAndTheDialogComesBack_CancelEndsWithNoMainWindow()
        Dim dialogs As New List(Of Form)
        Dim refusal As String = Nothing
        Dim mainWindowShown As Boolean
        ' The startup runs with no arguments inside WhileShowing. The callback is handed every
        ' visible form on each 50 ms tick, so it sees the same open form many times and must act
        ' on it only once.
        WhileShowing(Sub() Call New AppStartup().Run(New String() {}),
                     Function(form)
                         ' OrElse keeps the flag set once any main window has shown up on any
                         ' tick. A later tick without that window cannot clear it.
                         mainWindowShown = mainWindowShown OrElse TypeOf form Is frmSMC
                         If TypeOf form Is LicenseActivator Then
                             Dim activator As LicenseActivator = CType(form, LicenseActivator)
                             activator.KeyBox.Text = "ABCD-1234"
                             activator.ActivateButton.PerformClick()
                             refusal = activator.MessageLabel.Text
                             activator.CloseButton.PerformClick()
                         ElseIf TypeOf form Is LicenseDialog AndAlso Not dialogs.Contains(form) Then
                             dialogs.Add(form)
                             If dialogs.Count = 1 Then CType(form, LicenseDialog).BuyButton.PerformClick()
                             If dialogs.Count = 2 Then CType(form, LicenseDialog).CancelBtn.PerformClick()
                         End If
                         ' Returning True when the second dialog is seen sets done, and no form is
                         ' handed to the callback after that.
                         Return dialogs.Count = 2
                     End Function)
        Assert.Contains("refused", refusal)
        Assert.False(mainWindowShown)
    End Sub

    <Fact>
    Public Sub KillRootMakesPathsUnderTheRootRelative_OtherTagsGiveEmptyPaths()
        Dim tv As New TreeviewToXML()
        ' The root prefix "C:\site" is replaced by "..\..", which leaves "\shop\a.aspx" behind it.
        ' Forward-slash paths and Nothing both come back as an empty string.
        Assert.Equal("..\..\shop\a.aspx", tv.killRoot("C:\site\shop\a.aspx", "C:\site"))
        Assert.Equal("", tv.killRoot("/site/a.aspx", "/site"))
        Assert.Equal("", tv.killRoot(Nothing, "C:\site"))
    End Sub

    <Fact>
    Public Sub ExportNestsFoldersAndClosesEachElementItOpened_NamesAndPathsStayWellFormed()
        ' The root has no Tag, so its sFilename is empty. The second top-level node "ignored" must
        ' not appear in the output at all.
        Dim tree As New TreeView()
        Dim root As TreeNode = tree.Nodes.Add("www.site.com")
        Dim shop As TreeNode = root.Nodes.Add("shop")
        shop.Tag = "C:\site\shop"
        shop.Nodes.Add("cart.aspx").Tag = "C:\site\shop\cart.aspx"
        root.Nodes.Add("404.html").Tag = "C:\site\404.html"
        root.Nodes.Add("R&D.html").Tag = "C:\site\R&D.html"
        tree.Nodes.Add("ignored")
        Dim target As String = SiteFile("sitemap-new.xml")

        TreeviewToXML.exportToXml(tree, target, "C:\site")
        Assert.Equal(New String() {"<a>", "", "<www.site sFilename="""">",
                                   "<shop sFilename=""..\..\shop""><cart sFilename=""..\..\shop\cart.aspx""/></shop>",
                                   "<_x0034_04 sFilename=""..\..\404.html""/><R_x0026_D sFilename=""..\..\R&amp;D.html""/></www.site>", "</a>"}, File.ReadAllLines(target))
        ' Load throws on XML that is not well formed, so the test also fails if any element is
        ' left unclosed.
        Call New Xml.XmlDocument().Load(target)
    End Sub

    <Fact>
    Public Sub ScanSkipsServiceFoldersAndMatchesWholeExtensions()
        ' Each of these folder names sits under "sub", and the expected tree below shows none of
        ' them.
        For Each skipped As String In {".svn", "Bin", "logs", "Dynamic Images", "userfiles", "_private"}
            Directory.CreateDirectory(Path.Combine(Site, "sub", skipped))
        Next
        File.WriteAllText(SiteFile("old.htm"), "")
        File.WriteAllText(SiteFile("README"), "")
        ' With the list "html,aspx", old.htm is not matched and neither is README. The sitemap
        ' .xml files are left out as well.
        My.Settings.extensions = "html,aspx"
        Dim form As SiteStructureForm = NewSitemapForm()
        form.tsbSiteStructure.PerformClick()

        Dim root As TreeNode = form.tvSite.Nodes(0)
        ' The first child of the root is the "sub" folder, which holds only page.aspx. The files
        ' that follow it contain only index.html.
        Assert.Equal(New String() {"page.aspx"}, root.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(node) node.Text).ToArray())
        Assert.Equal(New String() {"index.html"}, root.Nodes.Cast(Of TreeNode)().Skip(1).Select(Function(node) node.Text).ToArray())
    End Sub

    <Fact>
    Public Sub ScanWithNoExtensionsListsEveryFile()
        My.Settings.extensions = ""
        Dim form As SiteStructureForm = NewSitemapForm()
        form.tsbSiteStructure.PerformClick()
        ' With no extensions, the root holds the sub folder plus sitemap.xml, sitemap-shop.xml and
        ' index.html, which makes 4 nodes.
        Assert.Equal(4, form.tvSite.Nodes(0).Nodes.Count)
    End Sub

    <Fact>
    Public Sub NodesStayAtTheEndsOfTheirList_TheSecondRootNodeMovesUp_NothingMovesWithNoSelection()
        Dim form As SiteStructureForm = NewSitemapForm()
        Dim first As TreeNode = form.tvSite.Nodes.Add("first")
        Dim second As TreeNode = form.tvSite.Nodes.Add("second")
        Dim top As TreeNode = first.Nodes.Add("top")
        Dim bottom As TreeNode = first.Nodes.Add("bottom")

        ' Moving the first child up or the last child down leaves the order unchanged.
        form.tvSite.SelectedNode = top
        form.tsbUp.PerformClick()
        form.tvSite.SelectedNode = bottom
        form.tsbDown.PerformClick()
        Assert.Equal(New TreeNode() {top, bottom}, first.Nodes.Cast(Of TreeNode)().ToArray())

        ' Root nodes move too. Up moves "second" to index 0, and Down then returns it to index 1.
        form.tvSite.SelectedNode = second
        form.tsbUp.PerformClick()
        Assert.Same(second, form.tvSite.Nodes(0))
        form.tsbDown.PerformClick()
        Assert.Same(second, form.tvSite.Nodes(1))

        form.tvSite.SelectedNode = Nothing
        form.tsbUp.PerformClick()
        form.tsbDown.PerformClick()
        Assert.Equal(New TreeNode() {first, second}, form.tvSite.Nodes.Cast(Of TreeNode)().ToArray())
    End Sub

    <Fact>
    Public Sub RecentFilesTakeEachFileOnce_AndDropTheOldestPastTheCap()
        ' The recent-files cap is set to 3.
        My.Settings.MaxMRU = 3
        File.WriteAllText(SiteFile("sitemap-d.xml"), "<urlset />")
        Dim window As frmSMC = MainWindow()
        For Each name As String In {"sitemap.xml", "sitemap-shop.xml", "sitemap.xml"}
            window.OpenSitemapfile(SiteFile(name))
        Next
        ' Reopening sitemap.xml moves it to the top instead of adding a second entry, so the list
        ' has 2 entries, newest first.
        Assert.Equal(New String() {SiteFile("sitemap.xml"), SiteFile("sitemap-shop.xml")}, RecentFiles(window))

        window.OpenSitemapfile(SiteFile("index.html"))
        window.OpenSitemapfile(SiteFile("sitemap-d.xml"))
        ' Two more opens give four distinct files. The oldest one, sitemap-shop.xml, is dropped to
        ' keep 3. A non-sitemap file such as index.html still enters the list.
        Assert.Equal(New String() {SiteFile("sitemap-d.xml"), SiteFile("index.html"), SiteFile("sitemap.xml")}, RecentFiles(window))
    End Sub

    <Fact>
    Public Sub CheckOpenItemsFindsAnOpenFileOnlyWhileASitemapTabIsActive()
        Dim window As frmSMC = MainWindow()
        window.OpenSitemapfile(SiteFile("sitemap.xml"))
        Assert.True(window.CheckOpenItems(SiteFile("sitemap.xml")))
        Assert.Equal("This file is already open.", window.ErrorStatusItem.Caption)
        Assert.False(window.CheckOpenItems(SiteFile("sitemap-shop.xml")))

        ' After a new-sitemap tab becomes active, the same open file is no longer reported as
        ' open.
        window.NewSitemapItem.PerformClick()
        Assert.False(window.CheckOpenItems(SiteFile("sitemap.xml")))
    End Sub

    <Fact>
    Public Sub MalformedFilesOrNoSelectedFileOpenNoTab_TheErrorShowsInTheStatusBar()
        ' The urlset element is never closed, so loading this file fails.
        File.WriteAllText(SiteFile("sitemap-bad.xml"), "<urlset>")
        Dim window As frmSMC = MainWindow()
        window.OpenSitemapfile(SiteFile("sitemap-bad.xml"))
        Assert.StartsWith("Error: ", window.ErrorStatusItem.Caption)
        Assert.EndsWith(" open sitemap file", window.ErrorStatusItem.Caption)

        ' RefreshView fills the file list so that FileItem can find the entry by name.
        window.FileList.RefreshView()
        FileItem(window, "sitemap-bad.xml").Selected = True
        window.OpenXmlItem.PerformClick()
        Assert.StartsWith("Error: ", window.ErrorStatusItem.Caption)
        Assert.Null(window.ActiveMdiChild)
        Assert.Null(window.MdiTabManager.SelectedPage)

        window.OpenSitemapfile(SiteFile("sitemap.xml"))
        ' With nothing selected, Open reports an error instead of opening anything.
        window.FileList.SelectedItems.Clear()
        window.OpenXmlItem.PerformClick()
        Assert.StartsWith("Error: ", window.ErrorStatusItem.Caption)
    End Sub

    <Fact>
    Public Sub EscapeClosesThePreferencesWithoutSaving_TheRecentFilesCapStopsAtTwenty()
        Dim prefs As New frmPreferences()
        prefs.Show()
        prefs.ExtensionsBox.Text = "aspx"
        Raise(prefs, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Assert.True(prefs.IsDisposed)
        ' Reload re-reads the saved settings, so the "aspx" that was typed shows it was never
        ' saved.
        My.Settings.Reload()
        Assert.Equal("", My.Settings.extensions)

        Dim again As New frmPreferences()
        again.Show()
        again.MruSpin.Text = "50"
        again.OkButton.PerformClick()
        ' The entered 50 is stored as 20.
        Assert.Equal(20, My.Settings.MaxMRU)
    End Sub
End Class
