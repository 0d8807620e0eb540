Imports System.Reflection
Imports Bootstrap
Imports SMCreator

''' <summary>
''' Each test starts from the default settings and a new site folder, and closes every form it
''' opened. The site holds sitemap.xml, sitemap-shop.xml, index.html and sub/page.aspx.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Protected ReadOnly Site As String = Path.Combine(Path.GetTempPath(), "smc" & Guid.NewGuid().ToString("N"))

    Protected Sub New()
        ' Mono's Reset resets only the values already read, so the stored ones are read first.
        Dim stored As Object = My.Settings.MRU
        My.Settings.Reset()
        Directory.CreateDirectory(Path.Combine(Site, "sub"))
        File.WriteAllText(Path.Combine(Site, "sitemap.xml"), "<urlset><url><loc>home</loc></url></urlset>")
        File.WriteAllText(Path.Combine(Site, "sitemap-shop.xml"), "<urlset><url><loc>shop</loc></url></urlset>")
        File.WriteAllText(Path.Combine(Site, "index.html"), "<html/>")
        File.WriteAllText(Path.Combine(Site, "sub", "page.aspx"), "")
    End Sub

    Protected Function SiteFile(ByVal name As String) As String
        Return Path.Combine(Site, name)
    End Function

    ''' <summary>
    ''' The main window, shown as the program shows it, with the site's folder selected.
    ''' </summary>
    Protected Function MainWindow() As frmSMC
        Dim window As frmSMC = My.Forms.frmSMC
        window.Show()
        window.FolderTree.SelectNode(Site, Nothing, True)
        Application.DoEvents()
        Return window
    End Function

    ''' <summary>
    ''' A new-sitemap form of the main window, rooted at the site.
    ''' </summary>
    Protected Function NewSitemapForm() As SiteStructureForm
        Dim window As frmSMC = MainWindow()
        window.NewSitemapItem.PerformClick()
        Dim form As SiteStructureForm = CType(window.ActiveMdiChild, SiteStructureForm)
        form.txtRoot.Text = Site
        Return form
    End Function

    Protected Shared Function RecentFiles(ByVal window As frmSMC) As String()
        Return window.RecentFilesMenu.ItemLinks.Select(Function(link) link.Item.Caption).ToArray()
    End Function

    Protected Shared Function FileItem(ByVal window As frmSMC, ByVal name As String) As ListViewItem
        Return window.FileList.Items.Cast(Of ListViewItem)().First(Function(item) item.Text = name)
    End Function

    ''' <summary>
    ''' Calls a control's protected event or key method, as a user's key press or click would.
    ''' </summary>
    Protected Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal ParamArray args As Object())
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Sub

    Protected Shared Sub DoubleClickItem(ByVal list As ListView, ByVal item As ListViewItem)
        Raise(list, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, item.Bounds.X + 2, item.Bounds.Y + 2, 0))
    End Sub

    ''' <summary>
    ''' Runs show on a timer that hands each open form to answer until answer returns True. If
    ''' that takes over ten seconds, the open forms are closed, which ends show, and the test fails
    ''' with their names.
    ''' </summary>
    Protected Shared Sub WhileShowing(ByVal show As Action, ByVal answer As Func(Of Form, Boolean))
        Dim done As Boolean
        Dim openForms As String = Nothing
        Dim limit As Date = Date.Now.AddSeconds(10)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       Dim forms As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
                                       If Not done AndAlso Date.Now > limit Then
                                           timer.Stop()
                                           openForms = String.Join(", ", forms.Select(Function(form) form.GetType().Name))
                                           Array.ForEach(forms, Sub(form) form.Close())
                                       End If
                                       For Each form As Form In forms
                                           If Not done AndAlso openForms Is Nothing AndAlso form.Visible Then done = answer(form)
                                       Next
                                   End Sub
            timer.Start()
            show()
        End Using
        Assert.True(done, "Not answered within ten seconds; open forms: " & openForms)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not form.IsDisposed Then form.Close()
        Next
        Application.DoEvents()
        Directory.Delete(Site, True)
    End Sub
End Class
