''' <summary>
''' Chooses the value of a button row of the loader's grid from its long list: the ComboboxGroup
''' whose ID is the cell's Tag, in the numbering getXMLComboItem uses. OK applies the choice the
''' way the list branch of mainForm.DataGridView1_CellValidating does; Cancel changes nothing.
''' </summary>
Public Class ComboboxSelectForm

#Region "Class variables"
    Private m_tFont As Font
    Private m_Cell As DataGridViewButtonCell
    Private m_RowIndex As Integer
    ''' <summary>Item number of each entry of ItemListBox, in the same order.</summary>
    Private m_ItemNo As New List(Of Integer)
#End Region

    Public Sub New(ByVal cell As DataGridViewButtonCell, ByVal rowIndex As Integer)
        m_Cell = cell
        m_RowIndex = rowIndex
        ' This call is required by the designer.
        InitializeComponent()
        ' Must run before ResetControlValues, which applies m_tFont.
        InitializeSettings()
        ResetControlValues()
    End Sub

#Region "Class methods"
    Private Sub ResetControlValues()
        Icon = My.Resources.PXFLoader
        Font = m_tFont
        ItemLabel.Font = m_tFont
        ItemListBox.Font = m_tFont
        With m_dataTable.Rows(m_RowIndex)
            Text = .Item("AbbrName").ToString
            ItemLabel.Text = .Item("Name").ToString
        End With
    End Sub

    Private Sub InitializeSettings()
        m_tFont = My.Settings.Font
    End Sub

    ''' <summary>
    ''' Lists every number of the group's Major ranges that getXMLComboItem names, first range
    ''' first, and selects the row's PCValue.
    ''' </summary>
    Private Sub ComboboxSelectForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim groupId As Integer = CInt(m_Cell.Tag)
        Dim mText As String
        ItemListBox.Items.Clear()
        m_ItemNo.Clear()
        ItemListBox.BeginUpdate()
        For Each majorNode As System.Xml.XmlNode In xmlComboboxDoc.SelectNodes("//ComboboxGroup[@ID='" & groupId.ToString & "']/Major")
            For n As Integer = CInt(majorNode.Attributes("StartNo").Value) To CInt(majorNode.Attributes("EndNo").Value)
                mText = getXMLComboItem(groupId, n)
                If mText <> "" AndAlso Not m_ItemNo.Contains(n) Then
                    m_ItemNo.Add(n)
                    ItemListBox.Items.Add(mText)
                End If
            Next
        Next
        ItemListBox.EndUpdate()
        ItemListBox.SelectedIndex = m_ItemNo.IndexOf(CInt(m_dataTable.Rows(m_RowIndex).Item("PCValue")))
        ActiveControl = ItemListBox
    End Sub

    ''' <summary>
    ''' Applies item number mNo to the row: refused (False) above a positive Max; otherwise, when
    ''' it differs, PCValue, the cell text, the alarm limits, the PV type/unit or decimal-point
    ''' follow-ups and the cell colour against InitValue; then Recalculation by the row's flag.
    ''' </summary>
    Friend Function ApplyChoice(ByVal mNo As Integer) As Boolean
        Dim owner As mainForm = CType(m_Cell.DataGridView.FindForm(), mainForm)
        With m_dataTable.Rows(m_RowIndex)
            ' A Max of 0 or less means the number is not capped.
            If .Item("Max") > 0 AndAlso mNo > .Item("Max") Then Return False

            If .Item("PCValue") <> mNo Then
                .Item("PCValue") = mNo
                m_Cell.Value = getXMLComboItem(CInt(m_Cell.Tag), mNo)

                Dim wAlarmCnt As Integer = owner.CheckAlarm(m_RowIndex)
                If wAlarmCnt >= 0 Then
                    owner.SetAlarm(wAlarmCnt, mNo)
                End If
                If m_RowIndex = ROW_PVT Or m_RowIndex = ROW_PVU Then
                    owner.PvTPvUChange(1)
                End If
                If m_RowIndex = ROW_PVD Then
                    owner.PvTPvUChange(2)
                End If

                If m_Cell.Value = .Item("InitValue") Then
                    m_Cell.Style.ForeColor = owner.m_CharColor(NORMAL_ITEM_COLOR)
                Else
                    m_Cell.Style.ForeColor = owner.m_CharColor(UPDATE_ITEM_COLOR)
                End If
            End If

            If CStr(.Item("Recalculation")).Equals("1") Then
                owner.Recalculation(0)
            ElseIf CStr(.Item("Recalculation")).Equals("9") Then
                owner.Recalculation(0)
                owner.setMask()
            End If
        End With
        Return True
    End Function

    Private Sub Ok_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok_Button.Click
        ' With nothing selected, OK leaves the row as it was.
        If ItemListBox.SelectedIndex >= 0 Then
            If Not ApplyChoice(m_ItemNo(ItemListBox.SelectedIndex)) Then
                MsgBox(GetXMLMessage("errorInput3"), MsgBoxStyle.Critical, Text)
                ItemListBox.Focus()
                Exit Sub
            End If
        End If
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub
#End Region

End Class
