' Validates and applies edits made in the Value column of a parameter grid, refreshes the shown
' values, units and input ranges, picks cell colors, and loads raw values from a CSV file. Rows of
' m_dataTable match DataGridView1 rows by index, and each row's PCValue is the stored raw value
' from which the shown text is derived. A single shared m_tParameter object is reloaded with one
' row's settings before each conversion, so every conversion must set all the fields it relies on
' first. Edits write PCValue and the cell text, then call Recalculation and GridValueCompare.
' CSVToDataGrid writes only PCValue, so the grid shows loaded values only once Recalculation runs.
Imports System.IO
Imports System.Text
Imports System.Drawing.Color


Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

#Region "Form Display Constant"

    '************************************************
    '   For Form Display
    '************************************************

#End Region

#Region "Formula utility process"

#Region "Grid Cell event procedure"

    '-----------------------------------------------------------------------------
    '　機能：セルの入力が終了した直後
    '  引数：sender：イベント発生オブジェクト
    '        e：イベント発生時のパラメータ
    ' 戻り値：なし
    '-----------------------------------------------------------------------------
    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)

        Dim mDataGridView As DataGridView = CType(sender, DataGridView)
        ' Cleared at the start of every validation and set True only on the paths that reject
        ' input, so it tells callers whether the most recent edit was refused.
        m_DataCheckFlag = False

        ' Any unexpected exception inside the handler is only reported through MessageOutPut, and
        ' e.Cancel is left as it was at that point.
        Try
            '新行以外
            '入力が完了した場合

            If e.RowIndex <> mDataGridView.NewRowIndex AndAlso mDataGridView.IsCurrentCellDirty Then

                ' The new row is skipped, and only cells with uncommitted edits are checked, so
                ' leaving a cell without typing does nothing. Negative indexes belong to header
                ' cells.
                If e.RowIndex >= 0 Then

                    If mDataGridView.Columns(e.ColumnIndex).Name = "Value" Then

                        ' Text identical to the current formatted value is treated as no change:
                        ' the pending edit is discarded and no conversion, recalculation or
                        ' recoloring runs.
                        If e.FormattedValue = mDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue Then
                            mDataGridView.CancelEdit()
                            e.Cancel = True
                        Else

                            If mDataGridView.Columns(e.ColumnIndex).Name = "Value" Then
                                Dim errMesg As String
                                Dim Pc As Long
                                Dim mStr As String
                                Dim wSt As String
                                Dim wBitStr As String
                                ' The row's Recalculation code is read before branching and used
                                ' once the value is accepted: "1" refreshes numeric rows, "9" also
                                ' reapplies the mask, and any other code skips the refresh.
                                mStr = CStr(m_dataTable.Rows(e.RowIndex).Item("Recalculation"))
                                '数値データ
                                If ((IsDBNull(m_dataTable.Rows(e.RowIndex).Item("AttrString")) = True) _
                                                 Or (m_dataTable.Rows(e.RowIndex).Item("AttrString").Equals(""))) Then
                                    ' A row is numeric when AttrString is DBNull or empty. Rows
                                    ' with a combo-box cell go to the index branch, and all other
                                    ' rows are committed as plain text.
                                    Dim myInputFlag As Boolean

                                    '書式エラーチェック
                                    If mDataGridView.CurrentCell.EditedFormattedValue.Equals("") Then
                                        ' Empty input is rejected before any parse is attempted.
                                        MessageOutPut(GetXMLMessage("errorInput1"), MessageOutNum)           '"入力データに誤りがあります.")
                                        mDataGridView.CancelEdit()
                                        e.Cancel = True
                                        m_DataCheckFlag = True
                                        Exit Sub
                                    End If

                                    myInputFlag = True
                                    Dim myInputFlagNum As Integer = 0

                                    ' The formula code chooses the parse. With 10 the text is
                                    ' parsed as binary, so "1010" gives 10. With 11 it is parsed
                                    ' as hex, so "00FF" gives 255. Any other code uses CDbl, which
                                    ' follows the current culture. Any parse exception, including
                                    ' overflow, marks the input as bad.
                                    Try

                                        If m_dataTable.Rows(e.RowIndex).Item("Formula") = 10 Then
                                            m_tParameter.Value = System.Convert.ToInt32(CStr(mDataGridView.CurrentCell.EditedFormattedValue), 2)
                                        ElseIf m_dataTable.Rows(e.RowIndex).Item("Formula") = 11 Then
                                            m_tParameter.Value = System.Convert.ToInt32(CStr(mDataGridView.CurrentCell.EditedFormattedValue), 16)
                                        Else

                                            '浮動小数点に変換
                                            m_tParameter.Value = CDbl(mDataGridView.CurrentCell.EditedFormattedValue)

                                        End If

                                    Catch ex As Exception
                                        myInputFlag = False
                                    End Try

                                    If Not myInputFlag Then
                                        MessageOutPut(GetXMLMessage("errorInput2"), MessageOutNum)
                                        mDataGridView.CancelEdit()
                                        e.Cancel = True
                                        m_DataCheckFlag = True
                                        Exit Sub
                                    End If

                                    'データの入力値をPCに代入
                                    Pc = CLng(m_dataTable.Rows(ROW_PVB).Item("PCValue"))
                                    ' The PVb, PVd and PVf rows are read fresh on every edit so
                                    ' the conversion sees their current raw values. After these
                                    ' assignments Pc still holds the PVf value, and that is what
                                    ' FormulaToPCValue receives.
                                    m_tParameter.Pvb = Pc
                                    Pc = CLng(m_dataTable.Rows(ROW_PVD).Item("PCValue"))
                                    m_tParameter.Pvd = Pc
                                    Pc = CLng(m_dataTable.Rows(ROW_PVF).Item("PCValue"))
                                    m_tParameter.Pvf = Pc

                                    'パラメータの設定
                                    With m_dataTable.Rows(e.RowIndex)
                                        ' These row settings are written after Value, so limits
                                        ' and formula left over from a previously converted row
                                        ' are replaced before rounding and conversion.
                                        m_tParameter.AbbrName = CStr(.Item("AbbrName"))
                                        m_tParameter.Max = CLng(.Item("Max"))
                                        m_tParameter.Min = CLng(.Item("Min"))
                                        m_tParameter.InpMax = CDbl(.Item("InpMax"))
                                        m_tParameter.InpMin = CDbl(.Item("InpMin"))
                                        m_tParameter.Formula = CInt(.Item("Formula"))
                                        m_tParameter.FloatPoint = CStr(.Item("FloatPoint"))
                                    End With

                                    'Update StrValue
                                    m_tParameter.FormulaRound()

                                    myInputFlag = True
                                    Try
                                        ' The edit is rejected when the conversion returns False
                                        ' or throws.
                                        myInputFlag = m_tParameter.FormulaToPCValue(Pc)             'Value -> PC
                                    Catch ex As Exception
                                        myInputFlag = False
                                    End Try
                                    ' InputCheck runs even after a failed conversion, using
                                    ' whatever PCValue the parameter object holds. A negative
                                    ' result also rejects the edit: -2 and -3 get their own
                                    ' messages, and other negatives get the generic errorInput3.
                                    myInputFlagNum = InputCheck(e.RowIndex, m_tParameter.Value, m_tParameter.PCValue)
                                    If Not myInputFlag _
                                    Or myInputFlagNum < 0 Then
                                        If myInputFlagNum < 0 Then
                                            If myInputFlagNum = -2 Then ' PvT/PvU設定不具合 (弁別レベル>警報耐圧)
                                                errMesg = GetXMLMessage("errorPvTPvb")
                                            ElseIf myInputFlagNum = -3 Then ' 不感帯 (警報上限と警報下限の差)
                                                errMesg = GetXMLMessage("errorSvhSvL")
                                            Else
                                                errMesg = GetXMLMessage("errorInput3")            ' 判定誤り
                                            End If
                                        Else
                                            errMesg = GetXMLMessage("errorInput3")            ' 判定誤り
                                        End If
                                        ' A rejected edit leaves the table untouched: the message
                                        ' is shown, the edit is cancelled, the cell keeps focus
                                        ' and the flag is set.
                                        MessageOutPut(errMesg, MessageOutNum)
                                        mDataGridView.CancelEdit()
                                        e.Cancel = True
                                        m_DataCheckFlag = True
                                        Exit Sub
                                    End If

                                    'Update StrValue
                                    m_tParameter.FormulaToValue()

                                    ' The edit is committed before the cell text is overwritten,
                                    ' so the cell shows the normalized form rather than the typed
                                    ' text.
                                    mDataGridView.EndEdit()

                                    'Update PCValue
                                    m_dataTable.Rows(e.RowIndex).Item("PCValue") = m_tParameter.PCValue

                                    'Update DataGrid Value
                                    With mDataGridView.Rows(e.RowIndex).Cells("Value")
                                        ' Binary display is zero-padded to four digits: PCValue 5
                                        ' gives "101", which becomes "0" & "101" = "0101". Hex
                                        ' uses "X4", so 255 shows as "00FF". Other formulas use
                                        ' the parameter's own formatting.
                                        If m_dataTable.Rows(e.RowIndex).Item("Formula") = 10 Then
                                            wSt = System.Convert.ToString(m_tParameter.PCValue, 2)
                                            wBitStr = "0000"
                                            wSt = wBitStr.Substring(0, (4 - wSt.Length)) & wSt
                                            .Value = wSt
                                        ElseIf m_dataTable.Rows(e.RowIndex).Item("Formula") = 11 Then
                                            .Value = Format(m_tParameter.PCValue, "X4")
                                        Else
                                            .Value = m_tParameter.FormatValue()
                                        End If
                                    End With

                                    '初期値と比較して文字色を変更する
                                    If mDataGridView.Rows(e.RowIndex).Cells("Value").Value _
                                                        = m_dataTable.Rows(e.RowIndex).Item("InitValue") Then
                                        ' The normal color marks text equal to the row's
                                        ' InitValue. Any difference gets the update color.
                                        mDataGridView.Rows(e.RowIndex).Cells("Value").Style.ForeColor = m_CharColor(NORMAL_ITEM_COLOR)
                                    Else
                                        mDataGridView.Rows(e.RowIndex).Cells("Value").Style.ForeColor = m_CharColor(UPDATE_ITEM_COLOR)
                                    End If

                                    '下限、上限の変更
                                    If e.RowIndex = ROW_SVL Or e.RowIndex = ROW_SVH Then
                                        ' Edits to the SvL or SvH rows also change the limits used
                                        ' by other rows, so setMinMaxBySvLSvh is called right
                                        ' after.
                                        setMinMaxBySvLSvh()
                                    End If

                                ElseIf TypeOf (mDataGridView.CurrentCell) Is DataGridViewComboBoxCell Then 'comboBox


                                    Dim mComboBoxCell As DataGridViewComboBoxCell = CType(mDataGridView.CurrentCell, DataGridViewComboBoxCell)
                                    ' The chosen item text is mapped back to its index in the
                                    ' cell's item list, and that index is what is stored as
                                    ' PCValue.
                                    Dim PVInt As Integer = CInt(GetIndexByString(mComboBoxCell.Items, CStr(mDataGridView.CurrentCell.EditedFormattedValue)))

                                    ' A positive Max caps the selectable index. A Max of zero or
                                    ' less leaves any index allowed.
                                    If m_dataTable.Rows(e.RowIndex).Item("Max") > 0 Then
                                        If PVInt > m_dataTable.Rows(e.RowIndex).Item("Max") Then
                                            MessageOutPut(GetXMLMessage("errorInput3"), MessageOutNum)           '"入力データに誤りがあります.")
                                            mDataGridView.CancelEdit()
                                            e.Cancel = True
                                            m_DataCheckFlag = True
                                            Exit Sub
                                        End If
                                    End If

                                    ' The selection is committed before the table is compared and
                                    ' updated.
                                    mDataGridView.EndEdit()

                                    ' The table update, the alarm handling, the PvT/PvU handling
                                    ' and the recoloring run only when the selected index differs
                                    ' from the stored PCValue.
                                    If m_dataTable.Rows(e.RowIndex).Item("PCValue") <> PVInt Then

                                        'Update PCValue
                                        m_dataTable.Rows(e.RowIndex).Item("PCValue") = PVInt


                                        'AlarmCheck('SW, Relay, Alarm')
                                        Dim wAlarmCnt As Integer
                                        ' A non-negative result from CheckAlarm is passed on to
                                        ' SetAlarm together with the new index. A negative result
                                        ' skips SetAlarm.
                                        wAlarmCnt = CheckAlarm(e.RowIndex)
                                        If wAlarmCnt >= 0 Then
                                            SetAlarm(wAlarmCnt, PVInt)                             '上部、下部警報上限、下限'
                                        End If

                                        ' Changing the PvT or PvU row calls PvTPvUChange with 1,
                                        ' and changing the PvD row calls it with 2.
                                        If e.RowIndex = ROW_PVT Or e.RowIndex = ROW_PVU Then
                                            '弁別レベル、警報耐圧
                                            PvTPvUChange(1)

                                        End If

                                        If e.RowIndex = ROW_PVD Then
                                            ' PV関連-PVd
                                            PvTPvUChange(2)

                                        End If

                                        '初期値と比較して文字色を変更する
                                        If mDataGridView.Rows(e.RowIndex).Cells("Value").Value = m_dataTable.Rows(e.RowIndex).Item("InitValue") Then
                                            mDataGridView.Rows(e.RowIndex).Cells("Value").Style.ForeColor = m_CharColor(NORMAL_ITEM_COLOR)
                                        Else
                                            mDataGridView.Rows(e.RowIndex).Cells("Value").Style.ForeColor = m_CharColor(UPDATE_ITEM_COLOR)
                                        End If

                                    End If
                                Else
                                    '文字列の場合
                                    mDataGridView.EndEdit()

                                End If

                                'Value update
                                If mStr.Equals("1") Then
                                    ' Recalculation(0) refreshes only numeric rows. The combo and
                                    ' button pass runs only when the flag is 2.
                                    Recalculation(0)
                                ElseIf mStr.Equals("9") Then
                                    Recalculation(0)
                                    setMask()
                                End If

                                ' Runs after every accepted change, whichever branch handled it.
                                GridValueCompare()

                            End If

                        End If

                    End If

                End If

            End If

        Catch ex As Exception
            ' Reports the exception text and does not cancel the edit.
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub

    '-----------------------------------------------------------------------------
    '　機能：セルがクリックされた場合
    '  引数：sender：イベント発生オブジェクト
    '        e：イベント発生時のパラメータ
    ' 戻り値：なし
    '-----------------------------------------------------------------------------
    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        Dim mDataGridView As DataGridView = CType(sender, DataGridView)

        Try

            ' Only button cells in the Value column respond. Other clicks are ignored.
            If mDataGridView.Columns(e.ColumnIndex).Name = "Value" AndAlso TypeOf (mDataGridView.CurrentCell) Is DataGridViewButtonCell Then

                With mDataGridView

                    Dim myCell As DataGridViewButtonCell = CType(.CurrentCell, DataGridViewButtonCell)
                    ' The dialog receives the clicked cell and its row index. Any value it chooses
                    ' is handled inside ComboboxSelectForm.
                    Dim myForm As New ComboboxSelectForm(myCell, e.RowIndex)

                    .CurrentCell = myCell
                    ' ShowDialog blocks until the dialog closes. The form is then disposed and the
                    ' grid is compared again.
                    myForm.ShowDialog()
                    myForm.Dispose()
                    GridValueCompare()
                End With

            End If

        Catch ex As Exception
            ' Reports the exception text and does nothing further.
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub

#End Region

#End Region

#Region "Grid Value & format control"

    '*********************************************************
    'FormulaからValueへの計算
    '
    'V:ローカル変数
    '
    '*********************************************************
    Sub Recalculation(ByVal mFlag As Integer)

        Dim wPCFlag As Boolean
        Dim V As Double, Vswap1 As Double
        Dim wFPStr As String, wMaxMinStr As String
        Dim wMajor As Integer
        wFPStr = ""
        wMaxMinStr = ""

        Dim wUnit As String
        Dim wPCValue As Long
        Dim wPCInt As Integer
        Dim wComboBoxCell As DataGridViewComboBoxCell
        Dim wButtonCell As DataGridViewButtonCell

        Try
            'PVB
            wPCValue = CLng(m_dataTable.Rows(ROW_PVB).Item("PCValue"))
            m_tParameter.Pvb = wPCValue
            'PVD
            wPCValue = CLng(m_dataTable.Rows(ROW_PVD).Item("PCValue"))
            m_tParameter.Pvd = wPCValue
            'PVF
            wPCValue = CLng(m_dataTable.Rows(ROW_PVF).Item("PCValue"))
            m_tParameter.Pvf = wPCValue

            wUnit = ""
            ' The parameter is set up as the PVb row with formula 0, and the raw input limits are
            ' converted into Vswap1 and V.
            With m_tParameter
                .AbbrName = "PVb"
                .Min = INPUTMINVALUE
                .Max = INPUTMAXVALUE
                .FloatPoint = "PVd"
                .Formula = 0

                .PCValue = .Min
                Vswap1 = .FormulaToValue()

                .PCValue = .Max
                V = .FormulaToValue()
            End With

            Dim mRow As Integer

            ' Flag 2 first rewrites combo-box and button cells from their stored PCValue. Any
            ' other flag refreshes numeric rows only.
            If mFlag = 2 Then

                For mRow = 0 To DataGridView1.RowCount - 1

                    ' Rows with NO_ADRESS, or with PCValue equal to PCDATA_MAX, are skipped in
                    ' both passes, so their cells keep whatever they show.
                    If m_dataTable.Rows(mRow).Item("Adress") = NO_ADRESS Then Continue For
                    If m_dataTable.Rows(mRow).Item("PCValue") = PCDATA_MAX Then Continue For
                    If (TypeOf DataGridView1.Rows(mRow).Cells("Value") Is DataGridViewComboBoxCell _
                                                Or TypeOf DataGridView1.Rows(mRow).Cells("Value") Is DataGridViewButtonCell) Then
                        wPCInt = CInt(m_dataTable.Rows(mRow).Item("PCValue"))
                        V = CDbl(m_dataTable.Rows(mRow).Item("Max"))
                        Vswap1 = CDbl(m_dataTable.Rows(mRow).Item("Min"))
                        wPCFlag = False
                        If TypeOf DataGridView1.Rows(mRow).Cells("Value") Is DataGridViewComboBoxCell Then
                            wComboBoxCell = CType(DataGridView1.Rows(mRow).Cells("Value"), DataGridViewComboBoxCell)
                            ' When Min and Max are both 0, the valid range is the item list itself
                            ' (0 to Count - 1). Otherwise it is Min to Max inclusive. For example,
                            ' Min 0, Max 0, three items and PCValue 3 gives a blank cell.
                            If V = 0 And Vswap1 = 0 Then
                                If wPCInt < 0 Or wPCInt >= wComboBoxCell.Items.Count Then
                                    wPCFlag = True                    'out of range
                                End If
                            Else
                                If wPCInt < Vswap1 Or wPCInt > V Then
                                    wPCFlag = True                    'out of range
                                End If
                            End If
                            If wPCFlag Then
                                DataGridView1.Rows(mRow).Cells("Value").Value = ""
                            Else
                                DataGridView1.Rows(mRow).Cells("Value").Value = wComboBoxCell.Items(wPCInt)
                            End If
                        ElseIf TypeOf DataGridView1.Rows(mRow).Cells("Value") Is DataGridViewButtonCell Then
                            wButtonCell = CType(DataGridView1.Rows(mRow).Cells("Value"), DataGridViewButtonCell)
                            Try
                                ' A missing or non-numeric Tag falls back to group 0 for
                                ' getXMLComboItem.
                                wMajor = CInt(wButtonCell.Tag)
                            Catch ex As Exception
                                wMajor = 0
                            End Try
                            ' Button cells show the text getXMLComboItem returns for the group in
                            ' the cell's Tag and the stored index.
                            DataGridView1.Rows(mRow).Cells("Value").Value = getXMLComboItem(wMajor, wPCInt)
                        End If
                    End If
                Next
            End If

            ' Second pass: numeric rows only. Each row's text and range are rebuilt from its
            ' stored raw value.
            For mRow = 0 To DataGridView1.RowCount - 1

                If m_dataTable.Rows(mRow).Item("Adress") = NO_ADRESS Then Continue For
                If m_dataTable.Rows(mRow).Item("PCValue") = PCDATA_MAX Then Continue For

                ' Numeric control
                If Not (TypeOf DataGridView1.Rows(mRow).Cells("Value") Is DataGridViewComboBoxCell _
                            Or TypeOf DataGridView1.Rows(mRow).Cells("Value") Is DataGridViewButtonCell) Then

                    'Currently set Value and Pc to Parameter Class
                    With m_dataTable.Rows(mRow)
                        ' The shared parameter is reloaded completely from this row before
                        ' FormulaToValue, so no setting carries over from the previous row.
                        m_tParameter.AbbrName = CStr(.Item("AbbrName"))
                        m_tParameter.Min = CLng(.Item("Min"))
                        m_tParameter.Max = CLng(.Item("Max"))
                        m_tParameter.FloatPoint = CStr(.Item("FloatPoint"))
                        m_tParameter.Formula = CInt(.Item("Formula"))
                        m_tParameter.PCValue = CLng(.Item("PCValue"))
                        m_tParameter.FormulaToValue()

                        '数値データ
                        'Operate Value
                        With DataGridView1.Rows(mRow).Cells

                            ' Formula 10 shows four binary digits, 11 shows four hex digits, and
                            ' 12 shows the character whose code is the raw value. All others use
                            ' the parameter's formatting.
                            If m_dataTable.Rows(mRow).Item("Formula") = 10 Then 'Binary
                                .Item("Value").Value = m_tParameter.ChangeToBinary( _
                                                       CLng(m_dataTable.Rows(mRow).Item("PCValue")), 4)
                            ElseIf m_dataTable.Rows(mRow).Item("Formula") = 11 Then 'Hex
                                .Item("Value").Value = Format(m_dataTable.Rows(mRow).Item("PCValue"), "X4")

                            ElseIf m_dataTable.Rows(mRow).Item("Formula") = 12 Then
                                .Item("Value").Value = Chr(CInt(m_dataTable.Rows(mRow).Item("PCValue"))).ToString
                            Else
                                .Item("Value").Value = m_tParameter.FormatValue()
                            End If
                        End With

                        ' Input Range
                        Dim wAllRange As String

                        ' The unit is resolved in one of four ways. Empty or DBNull gives no unit.
                        ' If the unit is a row name in m_AbbrNameHashtable and names this same
                        ' row, the cell text just written becomes the unit. If it names another
                        ' row, GetUnitNameByAbbrName supplies it. Otherwise the stored text is
                        ' used literally.
                        If Not IsDBNull(m_dataTable.Rows(mRow).Item("Unit")) AndAlso m_dataTable.Rows(mRow).Item("Unit") <> "" Then
                            If Not IsNothing(m_AbbrNameHashtable(m_dataTable.Rows(mRow).Item("Unit"))) Then
                                If m_dataTable.Rows(mRow).Item("Unit").Equals(m_dataTable.Rows(mRow).Item("AbbrName")) Then
                                    wUnit = CStr(DataGridView1.Rows(mRow).Cells.Item("Value").Value)
                                Else
                                    GetUnitNameByAbbrName(CStr(m_dataTable.Rows(mRow).Item("Unit")), wUnit)
                                End If
                            Else
                                wUnit = CStr(m_dataTable.Rows(mRow).Item("Unit"))
                            End If

                        Else    '入力単位なしの場合
                            wUnit = ""
                        End If

                        ' For formula codes below 8, the raw Min and Max are converted through the
                        ' formula. Their formatted results are stored as InpMin and InpMax and
                        ' also shown as the range ends. This leaves the parameter holding the Max
                        ' conversion.
                        If m_dataTable.Rows(mRow).Item("Formula") < 8 Then

                            m_tParameter.PCValue = m_tParameter.Min
                            m_tParameter.Value = m_tParameter.FormulaToValue()
                            m_dataTable.Rows(mRow).Item("InpMin") = m_tParameter.FormatValue()
                            wFPStr = m_tParameter.FormatValue()

                            m_tParameter.PCValue = m_tParameter.Max
                            m_tParameter.Value = m_tParameter.FormulaToValue()
                            m_dataTable.Rows(mRow).Item("InpMax") = m_tParameter.FormatValue()
                            wMaxMinStr = m_tParameter.FormatValue()

                        ElseIf m_dataTable.Rows(mRow).Item("Formula") = 8 Then 'ADC
                            ' Formula 8 uses a fixed input range of 0.0 to 99.59, whatever the
                            ' row's Min and Max are.
                            m_dataTable.Rows(mRow).Item("InpMin") = 0.0R
                            m_dataTable.Rows(mRow).Item("InpMax") = 99.59R
                            wFPStr = m_dataTable.Rows(mRow).Item("InpMin").ToString
                            wMaxMinStr = m_dataTable.Rows(mRow).Item("InpMax").ToString

                        ElseIf m_dataTable.Rows(mRow).Item("Formula") = 10 Then

                            '入力範囲の設定
                            m_dataTable.Rows(mRow).Item("InpMin") = m_dataTable.Rows(mRow).Item("Min")
                            ' For binary and hex rows the input range is the raw range itself.
                            ' Only its display differs, as four binary or four hex digits.
                            m_dataTable.Rows(mRow).Item("InpMax") = m_dataTable.Rows(mRow).Item("Max")

                            wFPStr = m_tParameter.ChangeToBinary( _
                                     CLng(m_dataTable.Rows(mRow).Item("Min")), 4)
                            wMaxMinStr = m_tParameter.ChangeToBinary( _
                                         CLng(m_dataTable.Rows(mRow).Item("Max")), 4)

                        ElseIf m_dataTable.Rows(mRow).Item("Formula") = 11 Then 'Hex

                            '入力範囲の設定
                            m_dataTable.Rows(mRow).Item("InpMin") = m_dataTable.Rows(mRow).Item("Min")
                            m_dataTable.Rows(mRow).Item("InpMax") = m_dataTable.Rows(mRow).Item("Max")

                            wFPStr = Format(m_dataTable.Rows(mRow).Item("Min"), "X4")
                            wMaxMinStr = Format(m_dataTable.Rows(mRow).Item("Max"), "X4")
                        End If
                        ' Range text is "min～max unit". For example, "0" and "15" with no unit
                        ' give "0～15 ", with a trailing space.
                        wAllRange = wFPStr & "～" & wMaxMinStr & " " & wUnit
                        If m_dataTable.Rows(mRow).Item("Adress") = NO_ADRESS Then
                            DataGridView1.Rows(mRow).Cells.Item("Unit").Value = ""
                        Else
                            DataGridView1.Rows(mRow).Cells.Item("Unit").Value = wUnit
                        End If

                        ' Read-only rows show no range, since they cannot be edited.
                        If m_dataTable.Rows(mRow).Item("ReadOnly") = 1 Then
                            DataGridView1.Rows(mRow).Cells.Item("Range").Value = ""
                        Else
                            DataGridView1.Rows(mRow).Cells.Item("Range").Value = wAllRange
                        End If

                    End With

                End If
            Next

            '処理結果画面に即座に表示(DoEvents)'
            My.Application.DoEvents()

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub

#End Region

#Region "Grid Color control"


    ''' <summary>
    ''' With the default flag 0, AbbrName cells of rows scaled by PVd and Value cells of read-only
    ''' rows are colored. Name cells get the read-only color on every call. Colors are only ever set
    ''' here, never reset.
    ''' </summary>
    Sub ReBGColor(Optional ByVal mFlag As Integer = 0)

        Dim mRow As Integer

        Try
            For mRow = 0 To (DataGridView1.RowCount - 1)
                If mFlag = 0 Then
                    If m_dataTable.Rows(mRow).Item("FloatPoint").Equals("PVd") Then
                        DataGridView1.Rows(mRow).Cells("AbbrName").Style.BackColor = m_BKColor(PVD_BK_COLOR)
                    End If
                    If m_dataTable.Rows(mRow).Item("ReadOnly") = 1 Then
                        DataGridView1.Rows(mRow).Cells("Value").Style.BackColor = m_BKColor(READONLY_BK_COLOR)
                    End If
                End If
                DataGridView1.Rows(mRow).Cells("Name").Style.BackColor = m_BKColor(READONLY_BK_COLOR)
            Next

            '処理結果画面に即座に表示(DoEvents)'
            My.Application.DoEvents()

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub

    ''' <summary>
    ''' Splits a hex code into two color choices for the caller. Returns True when the colors were
    ''' assigned, and False when an exception occurred.
    ''' </summary>
    Private Function GetBGColor(ByVal mStr As String, ByRef mColor As Color, ByRef nColor As Color) As Boolean

        Dim wValue As Integer
        Dim wPFlag As Boolean

        Try
            GetBGColor = True
            ' The "&" prefix turns the text into a Visual Basic numeric literal, so mStr is
            ' expected to start with the radix letter, as in "H0180".
            wValue = CInt("&" & mStr)

            ' The high byte picks the formula: "H0180" (384) selects ColorFormula1.
            Select Case wValue \ 256
                Case 1
                    wPFlag = ColorFormula1()
                Case 2
                    wPFlag = ColorFormula2()
                Case 3
                    wPFlag = ColorFormula3()

                Case 4
                    wPFlag = ColorFormula4()
                Case 5
                    wPFlag = ColorFormula5()
                Case 6
                    wPFlag = ColorFormula6()

                Case 7
                    wPFlag = ColorFormula7()
                Case 8
                    wPFlag = ColorFormula8()
                Case 9
                    wPFlag = ColorFormula9()

                Case 10
                    wPFlag = ColorFormulaA()
                Case 11
                    wPFlag = ColorFormulaB()
                ' A high byte outside 1 to 11 counts as a false result, so mColor falls back to
                ' m_BKColor(2).
                Case Else
                    wPFlag = False
            End Select

            If wPFlag Then
                ' The result of the selected ColorFormula picks m_BKColor(1) when True and
                ' m_BKColor(2) otherwise. Only RGB is copied, so the resulting color is fully
                ' opaque.
                mColor = Color.FromArgb(m_BKColor(1).R _
                                      , m_BKColor(1).G _
                                      , m_BKColor(1).B)
            Else
                mColor = Color.FromArgb(m_BKColor(2).R _
                                      , m_BKColor(2).G _
                                      , m_BKColor(2).B)
            End If

            ' A low byte of 1 picks m_BKColor(0) for nColor, and any other value picks
            ' m_BKColor(2). For example, 384 Mod 256 = 128, which gives m_BKColor(2).
            Select Case (wValue Mod 256)
                Case 1
                    nColor = Color.FromArgb(m_BKColor(0).R _
                                          , m_BKColor(0).G _
                                          , m_BKColor(0).B)
                Case Else
                    nColor = Color.FromArgb(m_BKColor(2).R _
                                          , m_BKColor(2).G _
                                          , m_BKColor(2).B)
            End Select

        Catch ex As Exception

            ' If the conversion of mStr fails, both ByRef colors are left as the caller passed
            ' them.
            GetBGColor = False
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Function

#End Region

#Region "Read csv file process"
    ''' <summary>
    ''' CSVファイルから読込
    ''' </summary>
    Private Function CSVToDataGrid(ByVal fName As String, ByVal dGrid As DataGridView) As Boolean

        Dim sr As StreamReader
        Dim ibuf() As String
        Dim str, PILCStr, SerNoStr As String
        Dim arrayLines() As String
        Dim mRow As Integer

        str = ""
        PILCStr = ""
        SerNoStr = ""

        Try
            CSVToDataGrid = False

            ' The file is read with the encoding named by EncodingCode.
            sr = New StreamReader(fName, System.Text.Encoding.GetEncoding(EncodingCode))
            'line 0
            str = sr.ReadLine
            ' The four header lines must appear in this order: the version marker, "PILC:",
            ' "SerNo:" and "Ver:". Any mismatch closes the reader, shows its own message and
            ' returns False. A file that ends early makes ReadLine return Nothing, which throws
            ' here and is caught below.
            If str.Contains(CONSTVER1) = False Then
                sr.Close()
                MessageOutPut(GetXMLMessage("loadErrorMessage1"), MessageOutNum)
                Exit Function 'Close Function
            End If

            'line 1
            PILCStr = sr.ReadLine
            If PILCStr.Contains("PILC:") = False Then
                sr.Close()
                MessageOutPut(GetXMLMessage("loadErrorMessage2"), MessageOutNum)
                Exit Function 'Close Function
            End If

            'line 2
            SerNoStr = sr.ReadLine
            If SerNoStr.Contains("SerNo:") = False Then
                sr.Close()
                MessageOutPut(GetXMLMessage("loadErrorMessage3"), MessageOutNum)
                Exit Function 'Close Function
            End If

            'line 3
            str = sr.ReadLine
            If str.Contains("Ver:") = False Then
                sr.Close()
                MessageOutPut(GetXMLMessage("loadErrorMessage4"), MessageOutNum)
                Exit Function 'Close Function
            End If


            ' Only the text between the first and second colon is used. It is trimmed, then padded
            ' or cut to the fixed label width, so "PILC: AB" with a width of 4 shows "AB  ".
            arrayLines = PILCStr.Split(":"c)
            If arrayLines.Length >= 2 Then
                PILCToolStripStatusLabel.Text = (arrayLines(1).Trim & Space(MOD_PILC_LEN)).Substring(0, MOD_PILC_LEN)
            Else
                PILCToolStripStatusLabel.Text = Space(MOD_PILC_LEN)
            End If

            arrayLines = SerNoStr.Split(":"c)
            If arrayLines.Length >= 2 Then
                SerNoToolStripStatusLabel.Text = (arrayLines(1).Trim & Space(MOD_SERNO_LEN)).Substring(0, MOD_SERNO_LEN)
            Else
                SerNoToolStripStatusLabel.Text = Space(MOD_SERNO_LEN)
            End If

            ' Each data line must be "name,value" with exactly two fields. Other lines and unknown
            ' names are skipped. A repeated name keeps the value from its last line.
            Do
                str = sr.ReadLine()
                If Not str Is Nothing Then

                    ibuf = str.Split(","c)
                    If ibuf.Length = 2 Then
                        If Not m_AbbrNameHashtable(ibuf(0)) Is Nothing Then
                            mRow = CInt(m_AbbrNameHashtable(ibuf(0)))
                            ' A value that is not a valid Long throws, which ends the load with
                            ' False. Rows already written keep their new PCValue.
                            m_dataTable.Rows(mRow).Item("PCValue") = CLng(ibuf(1))
                        End If

                    End If
                End If
            Loop Until str Is Nothing

            sr.Close()

            ' True is returned only after the whole file has been read.
            CSVToDataGrid = True

        Catch ex As Exception
            ' The reader is closed on failure too, and the exception text is reported.
            If sr IsNot Nothing Then sr.Close()
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Function

#End Region


End Class
