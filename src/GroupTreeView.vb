Imports System.Xml

''' <summary>
''' The block tree of the parameter loader, built from the Group resource:
''' &lt;Group&gt;&lt;Block ID="0" Name="All"&gt;&lt;Block ID="01" Name="..."/&gt;...&lt;/Block&gt;&lt;/Group&gt;.
''' Each node shows Name and carries ID as its Tag, the block prefix (or "U…" list filter) that
''' mainForm.SelectGridData takes; every ID → Name also goes into m_BlockNameHashtable for the
''' report's block headings.
''' </summary>
Public Class GroupTreeView
    Inherits TreeView

    Public Sub New(ByVal doc As XmlDocument)
        AddNodes(doc.DocumentElement, Nodes)
    End Sub

    Private Sub AddNodes(ByVal parent As XmlNode, ByVal treeNodes As TreeNodeCollection)
        For Each child As XmlNode In parent.ChildNodes
            If child.NodeType <> XmlNodeType.Element Then Continue For
            Dim elem As XmlElement = DirectCast(child, XmlElement)
            Dim node As New TreeNode(elem.GetAttribute("Name"))
            node.Tag = elem.GetAttribute("ID")
            m_BlockNameHashtable(node.Tag) = node.Text
            treeNodes.Add(node)
            AddNodes(elem, node.Nodes)
        Next
    End Sub

End Class
