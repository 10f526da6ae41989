Imports System.Reflection

''' <summary>The parameter loader opened as FirstForm opens it, offline.</summary>
Public Class LoaderTests

    <Fact>
    Public Sub OfflineLoaderFillsTreeAndGridFromTheResources()
        Dim f = TestSupport.OpenLoader()
        Click(f, "ToolStripMenuItemAllList_Click")
        Assert.Equal(52, f.DataGridView1.RowCount)
        ' PVF's row found by abbreviation is the same as the one found by register address 40345.
        Dim row = CInt(m_AbbrNameHashtable("PVF"))
        Assert.Equal(row, CInt(m_AdressHashtable(40345L)))
        Assert.Equal("150.0", f.DataGridView1.Item("Value", row).Value)
        ' Offline, the status bar shows the generic model PXF*.
        Assert.Equal("PXF*", f.PILCToolStripStatusLabel.Text.Trim())

        ' The group tree is private to the form and is read by reflection.
        Dim tree = CType(GetType(mainForm).GetField("m_groupTreeView", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), TreeView)
        Dim blocks = tree.Nodes(0).Nodes.Cast(Of TreeNode)()
        ' The tree's root holds five blocks; block code 04 names Alarm.
        Assert.Equal({"Input", "Control", "Output", "Alarm", "System"}, blocks.Select(Function(n) n.Text).ToArray())
        Assert.Equal("Alarm", GetBlockName("04"))
        tree.SelectedNode = blocks.First(Function(n) n.Text = "Control")
        ' Selecting a block shows only its rows: 6 for Control.
        Assert.Equal(6, f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Count(Function(r) r.Visible))

        ' A block low in the list, chosen after the All view was scrolled to its end, is displayed
        ' whole from its first row.
        Click(f, "ToolStripMenuItemAllList_Click")
        ' Making the last row current scrolls the All view to its end.
        f.DataGridView1.CurrentCell = f.DataGridView1(3, f.DataGridView1.RowCount - 1)
        f.DataGridView1.Refresh()
        ' Selecting the Alarm block's first child shows its rows from the first one, A1tP to A6tP.
        tree.SelectedNode = blocks.First(Function(n) n.Text = "Alarm").Nodes(0)
        f.DataGridView1.Refresh()
        Dim displayed = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Visible AndAlso r.Displayed)
        Assert.Equal({"A1tP", "A2tP", "A3tP", "A4tP", "A5tP", "A6tP"}, displayed.Select(Function(r) CStr(r.Cells("AbbrName").Value)).ToArray())
    End Sub

End Class
