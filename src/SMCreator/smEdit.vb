Namespace SMCreator
''' <summary>
''' The tab an opened sitemap shows in: the XML viewer, with the sitemap's path in tbSiteRoot.
''' </summary>
Public Class smEdit
    Inherits frmXMLView

    Friend WithEvents tbSiteRoot As New TextBox With {.Dock = DockStyle.Top}

    Public Sub New()
        MyBase.New()
        ' Between the editor and the menu, so it docks below the menu.
        Me.Controls.Add(tbSiteRoot)
        Me.Controls.SetChildIndex(tbSiteRoot, 1)
    End Sub
End Class
End Namespace
