' Handles the parameter grid and the serial link on the main form. ReadSerialPortData collects
' reply bytes into m_sendMBC.recvBufferByte until m_sendMBC.recvFunctionEnd is set, and VerSerial
' and ReadVer decode register blocks that RcvCommand fetches into status labels or Others.
' SetGridInitValue stores each row's Value as InitValue. GridValueCompare then recolors every
' Value cell as error, updated or normal and shows the two counts. Grid row i and m_dataTable row
' i are assumed to be the same item throughout. The mask bits shown in the grid and the dP
' register values are kept in step by SetbP, setMask and GridValueCompare, called in that order.
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

#Region "Get serial data and convert to string "
    ''' <summary>
    ''' Polls the port at most WAITNUM times with Sleep(WAITTIME) between polls, appending every byte that
    ''' arrives. It returns True as soon as m_sendMBC.recvFunctionEnd reads True, and False when the
    ''' polls run out or an exception is reported.
    ''' </summary>
    Private Function ReadSerialPortData() As Boolean
        ' Placeholder only; it is reallocated to the exact chunk size before each Read.
        Dim m_buffer(0) As Byte

        Dim dataLen As Integer
        Dim i As Integer

        Try
            ' Set before the loop so that a failed poll run or a caught exception both return
            ' False.
            ReadSerialPortData = False

            ' startPos starts at 0 on each call, so the first chunk of a call resizes the buffer
            ' to that chunk alone and drops any longer content left by an earlier reply.
            Dim startPos As Integer = 0
            For i = 0 To WAITNUM - 1
                If SerialPort1.BytesToRead > 0 Then
                    dataLen = SerialPort1.BytesToRead
                    ' Grow the shared receive buffer to hold the earlier bytes plus this chunk;
                    ' startPos is where the chunk goes. For example, 5 bytes then 3 bytes give
                    ' indices 0..7, and the second chunk is copied from index 5.
                    ReDim Preserve m_sendMBC.recvBufferByte(startPos + dataLen - 1)
                    ReDim m_buffer(dataLen - 1)
                    SerialPort1.Read(m_buffer, 0, dataLen)
                    m_buffer.CopyTo(m_sendMBC.recvBufferByte, startPos)
                    startPos += dataLen
                End If
                ' The end flag is checked after every poll, whether or not bytes arrived. When it
                ' is never set, the wait lasts roughly WAITNUM times WAITTIME.
                If m_sendMBC.recvFunctionEnd Then
                    ReadSerialPortData = True
                    Exit Function
                Else
                    Sleep(WAITTIME)
                End If
            Next
        Catch ex As Exception
            ' Reports the error and leaves the False result set above.
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Reads version, PILC and serial number in that order and stops at the first failed
    ''' RcvCommand. Labels updated before the failure keep their new text. Returns True only when
    ''' all three reads succeed.
    ''' </summary>
    Public Function VerSerial(ByVal stNo As Integer) As Boolean
        Dim blRet As Boolean
        Try
            VerSerial = False

            'Version
            blRet = RcvCommand(FUNCTION_CODE_04, stNo, MOD_ADR_VER, MOD_VER_LEN)
            If blRet Then
                ' The version string is stored as decoded, without padding.
                Others.VerToolStripStatusLabel = m_sendMBC.GetrecvStringByWord(MOD_VER_LEN)
            Else
                VerSerial = False
                Exit Function
            End If
            'PILC
            blRet = RcvCommand(FUNCTION_CODE_04, stNo, MOD_ADR_PILC, MOD_PILC_LEN)
            If blRet Then
                ' Appending spaces and cutting to MOD_PILC_LEN makes the text exactly that many
                ' characters. With a length of 8, "AB12" becomes "AB12" plus four spaces, and a
                ' longer string is truncated.
                PILCToolStripStatusLabel.Text = (m_sendMBC.GetrecvStringByWord(MOD_PILC_LEN) & Space(MOD_PILC_LEN)).Substring(0, MOD_PILC_LEN)
            Else
                VerSerial = False
                Exit Function
            End If
            'serial NO.
            blRet = RcvCommand(FUNCTION_CODE_04, stNo, MOD_ADR_SERNO, MOD_SERNO_LEN)
            If blRet Then
                ' Same pad-and-cut step as the PILC label, to MOD_SERNO_LEN characters.
                SerNoToolStripStatusLabel.Text = (m_sendMBC.GetrecvStringByWord(MOD_SERNO_LEN) & Space(MOD_SERNO_LEN)).Substring(0, MOD_SERNO_LEN)
            Else
                VerSerial = False
                Exit Function
            End If
            VerSerial = True

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Function

    ''' <summary>
    ''' A reduced form of VerSerial that reads only the version block and stores it in
    ''' Others.SoftVer, not in a label.
    ''' </summary>
    Public Function ReadVer(ByVal stNo As Integer) As Boolean
        Dim blRet As Boolean
        Try
            ReadVer = False

            'Software Version
            blRet = RcvCommand(FUNCTION_CODE_04, stNo, MOD_ADR_VER, MOD_VER_LEN)
            If blRet Then
                Others.SoftVer = m_sendMBC.GetrecvStringByWord(MOD_VER_LEN)
            Else
                ReadVer = False
                Exit Function
            End If

            ReadVer = True

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Function

    ''' <summary>
    ''' Like every ColorFormula function, this returns False when any value it needs cannot be read
    ''' from the grid.
    ''' </summary>
    Private Function ColorFormula1() As Boolean
        Dim valueM1 As Long
        Dim valueM2 As Long
        ColorFormula1 = False
        ' Color the item when neither A1oP nor A2oP ends in 1
        If Not GetGridPCValueByAbbrName("A1oP", valueM1) Then
            Exit Function
        End If
        If Not GetGridPCValueByAbbrName("A2oP", valueM2) Then
            Exit Function
        End If
        ' Mod 10 takes the last decimal digit, so 21 or 31 blocks coloring and 20 does not. A
        ' negative value such as -1 gives -1 in VB, so it never matches.
        If ((valueM1 Mod 10 = 1) Or (valueM2 Mod 10 = 1)) Then
            Exit Function
        End If
        ColorFormula1 = True
    End Function

    Private Function ColorFormula2() As Boolean
        Dim valueM1 As Long
        ColorFormula2 = False
        ' Color the item when CTrL is neither 1 nor 2
        If Not GetGridPCValueByAbbrName("CTrL", valueM1) Then
            Exit Function
        End If
        If ((valueM1 = 1) Or (valueM1 = 2)) Then
            Exit Function
        End If
        ColorFormula2 = True
    End Function

    Private Function ColorFormula3() As Boolean
        Dim valueM As Long
        ColorFormula3 = False
        ' Color the item without alarm curfamily
        If Not GetGridPCValueByAbbrName("ALM1", valueM) Then
            Exit Function
        End If
        ' Coloring is blocked for 1..11 and 16..31. It is allowed for 0, 12..15 and anything above
        ' 31.
        If (((valueM >= 1 And valueM <= 11) Or (valueM >= 16 And valueM <= 31))) Then
            Exit Function
        End If
        ColorFormula3 = True
    End Function

    Private Function ColorFormula4() As Boolean
        Dim valueM As Long
        ColorFormula4 = False
        ' Color the item without alarm curfamily and ALMx=1~16
        If Not GetGridPCValueByAbbrName("ALM1", valueM) Then
            Exit Function
        End If
        ' Only 16..31 blocks coloring, so 1..15 is colored here, unlike ColorFormula3.
        If ((valueM >= 16 And valueM <= 31)) Then
            Exit Function
        End If
        ColorFormula4 = True
    End Function

    Private Function ColorFormula5() As Boolean
        Dim valueM As Long
        ColorFormula5 = False
        ' Color the item without alarm curfamily
        If Not GetGridPCValueByAbbrName("ALM2", valueM) Then
            Exit Function
        End If
        ' Same ranges as ColorFormula3, applied to ALM2 instead of ALM1.
        If (((valueM >= 1 And valueM <= 11) Or (valueM >= 16 And valueM <= 31))) Then
            Exit Function
        End If
        ColorFormula5 = True
    End Function

    Private Function ColorFormula6() As Boolean
        Dim valueM As Long
        ColorFormula6 = False
        ' Color the item without alarm curfamily and ALMx=1~16
        If Not GetGridPCValueByAbbrName("ALM2", valueM) Then
            Exit Function
        End If
        ' Same rule as ColorFormula4, applied to ALM2.
        If ((valueM >= 16 And valueM <= 31)) Then
            Exit Function
        End If
        ColorFormula6 = True
    End Function

    Private Function ColorFormula7() As Boolean
        Dim valueM1 As Long
        Dim valueM2 As Long
        ColorFormula7 = False
        ' Color the item when PH=1 and CTrL=0
        If Not GetGridPCValueByAbbrName("dSPC", valueM1) Then
            Exit Function
        End If
        If Not GetGridPCValueByAbbrName("CTrL", valueM2) Then
            Exit Function
        End If
        ' The "PH" in the comment above is read from the dSPC item. The result is True only for
        ' the exact pair dSPC = 1, CTrL = 0.
        If Not ((valueM1 = 1) And (valueM2 = 0)) Then
            Exit Function
        End If
        ColorFormula7 = True
    End Function

    Private Function ColorFormula8() As Boolean
        Dim valueM As Long
        ColorFormula8 = False
        ' Color the item without pH
        If Not GetGridPCValueByAbbrName("dSPC", valueM) Then
            Exit Function
        End If
        ' Any dSPC other than 1, including 0 or negative values, allows coloring.
        If (valueM = 1) Then
            Exit Function
        End If
        ColorFormula8 = True
    End Function

    Private Function ColorFormula9() As Boolean
        Dim valueM1 As Long
        Dim valueM2 As Long
        ColorFormula9 = False
        ' Color the item unless PH=1 and CTrL is not 0
        If Not GetGridPCValueByAbbrName("dSPC", valueM1) Then
            Exit Function
        End If
        If Not GetGridPCValueByAbbrName("CTrL", valueM2) Then
            Exit Function
        End If
        ' The expression mixes Boolean and Long with implicit conversion. It is non-zero only when
        ' dSPC is 1 and CTrL is non-zero. For example, dSPC = 1 and CTrL = 0 evaluates to 0 and
        ' lets the item be colored.
        If ((valueM1 = 1) And ((valueM2 = 1) Or valueM2)) Then
            Exit Function
        End If
        ColorFormula9 = True
    End Function

    Private Function ColorFormulaA() As Boolean
        Dim valueM1 As Long
        Dim valueM2 As Long
        ColorFormulaA = False
        ' Color the item when neither ALM1 nor ALM2 is 12
        If Not GetGridPCValueByAbbrName("ALM1", valueM1) Then
            Exit Function
        End If
        If Not GetGridPCValueByAbbrName("ALM2", valueM2) Then
            Exit Function
        End If
        ' A 12 in either alarm blocks coloring. ALM1 = 12 with ALM2 = 5 returns False.
        If ((valueM1 = 12) Or (valueM2 = 12)) Then
            Exit Function
        End If
        ColorFormulaA = True
    End Function

    Private Function ColorFormulaB() As Boolean
        Dim valueM1 As Long
        ColorFormulaB = False
        ' Color the item when CTrL Not 0
        If Not GetGridPCValueByAbbrName("CTrL", valueM1) Then
            Exit Function
        End If
        If (valueM1 = 0) Then
            Exit Function
        End If
        ColorFormulaB = True
    End Function

    ''' <summary>
    ''' Returns True when mItem exactly matches, case-sensitively, one of the six abbreviations the
    ''' ColorFormula functions read. Callers can use it to tell whether a changed item may affect
    ''' coloring.
    ''' </summary>
    Private Function BGColorChange(ByVal mItem As String) As Boolean
        Dim i As Integer
        Dim abTemp(5) As String
        abTemp(0) = "A1oP"
        abTemp(1) = "A2oP"
        abTemp(2) = "CTrL"
        abTemp(3) = "ALM1"
        abTemp(4) = "ALM2"
        abTemp(5) = "dSPC"

        BGColorChange = False
        For i = 0 To abTemp.Length - 1
            If (abTemp(i)).Equals(mItem) Then
                BGColorChange = True
                Exit Function
            End If
        Next i

    End Function

    ''' <summary>
    ''' Takes a snapshot of the current grid values. GridValueCompare compares against it to decide
    ''' which cells count as updated.
    ''' </summary>
    Public Sub SetGridInitValue()
        Try
            'Copy current rom value from grid to  m_RomByte
            Dim i As Integer
            For i = 0 To DataGridView1.RowCount - 1
                ' Assumes the grid and m_dataTable have the same row order and at least as many
                ' table rows as grid rows.
                m_dataTable.Rows(i).Item("InitValue") = DataGridView1.Rows(i).Cells("Value").Value
            Next

            ' Lets pending UI messages run so the grid can repaint after a long loop.
            My.Application.DoEvents()

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub

    ''' <summary>
    ''' Recolors every Value cell and refreshes the error and update counters. An error is counted
    ''' only when a row fails its range check. An update is counted when the cell differs from its
    ''' InitValue snapshot.
    ''' </summary>
    Public Sub GridValueCompare()
        Dim iErrorNum As Integer = 0
        Dim i As Integer
        Dim blError As Boolean
        Dim pcValue As Long
        Dim minValue As Long
        Dim maxValue As Long
        Dim ret As Integer
        Dim realValue As Double
        Dim iUpdateNum As Integer = 0

        Try
            For i = 0 To DataGridView1.RowCount - 1
                With DataGridView1.Rows(i).Cells
                    ' Rows with an empty AttrString hold numeric input checked by InputCheck. Rows
                    ' with an AttrString are combo or button cells checked directly against
                    ' PCValue.
                    If ChgDBItemToString(m_dataTable.Rows(i)("AttrString")).Equals("") Then
                        ' Read-only rows, rows whose PCValue equals PCDATA_MAX, and rows without
                        ' an address are not checked. They are painted normal and never counted.
                        blError = m_dataTable.Rows(i)("ReadOnly") = 1 Or _
                            (m_dataTable.Rows(i)("PCValue")) = PCDATA_MAX Or _
                            (m_dataTable.Rows(i)("Adress") = NO_ADRESS)
                        If Not blError Then
                            ' m_tParameter is loaded from this row just before InputCheck runs, so
                            ' the limits in it always belong to row i.
                            m_tParameter.Max = ChgDBItemToLong(m_dataTable.Rows(i)("Max"))
                            m_tParameter.Min = ChgDBItemToLong(m_dataTable.Rows(i)("Min"))
                            m_tParameter.InpMax = ChgDBItemToDouble(m_dataTable.Rows(i)("InpMax"))
                            m_tParameter.InpMin = ChgDBItemToDouble(m_dataTable.Rows(i)("InpMin"))

                            Try
                                ' Formula 10 parses the cell text as binary and 11 as hexadecimal.
                                ' "1010" gives 10 and "FF" gives 255. Any other formula goes
                                ' through ChgDBItemToDouble.
                                If (m_dataTable.Rows(i)("Formula")) = 10 Then
                                    realValue = Convert.ToInt32(.Item("Value").Value, 2)
                                ElseIf (m_dataTable.Rows(i)("Formula")) = 11 Then
                                    realValue = Convert.ToInt32(.Item("Value").Value, 16) ' 16 is base sign
                                Else
                                    realValue = ChgDBItemToDouble(.Item("Value").Value)
                                End If
                            Catch exp As Exception
                                ' Text that cannot be parsed is checked as 0 instead of aborting
                                ' the whole pass.
                                realValue = 0
                            End Try
                            pcValue = m_dataTable.Rows(i)("PCValue")
                            ret = InputCheck(i, realValue, pcValue)
                            If ret < 0 Then
                                .Item("Value").Style.ForeColor = m_CharColor(ERROR_ITEM_COLOR)
                                iErrorNum = iErrorNum + 1
                            Else
                                ' Equals on Object compares type as well as value, so the cell
                                ' value and the InitValue snapshot must hold the same type to read
                                ' as unchanged.
                                If .Item("Value").Value.Equals(m_dataTable.Rows(i)("InitValue")) Then
                                    .Item("Value").Style.ForeColor = m_CharColor(NORMAL_ITEM_COLOR)
                                Else
                                    .Item("Value").Style.ForeColor = m_CharColor(UPDATE_ITEM_COLOR)
                                    iUpdateNum = iUpdateNum + 1
                                End If
                            End If
                        Else
                            .Item("Value").Style.ForeColor = m_CharColor(NORMAL_ITEM_COLOR)
                        End If
                    Else
                        ' Reset for each row because this branch sets blError only on failure.
                        blError = False

                        pcValue = m_dataTable.Rows(i)("PCValue")
                        minValue = m_dataTable.Rows(i)("Min")
                        maxValue = m_dataTable.Rows(i)("Max")

                        If TypeOf (.Item("Value")) Is DataGridViewComboBoxCell Then
                            With CType(.Item("Value"), DataGridViewComboBoxCell)
                                ' When Min and Max are both 0, PCValue is treated as an item
                                ' index. With 3 items, 0 to 2 are valid and 3 is an error.
                                If maxValue = 0 And minValue = 0 Then
                                    If pcValue < 0 Or pcValue >= .Items.Count Then
                                        blError = True
                                    End If
                                Else
                                    If pcValue < minValue Or pcValue > maxValue Then
                                        blError = True
                                    End If
                                End If
                            End With
                        ElseIf TypeOf (.Item("Value")) Is DataGridViewButtonCell Then
                            ' Button cells are checked against Min..Max. Cells of any other type
                            ' never count as errors in this branch.
                            If (pcValue < minValue Or pcValue > maxValue) Then
                                blError = True
                            End If

                        End If
                        If blError Then
                            .Item("Value").Style.ForeColor = m_CharColor(ERROR_ITEM_COLOR)
                            iErrorNum = iErrorNum + 1
                        Else
                            If .Item("Value").Value.Equals(m_dataTable.Rows(i)("InitValue")) Then
                                .Item("Value").Style.ForeColor = m_CharColor(NORMAL_ITEM_COLOR)
                            Else
                                .Item("Value").Style.ForeColor = m_CharColor(UPDATE_ITEM_COLOR)
                                iUpdateNum = iUpdateNum + 1
                            End If
                        End If
                    End If
                End With
            Next i
            ' Right-aligns the count in three characters, so 7 is shown as two spaces followed by
            ' "7".
            StatusStripError.Text = Space(3 - iErrorNum.ToString.Length) & iErrorNum.ToString()
            StatusStripUpdate.Text = Space(3 - iUpdateNum.ToString.Length) & iUpdateNum.ToString()

            My.Application.DoEvents()

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub

    ' 0: not same
    ' 1: same up
    ' 2: same down
    ' 3: same mid
    Public Function IsTheSameCellValue(ByVal dgv As DataGridView, ByVal row As Integer) As Integer
        Dim upValue As Integer = 0
        IsTheSameCellValue = 0

        If row - 1 >= 0 Then
            If IsDBNull(m_dataTable.Rows(row).Item("Discription")) Or _
            m_dataTable.Rows(row).Item("Discription").Equals("") Then
                upValue = 1
            End If
        End If

        If row + 1 <= dgv.RowCount - 1 Then
            If IsDBNull(m_dataTable.Rows(row + 1).Item("Discription")) Or _
            m_dataTable.Rows(row + 1).Item("Discription").Equals("") Then
                IsTheSameCellValue = 2
            End If
        End If

        Return IsTheSameCellValue + upValue
    End Function

    ''' <summary>
    ''' Hides the top and/or bottom border of column 5 so that neighboring rows marked by
    ''' IsTheSameCellValue look joined.
    ''' </summary>
    Public Sub DataGridView1_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
        Dim dgv As DataGridView = CType(sender, DataGridView)

        Try
            ' Skips header cells, columns other than 5, and the last grid row.
            If (e.RowIndex < 0 Or e.ColumnIndex <> 5 Or _
                (e.RowIndex = dgv.RowCount - 1)) Then
                Exit Sub
            End If

            Select Case (IsTheSameCellValue(dgv, e.RowIndex))
                Case 1
                    e.AdvancedBorderStyle.Top = DataGridViewAdvancedCellBorderStyle.None
                Case 2
                    e.AdvancedBorderStyle.Bottom = DataGridViewAdvancedCellBorderStyle.None
                Case 3
                    e.AdvancedBorderStyle.Bottom = DataGridViewAdvancedCellBorderStyle.None
                    e.AdvancedBorderStyle.Top = DataGridViewAdvancedCellBorderStyle.None
            End Select

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub

    ''' <summary>
    ''' Draws m_dataTable's "No" value as right-aligned text in the row header, instead of the
    ''' grid's own row index. Rows with a null No get no text.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs)
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim rowNO As String
        Dim bounds As Rectangle

        Try
            If dgv.RowHeadersVisible Then
                If IsDBNull(m_dataTable.Rows(e.RowIndex).Item("No")) Then
                    Exit Sub
                End If
                rowNO = CType(m_dataTable.Rows(e.RowIndex).Item("No"), String)
                ' Calculate the bounds of the row header
                bounds = New Rectangle(e.RowBounds.Left, e.RowBounds.Top, _
                    dgv.RowHeadersWidth, e.RowBounds.Height)

                ' And the enter the bounds
                bounds.Inflate(-2, -2)

                ' Draw the row number in the row headers bounds
                TextRenderer.DrawText(e.Graphics, rowNO, _
                    If(e.InheritedRowStyle.Font, dgv.Font), bounds, _
                    If(e.InheritedRowStyle.ForeColor.IsEmpty, dgv.ForeColor, e.InheritedRowStyle.ForeColor), _
                    TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)

            End If

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the selected item's abbreviation with its Discription, or with its Name when
    ''' Discription is null.
    ''' </summary>
    Private Sub dataGridView1_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)

        Try
            If e.RowIndex < 0 Then
                Exit Sub
            End If
            'Textbox 
            If IsDBNull(m_dataTable.Rows(e.RowIndex).Item("Discription")) Then
                RichTextBox1.Text = GetXMLMessage("SelectDiscription") + vbCrLf + "  " + m_dataTable.Rows(e.RowIndex).Item("AbbrName") + ": " + _
                           m_dataTable.Rows(e.RowIndex).Item("Name")
            Else
                RichTextBox1.Text = GetXMLMessage("SelectDiscription") + vbCrLf + "  " + m_dataTable.Rows(e.RowIndex).Item("AbbrName") + ": " + _
                            m_dataTable.Rows(e.RowIndex).Item("Discription")
            End If

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub

    ''' <summary>
    ''' Sends F4 when a combo box cell is entered, which opens its drop-down at once. Any exception
    ''' here is ignored without a message.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        Dim dgv As DataGridView = CType(sender, DataGridView)

        Try
            If dgv.Item(e.ColumnIndex, e.RowIndex).EditType.ToString = "System.Windows.Forms.DataGridViewComboBoxEditingControl" Then
                System.Windows.Forms.SendKeys.Send("{F4}")
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clears the tree view selection whenever the grid takes focus, so only one of the two shows a
    ''' selection.
    ''' </summary>
    Private Sub DataGridView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            'Cancel tree view selection
            With m_groupTreeView
                .SelectedNode = Nothing
            End With
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        Dim dgv As DataGridView = CType(sender, DataGridView)

        Try
            If (e.RowIndex < 0) Then
                Exit Sub
            End If
            'Reverse of mask
            MaskCellDoubleClick(e.RowIndex, dgv)
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

    ''' <summary>
    ''' Rows whose dP is "-" have no mask bit and are ignored.
    ''' </summary>
    Private Sub MaskCellDoubleClick(ByVal i As Integer, ByVal dgv As DataGridView)
        Dim maskObj As DataGridViewCheckBoxCell
        Dim blMask As Boolean

        Try
            With m_dataTable.Rows(i)
                If Not .Item("dP").Equals("-") Then
                    maskObj = dgv.Rows(i).Cells("Mask")
                    ' A Mask value that is Nothing or False counts as unmasked.
                    If (maskObj.Value = True) Then
                        blMask = True
                    Else
                        blMask = False
                    End If
                    ' The order matters. SetbP writes the bit into the dP row, setMask then
                    ' rebuilds every Mask box from the stored bits, and GridValueCompare recolors
                    ' and recounts.
                    SetbP(i, blMask)
                    setMask()
                    GridValueCompare()
                End If
            End With

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the report modally with the grid and the current PILC and serial-number label texts.
    ''' Both menu items share this handler.
    ''' </summary>
    Private Sub Report_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemReportOut.Click, Report.Click
        Try
            Dim reportForm As New Report(DataGridView1, PILCToolStripStatusLabel.Text, SerNoToolStripStatusLabel.Text)
            reportForm.ShowDialog()
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True (masked) when the selected bit is clear in the value of row mdP. If that value
    ''' cannot be read, mLong stays 0 and the result is True.
    ''' </summary>
    Private Function ComputebP(ByVal mdP As String, ByVal mdPBit As UShort) As Boolean
        Dim mLong As Long
        Try
            GetGridPCValueByAbbrName(mdP, mLong)

            ' The bit mask comes from m_dPBit indexed by mdPBit, not from a shift count.
            If (mLong And m_dPBit(mdPBit)) > 0 Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Function

    ''' <summary>
    ''' Writes one mask bit into the register row named by this row's dP. A True mb clears the bit
    ''' and a False mb sets it, which matches ComputebP reading a clear bit as masked.
    ''' </summary>
    Public Sub SetbP(ByVal mRow As Integer, ByVal mb As Boolean)
        Dim mLong As Long
        Dim row As Integer
        Dim dP As String
        Dim dPbit As UInt16
        Try
            dP = m_dataTable.Rows(mRow)("dP")
            dPbit = m_dataTable.Rows(mRow)("dPBit")
            ' dP is an abbreviation looked up in m_AbbrNameHashtable to find the row that holds
            ' the register value.
            row = m_AbbrNameHashtable.Item(dP)
            If row > DataGridView1.RowCount Then
                Exit Sub
            End If

            GetGridPCValueByAbbrName(dP, mLong)
            If mb Then
                ' Subtracting the bit from &HFFFF builds a 16-bit mask, which also drops any bits
                ' above 16. With a value of &H00F3 and a bit of &H0010, the result is &H00E3.
                mLong = mLong And (&HFFFF - m_dPBit(dPbit))
            Else
                ' Setting the same bit on &H00E3 gives back &H00F3.
                mLong = mLong Or m_dPBit(dPbit)
            End If
            m_dataTable.Rows(row)("PCValue") = mLong

            ' The grid shows the register as four hex digits, so &HE3 appears as "00E3".
            DataGridView1.Rows(row).Cells("Value").Value = Format(m_dataTable.Rows(row)("PCValue"), "X4")
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds every Mask check box from the current dP register values. Rows whose dP is "-" keep
    ''' their box unchanged.
    ''' </summary>
    Public Sub setMask()
        Dim maskValue As DataGridViewCheckBoxCell
        Dim i As Integer
        Dim blMask As Boolean

        Try
            For i = 0 To DataGridView1.RowCount - 1

                With DataGridView1.Rows(i).Cells
                    If Not m_dataTable.Rows(i).Item("dP").Equals("-") Then

                        With m_dataTable.Rows(i)
                            blMask = ComputebP(.Item("dP"), .Item("dPBit"))
                        End With
                        maskValue = .Item("Mask")
                        maskValue.Value = blMask
                    End If
                End With
            Next i
            My.Application.DoEvents()
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the raw and displayed values of the ROW_SVL and ROW_SVH rows into the limits of every
    ''' row whose MinMax field starts with "SVL". This sets the dynamic range before
    ''' GridValueCompare checks those rows.
    ''' </summary>
    Public Sub setMinMaxBySvLSvh()
        Dim SVL As Long
        Dim SVH As Long
        Dim SVLin As Double
        Dim SVHin As Double
        Dim rowSVL As Integer
        Dim rowSVH As Integer
        Dim temp() As String

        Try
            rowSVL = ROW_SVL
            rowSVH = ROW_SVH
            SVL = m_dataTable.Rows(rowSVL)("PCValue")
            SVH = m_dataTable.Rows(rowSVH)("PCValue")
            ' The displayed cell text is converted implicitly to Double, so a value that cannot be
            ' converted goes to the catch block and stops the whole update.
            SVLin = DataGridView1.Rows(rowSVL).Cells("Value").Value
            SVHin = DataGridView1.Rows(rowSVH).Cells("Value").Value

            Dim i As Integer
            For i = 0 To m_dataTable.Rows.Count - 1
                With m_dataTable.Rows(i)
                    ' Only the first comma-separated field is tested. "SVL,SVH" matches, and a
                    ' MinMax field without a comma is compared whole.
                    temp = .Item("MinMax").ToString.Split(",")
                    If temp(0).Equals("SVL") Then
                        .Item("Min") = SVL
                        .Item("Max") = SVH
                        .Item("InpMin") = SVLin
                        .Item("InpMax") = SVHin
                        ' This step can only set the error color. It never restores a row that is
                        ' back in range.
                        If (.Item("PCValue") < SVL) Or (.Item("PCValue") > SVH) Then
                            DataGridView1.Rows(i).Cells("Value").Style.ForeColor = m_CharColor(ERROR_ITEM_COLOR)
                        End If

                    End If

                End With

            Next i

            My.Application.DoEvents()

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the user options dialog modally.
    ''' </summary>
    Private Sub ToolStripMenuItemLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemLanguage.Click
        Dim UserOptionsForm1 As New UserOptionsForm()

        Try

            UserOptionsForm1.ShowDialog()

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

    ''' <summary>
    ''' Checks 9600 and unchecks the other three so only one rate shows as selected. The handler
    ''' only changes check marks.
    ''' </summary>
    Private Sub ToolStripMenuItemBR9600_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemBR9600.Click
        Try
            ToolStripMenuItemBR9600.Checked = True
            ToolStripMenuItemBR19200.Checked = False
            ToolStripMenuItemBR38400.Checked = False
            ToolStripMenuItemBR115k.Checked = False
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

End Class
