''' <summary>The parameter loader opened as FirstForm opens it, offline.</summary>
<Collection("UI")>
Public Class LoaderTests

    <Fact>
    Public Sub OfflineLoaderFillsTreeAndGrid()
        Dim f = TestSupport.OpenLoader()
        Assert.True(f.DataGridView1.RowCount > 0)
    End Sub

End Class
