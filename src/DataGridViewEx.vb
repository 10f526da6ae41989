''' <summary>
''' The parameter grid of mainForm and MultiStation's station grid. Under Mono it also stands in
''' for the current cell's dirty state, which Mono keeps in a field it never sets:
''' IsCurrentCellDirty stays False and CurrentCellDirtyStateChanged never comes, yet the
''' CellValidating (typed values, station ticks) and mainForm's CurrentCellDirtyStateChanged (mask
''' check boxes) handlers act only on a dirty cell. Mono also
''' repaints no cell whose colour alone changed, so after an edit or a click the grid is repainted.
''' The .NET grid has no such field, so there none of this changes anything.
''' </summary>
Public Class DataGridViewEx
    Inherits DataGridView

    Private Shared ReadOnly m_DirtyField As Reflection.FieldInfo = GetType(DataGridView).GetField("isCurrentCellDirty", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
    Private Shared ReadOnly m_VScrollHandler As Reflection.MethodInfo = GetType(DataGridView).GetMethod("OnVScrollBarScroll", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
    Private Shared ReadOnly m_FirstRowField As Reflection.FieldInfo = GetType(DataGridView).GetField("first_row_index", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
    Private m_ValidatingDepth As Integer

    ''' <summary>
    ''' Mono only stores the row it is given here, and it scrolls to a new current cell by the
    ''' heights of all rows in between, hidden ones too, so after a block's rows were filtered the
    ''' view began at a later row or came up empty. Here the scroll bar is set to the height of the
    ''' visible rows above that row, and Mono's own scroll handler shows the rows from there.
    ''' </summary>
    Public Shadows Property FirstDisplayedScrollingRowIndex() As Integer
        Get
            Return MyBase.FirstDisplayedScrollingRowIndex
        End Get
        Set(ByVal value As Integer)
            MyBase.FirstDisplayedScrollingRowIndex = value
            If m_VScrollHandler Is Nothing Then Return
            Dim top As Integer = Rows.Cast(Of DataGridViewRow)().Take(value).Where(Function(r) r.Visible).Sum(Function(r) r.Height)
            VerticalScrollBar.Value = Math.Min(top, VerticalScrollBar.Maximum)
            m_VScrollHandler.Invoke(Me, New Object() {Me, New ScrollEventArgs(ScrollEventType.ThumbPosition, VerticalScrollBar.Value)})
        End Set
    End Property

    ''' <summary>
    ''' The same holds when a key (Return, Down, Up ...) moves the current cell under Mono. Mono also
    ''' moves Up onto the row above even when it is hidden, then back down to the next visible row,
    ''' and clears the current cell when Down or Return finds no visible row below. So in a list whose
    ''' rows are not next to each other Up goes to the visible row above, the last row stays current,
    ''' and the view keeps its first row or scrolls the least that shows the current row whole.
    ''' </summary>
    Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
        If m_VScrollHandler Is Nothing OrElse CurrentCell Is Nothing Then Return MyBase.ProcessDataGridViewKey(e)
        Dim cell As DataGridViewCell = CurrentCell
        Dim first As Integer = CInt(m_FirstRowField.GetValue(Me))
        Dim visible = Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Visible)
        Dim above As DataGridViewRow = visible.LastOrDefault(Function(r) r.Index < cell.RowIndex)
        Dim processed As Boolean = e.KeyData = Keys.Up AndAlso above IsNot Nothing
        If processed Then CurrentCell = Me(cell.ColumnIndex, above.Index) Else processed = MyBase.ProcessDataGridViewKey(e)
        If CurrentCell Is Nothing Then CurrentCell = cell
        If CurrentCell Is Nothing Then Return processed
        Dim row As Integer = CurrentCell.RowIndex
        Dim room As Integer = ClientSize.Height - If(ColumnHeadersVisible, ColumnHeadersHeight, 0) - If(HorizontalScrollBar.Visible, HorizontalScrollBar.Height, 0)
        first = Math.Min(first, row)
        Do While first < row AndAlso visible.Where(Function(r) r.Index >= first AndAlso r.Index <= row).Sum(Function(r) r.Height) > room
            first = visible.First(Function(r) r.Index > first).Index
        Loop
        FirstDisplayedScrollingRowIndex = first
        Return processed
    End Function

    Private Sub SetCurrentCellDirty(ByVal dirty As Boolean)
        If m_DirtyField Is Nothing OrElse CBool(m_DirtyField.GetValue(Me)) = dirty Then Return
        m_DirtyField.SetValue(Me, dirty)
        OnCurrentCellDirtyStateChanged(EventArgs.Empty)
    End Sub

    ''' <summary>Typing in a text cell or choosing in a list cell makes it dirty.</summary>
    Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
        MyBase.OnEditingControlShowing(e)
        RemoveHandler e.Control.TextChanged, AddressOf EditingControl_Changed
        AddHandler e.Control.TextChanged, AddressOf EditingControl_Changed
        If TypeOf e.Control Is ComboBox Then
            RemoveHandler CType(e.Control, ComboBox).SelectedIndexChanged, AddressOf EditingControl_Changed
            AddHandler CType(e.Control, ComboBox).SelectedIndexChanged, AddressOf EditingControl_Changed
        End If
    End Sub

    Private Sub EditingControl_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If IsCurrentCellInEditMode AndAlso Not Equals(CurrentCell.EditedFormattedValue, CurrentCell.FormattedValue) Then SetCurrentCellDirty(True)
    End Sub

    ''' <summary>Ticking a check box cell makes it dirty.</summary>
    Protected Overrides Sub OnCellContentClick(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnCellContentClick(e)
        If TypeOf CurrentCell Is DataGridViewCheckBoxCell AndAlso IsCurrentCellInEditMode Then SetCurrentCellDirty(True)
        If m_DirtyField IsNot Nothing Then Invalidate()
    End Sub

    ''' <summary>
    ''' A validated cell is clean again. An EndEdit inside a CellValidating handler validates once
    ''' more under Mono and finds the cell clean, as .NET does. Mono's CommitEdit stores the text it
    ''' read before validating, so a value the handler wrote itself is put back afterwards.
    ''' </summary>
    Protected Overrides Sub OnCellValidating(ByVal e As DataGridViewCellValidatingEventArgs)
        If m_DirtyField Is Nothing Then
            MyBase.OnCellValidating(e)
            Return
        End If
        m_ValidatingDepth += 1
        Try
            If m_ValidatingDepth > 1 Then SetCurrentCellDirty(False)
            Dim cell As DataGridViewCell = CurrentCell
            Dim before As Object = If(cell Is Nothing, Nothing, cell.Value)
            MyBase.OnCellValidating(e)
            If m_ValidatingDepth = 1 AndAlso Not e.Cancel AndAlso cell IsNot Nothing AndAlso Not Equals(before, cell.Value) Then
                Dim written As Object = cell.Value
                BeginInvoke(New MethodInvoker(Sub() cell.Value = written))
            End If
        Finally
            m_ValidatingDepth -= 1
        End Try
        If m_ValidatingDepth = 0 Then
            SetCurrentCellDirty(False)
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnCellEndEdit(e)
        SetCurrentCellDirty(False)
    End Sub

End Class
