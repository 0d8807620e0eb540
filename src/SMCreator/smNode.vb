' Holds the roles, title, description and URL of one sitemap node as strings, filled by the
' constructor and editable later through properties. The Category and Description attributes group
' and label each property when it is shown in a property grid.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Design

Namespace SMCreator
Public Class smNode
    ''' <summary>
    ''' Fields start as empty strings, but the constructor overwrites all four with whatever is
    ''' passed, including Nothing.
    ''' </summary>
    Private mRoles As String = ""
    Private mTitle As String = ""
    Private mDescription As String = ""
    Private mURL As String = ""
    ''' <summary>
    ''' Assigns through the properties rather than the fields, so any logic later added to a setter
    ''' also runs at construction.
    ''' </summary>
    Public Sub New(ByVal node_roles As String, ByVal node_title As String, ByVal node_description As String, ByVal node_url As String)
        Roles = node_roles
        Title = node_title
        Description = node_description
        URL = node_url
    End Sub

    <Category("Rolls")> _
    <Description("Sitemap Node's Rolls.")> _
    <Browsable(True)> _
    Public Property Roles() As String
        Get
            Return mRoles
        End Get
        Set(ByVal value As String)
            mRoles = value

        End Set
    End Property
    <Category("Title")> _
    <Description("Sitemap Node's Title.")> _
    <Browsable(True)> _
    Public Property Title() As String
        Get
            Return mTitle
        End Get
        Set(ByVal value As String)
            mTitle = value
        End Set
    End Property
    <Category("Description")> _
    <Description("Sitemap Node's Description.")> _
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal value As String)
            mDescription = value
        End Set
    End Property

    <Category("URL")> _
    <Description("Sitemap Node's URL.")> _
    Public Property URL() As String
        Get
            Return mURL
        End Get
        Set(ByVal value As String)
            mURL = value
        End Set
    End Property
End Class
End Namespace
