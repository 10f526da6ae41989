' Sets up the main form's parameter grid and runs the single-register serial exchanges and buffer
' waits that go with it. InitdataGridTable loads the parameter XML resource into m_dataTable and
' copies per-row values from a second XML resource by row index. InitGridData must run after it,
' since it reads m_dataTable to build the grid columns, one grid row per table row, the
' abbreviation and address maps and, last, the event handlers. SelectGridData later shows or hides
' those rows by block prefix or by cell colours. The FROM control read and write each build one
' request in m_sendMBC and pass it to RcvSendRetry, while SndWait and RcvWait poll the serial port
' buffers with a bounded number of sleeps.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.IO.Ports

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    '********************************************************************************************************************
    '*　関数名称　：ReadFROMCtrlState
    '*　機能　　　：FROM制御レジスタ（40114アドレス）の状態を読み込む
    '*　戻り値　　：True:成功、False：失敗
    '*　引数　　　：ByRef CtrlFROMState As UInt16
    '********************************************************************************************************************
    Private Function ReadFROMCtrlState(ByRef CtrlFROMState As UInt16) As Boolean
        ' The result starts as True, and only a closed port, a wrongly sized request or an
        ' exception turn it False. A failed RcvSendRetry(1) still leaves it True, so callers have
        ' to check CtrlFROMState as well as the return value.
        ReadFROMCtrlState = True
        ' &HFFFF is what the caller gets whenever no reply is decoded, because it is set before
        ' every exit path and is overwritten only after RcvSendRetry(1) succeeds.
        CtrlFROMState = &HFFFF
        Try
            If SerialPort1.IsOpen = False Then
                '通信ポートはオープンしていません。
                MessageOutPut(GetXMLMessage("SerialPortConnectMessage"), MessageOutNum)
                ReadFROMCtrlState = False
                Exit Function
            End If
            '--------------------------------------------------------
            ' アドレス40114をリード
            '--------------------------------------------------------
            m_sendMBC.Init()
            ' Asks for a single register at FROMCTRLADRESS with function code 03.
            m_sendMBC.createFunctionCode03_04(FUNCTION_CODE_03, 1, FROMCTRLADRESS, 1) '03 read holding register
            ' A function 03 request with a station byte, a two-byte start, a two-byte count and a
            ' two-byte check is eight bytes long. Any other length means the frame was not built
            ' as expected, so nothing is sent.
            If m_sendMBC.sendBufferByte.Length <> 8 Then
                ReadFROMCtrlState = False
                Exit Function
            End If
            ' The word is taken from the reply only when RcvSendRetry(1) reports True, and the
            ' register address goes through ChangeAdress before ReadWordData looks it up.
            If RcvSendRetry(1) Then
                CtrlFROMState = m_sendMBC.ReadWordData(ChangeAdress(FROMCTRLADRESS))
            End If
        Catch ex As Exception
            ' Any exception while building, sending or decoding is reported at the current output
            ' level and makes the result False.
            MessageOutPut(ex.Message, MessageOutNum)
            ReadFROMCtrlState = False
            Exit Function
        End Try
    End Function
    '********************************************************************************************************************
    '*　関数名称　：SendFROMCtrlState
    '*　機能　　　：FROM制御レジスタ（40114アドレス）に設定値を送る
    '*　戻り値　　：True:成功、False：失敗
    '*　引数　　　：ctrlValue As UInt16
    '********************************************************************************************************************
    Private Function SendFROMCtrlState(ByVal ctrlValue As UInt16) As Boolean
        ' A one-element array, because createFunctionCode10 takes a block of register values and
        ' here the block is only the control register.
        Dim sendData(0) As UInt16
        SendFROMCtrlState = True
        Try
            If SerialPort1.IsOpen = False Then
                '通信ポートはオープンしていません。
                MessageOutPut(GetXMLMessage("SerialPortConnectMessage"), MessageOutNum)
                SendFROMCtrlState = False
                Exit Function
            End If
            '--------------------------------------------------------
            ' アドレス40114をライト
            '--------------------------------------------------------
            m_sendMBC.Init()
            sendData(0) = ctrlValue
            ' Writes a count of 1 register starting at FROMCTRLADRESS and takes its value from
            ' sendData(0).
            m_sendMBC.createFunctionCode10(1, FROMCTRLADRESS, 1, sendData) '10 Write multiple registers
            ' False when the send or the reply fails, as for a closed port or an exception.
            SendFROMCtrlState = RcvSendRetry(2)
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
            SendFROMCtrlState = False
            Exit Function
        End Try
    End Function
    '********************************************************************************************************************
    '*　関数名称　：SndWait
    '*　機能　　　：while(sendtask())で　送りの完成を待つ
    '********************************************************************************************************************
    Private Function SndWait() As Boolean
        Try
            ' Polls the serial output buffer until it drains or SENDWAITNUM polls have passed, so
            ' the longest wait is SENDWAITNUM times SENDWAITTIME. SendFlag is True only while this
            ' poll runs.
            Dim i As Integer = 0
            SendFlag = True
            ' When output goes beyond log-only, Timer1_Tick is run once directly, with no sender
            ' or event arguments, before polling starts.
            If MessageOutNum > MessageOutKind.LogOnly Then Timer1_Tick(Nothing, Nothing)
            ' And does not short-circuit, so both tests run on each pass, and the loop ends as
            ' soon as BytesToWrite reaches zero.
            While (i < SENDWAITNUM) And (SerialPort1.BytesToWrite > 0)
                Others.Sleep(SENDWAITTIME)    '1mSec待つ
                i = i + 1
            End While
            SendFlag = False
            ' Only the counter decides the timeout. For example, if SENDWAITNUM were 100, a buffer
            ' that drains after 40 polls leaves i at 40 and the function returns True.
            If i = SENDWAITNUM Then    'timeout
                Return False
            End If
            Return True
        Catch ex As Exception
            ' No Return runs after this report, so the function yields the Boolean default, False.
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Function
    '********************************************************************************************************************
    '*　関数名称　：RcvWait
    '*　機能　　　：while(receivetask())で　受信完成を待つ
    '********************************************************************************************************************
    Private Function RcvWait() As Boolean
        Dim i As Integer = 0
        Try
            ' Returns True as soon as any byte is waiting, not when a whole reply has arrived.
            ' RecvFlag is True only while this poll runs.
            RecvFlag = True
            If MessageOutNum > MessageOutKind.LogOnly Then Timer1_Tick(Nothing, Nothing)
            While (i < RECVWAITNUM) And (SerialPort1.BytesToRead <= 0)
                Others.Sleep(RECVWAITTIME)    '1mSec待つ
                i = i + 1
            End While
            RecvFlag = False
            ' i reaches RECVWAITNUM only when no byte showed up during RECVWAITNUM sleeps of
            ' RECVWAITTIME each.
            If i >= RECVWAITNUM Then      'timeout
                Return False
            End If
            Return True
        Catch ex As Exception
            ' As in SndWait, the function yields False after the report because no Return runs.
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Function
    '********************************************************************************************************************
    '*　関数名称　：InitdataGridTable
    '*　機能　　　：データグリッドのデータソースを初期化する
    '*　引数　　　：mLanguages
    '********************************************************************************************************************
    Public Sub InitdataGridTable(ByVal mLanguages As String)
        ' Both resources are read with an inferred schema, and only their first tables are used.
        ' Row i of the parameter table is paired with row i of the data table, so both resources
        ' must list the parameters in the same order, and the data resource needs at least as many
        ' rows.
        Dim i As Integer
        Dim ParameterDataSet As New DataSet
        Dim DataDataSet As New DataSet
        Dim ParameterDataTable As DataTable
        Dim DataDataTable As DataTable
        Try
            Dim r As New System.IO.StringReader(My.Resources.ParameterData)
            ParameterDataSet.ReadXml(r, XmlReadMode.InferSchema)
            ParameterDataTable = ParameterDataSet.Tables(0)
            Dim a As New StringReader(My.Resources.Data)
            DataDataSet.ReadXml(a, XmlReadMode.InferSchema)
            DataDataTable = DataDataSet.Tables(0)
            ' The old table is cleared and then the reference moves to the newly read parameter
            ' table. The columns and values below extend that new table in place.
            m_dataTable.Clear()
            m_dataTable = ParameterDataSet.Tables(0)

            ' Nineteen columns are appended to whatever the parameter XML inferred. If the
            ' resource already had a column with one of these names, Add raises and the handler
            ' ends the method before any value is copied.
            With m_dataTable.Columns
                .Add("Value", GetType(Double))          'パラメータの現在値データ
                .Add("Unit", GetType(String))           'パラメータの単位
                .Add("Range", GetType(String))          'パラメータの範囲
                .Add("PCValue", GetType(Long))          'パラメータの機械値
                .Add("Block", GetType(String))            'パラメータのブロックNO
                .Add("Adress", GetType(Long))             'パラメータのアドレス
                .Add("FloatPoint", GetType(String))       '小数桁数
                .Add("Min", GetType(Long))
                .Add("Max", GetType(Long))
                .Add("InpMin", GetType(Double))
                .Add("InpMax", GetType(Double))
                .Add("MinMax", GetType(String))           'min,max
                .Add("Formula", GetType(Short))             'calc formula
                .Add("dP", GetType(String))           'dp column
                .Add("dPBit", GetType(Short))             'dp bit
                .Add("ReadOnly", GetType(Short))          '0,1
                .Add("Recalculation", GetType(Short))       '再演算フラグ　なし、演算設定、演算後
                .Add("InitValue", GetType(String))           '初期圧力、差圧値
                .Add("No", GetType(String))
            End With
            ' Values are copied by position. InpMin, InpMax and InitValue get nothing here, and
            ' Range is set to an empty string. A value that cannot be stored in its column's type
            ' raises, and the handler then stops the copy at that row.
            For i = 0 To m_dataTable.Rows.Count - 1
                With m_dataTable.Rows(i)
                    .Item("Value") = DataDataTable.Rows(i).Item("Value")
                    .Item("Unit") = DataDataTable.Rows(i).Item("Unit")
                    .Item("Range") = ""
                    .Item("PCValue") = DataDataTable.Rows(i).Item("PCValue")
                    .Item("Block") = DataDataTable.Rows(i).Item("Block")
                    .Item("Adress") = DataDataTable.Rows(i).Item("Adress")
                    .Item("FloatPoint") = DataDataTable.Rows(i).Item("FloatPoint")
                    .Item("Min") = DataDataTable.Rows(i).Item("Min")
                    .Item("Max") = DataDataTable.Rows(i).Item("Max")
                    .Item("MinMax") = DataDataTable.Rows(i).Item("MinMax")
                    .Item("Formula") = DataDataTable.Rows(i).Item("Formula")
                    .Item("Recalculation") = DataDataTable.Rows(i).Item("Recalculation")
                    .Item("dP") = DataDataTable.Rows(i).Item("dP")
                    .Item("dPBit") = DataDataTable.Rows(i).Item("dPBit")
                    .Item("ReadOnly") = DataDataTable.Rows(i).Item("ReadOnly")
                    .Item("No") = DataDataTable.Rows(i).Item("No")
                End With
            Next
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
            Exit Sub
        End Try
    End Sub


    '********************************************************************************************************************
    '*　関数名称　：InitGridData
    '*　機能　　　：データグリッドを初期化する
    '********************************************************************************************************************
    Public Sub InitGridData()
        Dim i, ComboNum As Integer
        Dim AttrString As String
        Dim Retstr As String = ""
        Dim RowNum As Integer    'グリッドの行
        Dim CheckBoxCell As DataGridViewCheckBoxCell
        Dim DataAddress As Long  'データのアドレス

        Dim ParaArray() As String
        Dim ButtonCell As DataGridViewButtonCell
        Dim ComboBoxCell As DataGridViewComboBoxCell
        Dim dataWith As Integer
        Dim ReadOnlyFlag As Boolean

        ' Builds six columns, creates one grid row per m_dataTable row, fills the cells, registers
        ' the lookups, runs the follow-up passes and attaches the event handlers last. Any
        ' exception that is not caught locally skips everything after it, including handler
        ' registration.
        Try
            'データグリッドの初期化
            DataGridView1.AllowUserToOrderColumns = True
            DataGridView1.Font = m_newFont
            DataGridView1.RowTemplate.MinimumHeight = GRIDROWHEIGHT

            ' Column indexes follow the add order: Mask 0, AbbrName 1, Name 2, Value 3, Unit 4 and
            ' Range 5. The widths come from gridColumnWidth(0) to gridColumnWidth(5), and
            ' DataGridView1(3, 0) below relies on Value being fourth.
            With DataGridView1.Columns
                .Add("Mask", "Mask")
                .Add("AbbrName", "AbbrName")
                .Add("Name", "Name")
                .Add("Value", "Value")
                .Add("Unit", "Unit")
                .Add("Range", "Range")
            End With

            ' Mask has the grey background but is not read-only for the whole column. The row loop
            ' later either turns each cell into a check box or locks it.
            With DataGridView1.Columns("Mask")
                .Width = gridColumnWidth(0)
                ' For each column, the same Retstr variable is passed to GetXMLItem and then used
                ' as the tooltip text.
                .HeaderText = GetXMLItem("gridMaskName", Retstr)
                .ToolTipText = Retstr
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                .DefaultCellStyle.BackColor = m_BKColor(READONLY_BK_COLOR)
            End With

            With DataGridView1.Columns("AbbrName")
                .Width = gridColumnWidth(1)
                .HeaderText = GetXMLItem("gridAbbrName", Retstr)
                .ToolTipText = Retstr
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                .DefaultCellStyle.BackColor = m_BKColor(READONLY_BK_COLOR)
                .ReadOnly = True
            End With

            With DataGridView1.Columns("Name")
                .Width = gridColumnWidth(2)
                .HeaderText = GetXMLItem("gridParaName", Retstr)
                .ToolTipText = Retstr
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                .DefaultCellStyle.BackColor = m_BKColor(READONLY_BK_COLOR)
            End With
            ' Value is the only column with neither a column-wide ReadOnly nor a grey background.
            ' Each row's cell is locked, or replaced by a button or combo cell, in the loop below.
            With DataGridView1.Columns("Value")
                .Width = gridColumnWidth(3)
                .HeaderText = GetXMLItem("gridValueName", Retstr)
                .ToolTipText = Retstr
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True

            End With
            With DataGridView1.Columns("Unit")
                .Width = gridColumnWidth(4)
                .HeaderText = GetXMLItem("gridUnitName", Retstr)
                .ToolTipText = Retstr
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .ReadOnly = True
                .DefaultCellStyle.WrapMode = DataGridViewTriState.False
                .DefaultCellStyle.BackColor = m_BKColor(READONLY_BK_COLOR)
            End With
            With DataGridView1.Columns("Range")
                .Width = gridColumnWidth(5)
                .HeaderText = GetXMLItem("gridRangeName", Retstr)
                .ToolTipText = Retstr
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .ReadOnly = True
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                .DefaultCellStyle.BackColor = m_BKColor(READONLY_BK_COLOR)
            End With


            ' Setting RowCount creates the unbound rows up front, so grid row i and m_dataTable
            ' row i are the same parameter here and in SelectGridData.
            DataGridView1.RowCount = m_dataTable.Rows.Count

            For i = 0 To m_dataTable.Rows.Count - 1
                RowNum = i
                With DataGridView1
                    ' A dP of "-" marks a row without a mask. Its default text cell is made
                    ' read-only instead of being replaced by a check box.
                    If m_dataTable.Rows(i).Item("dP").Equals("-") = False Then
                        CheckBoxCell = New DataGridViewCheckBoxCell
                        .Item("Mask", RowNum) = CheckBoxCell
                    Else
                        .Item("Mask", RowNum).ReadOnly = True
                    End If

                    .Item("AbbrName", RowNum).Value = m_dataTable.Rows(i).Item("AbbrName")
                    .Item("Name", RowNum).Value = m_dataTable.Rows(i).Item("Name")
                    ' VB's Or evaluates all three tests, and any one of them being true locks the
                    ' Value cell and shows "-". For example, a row with ReadOnly 0 but Adress
                    ' equal to NO_ADRESS is still locked.
                    ReadOnlyFlag = (m_dataTable.Rows(i).Item("ReadOnly") = 1 Or m_dataTable.Rows(i).Item("Adress") = NO_ADRESS Or m_dataTable.Rows(i).Item("PCValue") = PCDATA_MAX)
                    If ReadOnlyFlag = True Then
                        .Item("Value", RowNum).Value = "-"
                        .Item("Value", RowNum).Style.ForeColor = m_CharColor(READONLY_ITEM_COLOR)
                        .Item("Value", RowNum).Style.BackColor = m_BKColor(READONLY_BK_COLOR)
                        .Item("Value", RowNum).ReadOnly = True

                    ElseIf m_dataTable.Rows(i).Item("AttrString").ToString.Equals("") = False Then
                        If m_dataTable.Rows(i).Item("PCValue") = PCDATA_MAX Then
                            .Item("Value", RowNum).Value = "-"
                            .Item("Value", RowNum).Style.ForeColor = m_CharColor(READONLY_ITEM_COLOR)
                            .Item("Value", RowNum).ReadOnly = True
                        Else
                            AttrString = m_dataTable.Rows(i).Item("AttrString").ToString
                            ParaArray = AttrString.Split(CChar(","))
                            If ParaArray(0).Equals("btn") Then
                                ButtonCell = New DataGridViewButtonCell
                                ButtonCell.FlatStyle = FlatStyle.Flat ' Mono refuses Popup on a button cell
                                ' The list number is kept in Tag as text.
                                ButtonCell.Tag = ParaArray(1)
                                .Item("Value", RowNum) = ButtonCell
                                .Item("Value", RowNum).Value = getXMLComboItem(CInt(ParaArray(1)), CInt(m_dataTable.Rows(i).Item("PCValue")))
                            Else
                                ComboBoxCell = New DataGridViewComboBoxCell
                                ComboBoxCell.DisplayStyleForCurrentCellOnly = True
                                ComboBoxCell.DropDownWidth = 300
                                ' The referenced abbreviation must belong to an earlier row,
                                ' because m_AbbrNameHashtable gets each row's entry only at the
                                ' end of that row's pass. The lookup returns a row index, not an
                                ' address.
                                If ParaArray(0).Equals("*") Then    '前のパラの設定を流用する
                                    DataAddress = m_AbbrNameHashtable.Item(ParaArray(1))
                                    AttrString = m_dataTable.Rows(DataAddress).Item("AttrString").ToString
                                    ParaArray = AttrString.Split(CChar(","))
                                End If
                                ComboNum = ParaArray.Length
                                ComboBoxCell.Items.AddRange(ParaArray)
                                .Item("Value", RowNum) = ComboBoxCell
                                DataAddress = CInt(m_dataTable.Rows(i).Item("PCValue"))
                                ' PCValue picks the choice by position and falls back to the first
                                ' choice when it is too large. For example, with the list
                                ' "Off,On", PCValue 1 shows "On" and PCValue 5 shows "Off".
                                If DataAddress < ComboNum Then
                                    .Item("Value", RowNum).Value = ComboBoxCell.Items(DataAddress)
                                Else
                                    .Item("Value", RowNum).Value = ComboBoxCell.Items(0)
                                End If
                            End If
                        End If
                    Else
                        .Item("Value", RowNum).Value = m_dataTable.Rows(i).Item("Value")

                    End If
                End With

                With m_dataTable.Rows(i)
                    DataAddress = .Item("Adress")
                    '(最小　～　最大）の設定
                    Try
                        ' A repeated abbreviation makes Add raise. The error is reported here, the
                        ' row carries on, and the name keeps pointing at the first row that used
                        ' it.
                        m_AbbrNameHashtable.Add(.Item("AbbrName"), i)
                    Catch ex As Exception
                        MessageOutPut(ex.Message, MessageOutNum)
                    End Try
                    ' Rows with NO_ADRESS stay out of the address map and the address range. This
                    ' Add has no local handler, so a repeated address raises into the outer
                    ' handler and ends the whole setup.
                    If DataAddress <> NO_ADRESS Then
                        m_AdressHashtable.Add(DataAddress, i)
                        If DataAddress < m_minAdress Then
                            m_minAdress = DataAddress
                        End If
                        ' The send minimum only counts addresses above 40000. For example,
                        ' starting from values above both, rows at 30001 and 40101 give
                        ' m_minAdress 30001 but m_sendminAdress 40101.
                        If DataAddress < m_sendminAdress And DataAddress > 40000 Then
                            m_sendminAdress = DataAddress
                        End If
                        If DataAddress > m_maxAdress Then
                            m_maxAdress = DataAddress
                        End If
                    End If
                End With
            Next
            '特殊のパラメータ位置を保存
            ROW_PVT = m_AbbrNameHashtable.Item("PVt")
            ROW_PVF = m_AbbrNameHashtable.Item("PVF")
            ROW_PVB = m_AbbrNameHashtable.Item("PVb")
            ROW_PVD = m_AbbrNameHashtable.Item("PVd")
            ROW_PVU = m_AbbrNameHashtable.Item("PVU")
            ROW_SVL = m_AbbrNameHashtable.Item("SVL")
            ROW_SVH = m_AbbrNameHashtable.Item("SVH")
            ROW_A1TP = m_AbbrNameHashtable.Item("A1tP")
            ROW_A2TP = m_AbbrNameHashtable.Item("A2tP")
            ROW_A3TP = m_AbbrNameHashtable.Item("A3tP")
            ROW_A4TP = m_AbbrNameHashtable.Item("A4tP")
            ROW_A5TP = m_AbbrNameHashtable.Item("A5tP")
            ROW_A6TP = m_AbbrNameHashtable.Item("A6tP")


            '機能値から圧力値、差圧値に転換する
            PvTPvUChange(1)  '機能値を圧力値、差圧値に変換する
            PvTPvUChange(2)  '機能値を圧力値、差圧値に変換する
            SetAlarmATP()
            setMinMaxBySvLSvh()
            Recalculation(1)
            setMask()
            ReBGColor(0)
            SetGridInitValue()
            GridValueCompare()

            '列の幅
            dataWith = 0
            ' dataSplitterDistance2 is the grid width left after the row headers and every entry
            ' of gridColumnWidth. For example, a width of 900, headers of 41 and widths summing to
            ' 760 leave 99. The result goes negative when the columns are wider than the grid.
            For i = 0 To gridColumnWidth.Length - 1
                dataWith = dataWith + gridColumnWidth(i)
            Next i
            dataSplitterDistance2 = DataGridView1.Width - DataGridView1.RowHeadersWidth - dataWith
            'データグリッドにイベントをバンド
            AddHandler DataGridView1.CellValidating, New System.Windows.Forms.DataGridViewCellValidatingEventHandler(AddressOf DataGridView1_CellValidating)
            AddHandler DataGridView1.CellContentClick, New DataGridViewCellEventHandler(AddressOf DataGridView1_CellContentClick)
            AddHandler DataGridView1.RowPostPaint, New DataGridViewRowPostPaintEventHandler(AddressOf DataGridView1_RowPostPaint)
            AddHandler DataGridView1.RowEnter, New System.Windows.Forms.DataGridViewCellEventHandler(AddressOf dataGridView1_RowEnter)
            AddHandler DataGridView1.Resize, New System.EventHandler(AddressOf DataGridView1_Resize)
            AddHandler DataGridView1.GotFocus, New System.EventHandler(AddressOf DataGridView1_GotFocus)
            AddHandler DataGridView1.CurrentCellDirtyStateChanged, AddressOf Me.DataGridView1_CurrentCellDirtyStateChanged
            AddHandler DataGridView1.ColumnWidthChanged, AddressOf DataGridView1_ColumnWidthChanged
            'データグリッドの選択を解除する
            DataGridView1.CurrentCell = DataGridView1(3, 0)
            ActiveControl = DataGridView1
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
            Exit Sub
        End Try
    End Sub
    '********************************************************************************************************************
    '*　関数名称　：SelectGridData
    '*　機能　　　：データグリッドの選択
    '*　引数　　　：mBlock(指定のBlock）
    '********************************************************************************************************************
    Private Sub SelectGridData(ByVal mBlock As String)
        Dim i As Integer
        Dim j As Integer       '行
        Dim flag As Boolean
        Dim FirstFoundFlag As Boolean
        Dim BlockLen As Integer
        Dim BasicRowCount As Integer    '基本アドレスの行数 e.g.10000
        Dim MinFoundRow As Integer      '初めて見つかった行

        Try
            ' The length of mBlock sets how many leading characters of each row's Block must
            ' match, while a value starting with "U" filters by cell colours instead. An empty
            ' mBlock raises in Substring and is only reported.
            BasicRowCount = mBlock.Length
            FirstFoundFlag = False
            MinFoundRow = 0
            ' "U0" keeps rows whose Value text has the update colour, and "U1" keeps those with
            ' the error colour. "U3" keeps rows whose Name background has the compare colour, and
            ' any other U value keeps rows with either the update or the error colour.
            If mBlock.Substring(0, 1).Equals("U") Then    'mBLOCKが'U-Cの場合
                If mBlock.Equals("U0") Then
                    i = 1
                ElseIf mBlock.Equals("U1") Then
                    i = 2
                ElseIf mBlock.Equals("U3") Then
                    i = 3
                Else
                    i = 4
                End If

                For j = 0 To m_dataTable.Rows.Count - 1
                    flag = False
                    With DataGridView1.Rows(j).Cells
                        Select Case i
                            Case 1       '更新のデータのみ
                                If .Item("Value").Style.ForeColor = m_CharColor(UPDATE_ITEM_COLOR) Then flag = True
                            Case 2       '相違（1）のデータのみ'
                                If .Item("Value").Style.ForeColor = m_CharColor(ERROR_ITEM_COLOR) Then flag = True
                            Case 3       '相違（2）のデータのみ'
                                If .Item("Name").Style.BackColor = m_BKColor(COMPARE_BK_COLOR) Then flag = True
                            Case Else '全てパラメータ：
                                If .Item("Value").Style.ForeColor = m_CharColor(UPDATE_ITEM_COLOR) Then flag = True
                                If .Item("Value").Style.ForeColor = m_CharColor(ERROR_ITEM_COLOR) Then flag = True
                        End Select
                    End With
                    ' Grid row j is shown or hidden for table row j, and the first row made
                    ' visible is remembered so the view can move to it afterwards.
                    DataGridView1.Rows(j).Visible = flag
                    If (FirstFoundFlag = False And flag = True) Then
                        MinFoundRow = j
                        FirstFoundFlag = True
                    End If
                Next
            Else
                For j = 0 To m_dataTable.Rows.Count - 1
                    With m_dataTable.Rows(j)
                        BlockLen = .Item("Block").length
                        ' For example, mBlock "12" shows rows with Block "1203" and "12". It hides
                        ' Block "1" because it is shorter, and Block "13" because the prefix
                        ' differs.
                        If BasicRowCount <= BlockLen Then
                            If .Item("Block").Substring(0, BasicRowCount) = mBlock Then
                                flag = True
                            Else
                                flag = False
                            End If
                        Else
                            flag = False
                        End If
                    End With
                    DataGridView1.Rows(j).Visible = flag
                    If (FirstFoundFlag = False And flag = True) Then
                        MinFoundRow = j
                        FirstFoundFlag = True
                    End If
                Next
            End If
            'データグリッドの中に何かのデータがある場合
            If FirstFoundFlag Then
                If DataGridView1.RowCount > 0 Then
                    DataGridView1.Rows(MinFoundRow).Cells("Value").Selected = True
                    ' Selection moves to the Value cell of the first visible row, shown at the top.
                    DataGridView1.CurrentCell = DataGridView1(3, MinFoundRow)
                    DataGridView1.FirstDisplayedScrollingRowIndex = MinFoundRow
                Else
                    RichTextBox1.Text = ""
                End If
            Else
                RichTextBox1.Text = ""
            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
            Exit Sub
        End Try
    End Sub

End Class
