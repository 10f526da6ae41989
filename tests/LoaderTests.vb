Imports System.Reflection

''' <summary>The parameter loader opened as FirstForm opens it, offline.</summary>
Public Class LoaderTests

    <Fact>
    Public Sub OfflineLoaderFillsTreeAndGridFromTheResources()
        Dim f = TestSupport.OpenLoader()
        Click(f, "ToolStripMenuItemAllList_Click")
        Assert.Equal(52, f.DataGridView1.RowCount)
        Dim row = CInt(m_AbbrNameHashtable("PVF"))
        Assert.Equal(row, CInt(m_AdressHashtable(40345L)))
        Assert.Equal("150.0", f.DataGridView1.Item("Value", row).Value)
        Assert.Equal("PXF*", f.PILCToolStripStatusLabel.Text.Trim())

        Dim tree = CType(GetType(mainForm).GetField("m_groupTreeView", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), TreeView)
        Dim blocks = tree.Nodes(0).Nodes.Cast(Of TreeNode)()
        Assert.Equal({"Input", "Control", "Output", "Alarm", "System"}, blocks.Select(Function(n) n.Text).ToArray())
        Assert.Equal("Alarm", GetBlockName("04"))
        tree.SelectedNode = blocks.First(Function(n) n.Text = "Control")
        Assert.Equal(6, f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Count(Function(r) r.Visible))
    End Sub

End Class
