Namespace SMCreator
Public Class TreeviewToXML
    Private Shared OBJDATEI As System.IO.StreamWriter
    Private Shared sXml As String = ""

    ''' <summary>
    ''' Only the first top-level node and its subtree are written; any other top-level nodes are
    ''' skipped. An existing file is overwritten as UTF-8.
    ''' </summary>
    Public Shared Sub exportToXml(ByVal tv As System.Windows.Forms.TreeView, ByVal filename As String, ByVal sRoot As String)
        OBJDATEI = New System.IO.StreamWriter(filename, False, System.Text.Encoding.UTF8)
        Try
            OBJDATEI.WriteLine("<a>")
            OBJDATEI.WriteLine("")
            Dim root1 As System.Windows.Forms.TreeNode
            Dim NodeEnum As System.Collections.IEnumerator = tv.Nodes.GetEnumerator()
            'Hauptknoten < filename>
            If (NodeEnum.MoveNext()) Then
                root1 = NodeEnum.Current
                ' The root keeps its raw Tag as the path; only its descendants get paths relative to
                ' sRoot.
                OBJDATEI.WriteLine("<" & ElementName(root1) & " sFilename=" & """" & System.Security.SecurityElement.Escape(root1.Tag) & """" & ">")
                'Unterknoten
                Call expandNode(root1, sRoot)
            End If


            OBJDATEI.WriteLine("</a>")
        Finally
            OBJDATEI.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the children first and then the closing tag, so each call closes the element its
    ''' caller opened.
    ''' </summary>
    Private Shared Sub expandNode(ByVal rootNode As System.Windows.Forms.TreeNode, ByVal sRoot As String)
        Dim myEnum As System.Collections.IEnumerator
        myEnum = rootNode.Nodes.GetEnumerator
        Dim sText As String
        Dim converter As TreeviewToXML
        converter = New TreeviewToXML
        sText = ElementName(rootNode)
        'allen nodes
        Do While myEnum.MoveNext
            Dim singlenode As System.Windows.Forms.TreeNode = myEnum.Current
            'wenn keine Kinder ==> abschließendes </node>
            If singlenode.GetNodeCount(True) = 0 Then
                OBJDATEI.Write("<" & ElementName(singlenode) & " sFilename=" & """" & System.Security.SecurityElement.Escape(converter.killRoot(singlenode.Tag, sRoot)) & """" & "/>")
            Else
                '<node>
                OBJDATEI.Write("<" & ElementName(singlenode) & " sFilename=" & """" & System.Security.SecurityElement.Escape(converter.killRoot(singlenode.Tag, sRoot)) & """" & ">")
            End If

            If singlenode.GetNodeCount(True) > 0 Then
                Call expandNode(singlenode, sRoot)
            End If
        Loop
        OBJDATEI.Write("</" & sText & ">")
        OBJDATEI.WriteLine("")
    End Sub

    ''' <summary>
    ''' The name a node's element is written under; its opening and closing tags both use it.
    ''' </summary>
    Private Shared Function ElementName(ByVal node As System.Windows.Forms.TreeNode) As String
        Return System.Xml.XmlConvert.EncodeLocalName(System.IO.Path.GetFileNameWithoutExtension(node.Text))
    End Function

    Public Function killRoot(ByVal sItem As String, ByVal sRoot As String) As String
        killRoot = ""
        If Not (sItem Is Nothing) Then
            ' Only tags containing ":\" after the first character are made relative; any other
            ' tag gives an empty path.
            If sItem.IndexOf(":\") > 0 Then
                ' sItem must start with sRoot, e.g. sRoot "C:\root" and tag "C:\root\a.txt" give
                ' "..\..\a.txt". A tag shorter than sRoot throws.
                sItem = sItem.Substring(sRoot.Length())
                sItem = sItem.Replace("\", "\")
                killRoot = "..\.." + sItem
            Else : killRoot = ""
            End If
        End If


    End Function
End Class
End Namespace
