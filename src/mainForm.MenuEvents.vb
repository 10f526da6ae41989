' Handles the main form's menu, toolbar, grid, timer and serial-port events. Baud-rate and parity
' menu items behave as radio groups. Serial replies are gathered chunk by chunk into
' m_sendMBC.recvBufferByte, and setting mReadportEvent is what DoWaitReadPortEvent polls for.
' Status lamps and the progress bar are refreshed from shared flags and addresses, and the grid
' columns are rescaled on resize. Bulk edits (lower/upper limit, PXR/PXG import) first change
' PCValue in m_dataTable and then run a shared chain: PvTPvUChange, SetAlarmATP,
' setMinMaxBySvLSvh, Recalculation(2), setMask, ReBGColor(0), SetGridInitValue, GridValueCompare.
' Most handlers catch exceptions and report the message through MessageOutPut with MessageOutNum
' instead of letting it propagate.
Imports System.IO
Imports System.IO.Ports
Imports System.EventArgs
Imports System.Xml    'XMLファイルを操作するクラスが含まれた名前空間
Imports PXFAdjLoader.Others
Imports System.ComponentModel


Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

#Region "Private member Varialbles"

#End Region


#Region "イベントルーチン"
    ' Forms
    ' Form
    ' イベント

    'MenuItem BundRate 選択処理

    Private Sub ToolStripMenuItemBR19200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemBR19200.Click
        ' The baud-rate items act as one radio group: each click handler checks its own item and
        ' clears the other three, so exactly one of the four stays checked.
        Try
            Me.ToolStripMenuItemBR9600.Checked = False
            Me.ToolStripMenuItemBR19200.Checked = True
            Me.ToolStripMenuItemBR38400.Checked = False
            Me.ToolStripMenuItemBR115k.Checked = False
        Catch excToolStripMenuItemBR19200_Click As Exception
            MessageOutPut(excToolStripMenuItemBR19200_Click.Message, MessageOutNum)
        End Try
    End Sub
    ''' <summary>
    ''' Same radio-group rule as the 19200 handler, with 38400 left checked.
    ''' </summary>
    Private Sub ToolStripMenuItemBR38400_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemBR38400.Click
        Try
            Me.ToolStripMenuItemBR9600.Checked = False
            Me.ToolStripMenuItemBR19200.Checked = False
            Me.ToolStripMenuItemBR38400.Checked = True
            Me.ToolStripMenuItemBR115k.Checked = False
        Catch excToolStripMenuItemBR38400_Click As Exception
            MessageOutPut(excToolStripMenuItemBR38400_Click.Message, MessageOutNum)
        End Try
    End Sub
    ''' <summary>
    ''' Same radio-group rule, with 115k left checked.
    ''' </summary>
    Private Sub ToolStripMenuItemBR115k_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemBR115k.Click
        Try
            Me.ToolStripMenuItemBR9600.Checked = False
            Me.ToolStripMenuItemBR19200.Checked = False
            Me.ToolStripMenuItemBR38400.Checked = False
            Me.ToolStripMenuItemBR115k.Checked = True
        Catch excToolStripMenuItemBR115k_Click As Exception
            MessageOutPut(excToolStripMenuItemBR115k_Click.Message, MessageOutNum)
        End Try
    End Sub

    'MenuItem PortType 選択処理
    Private Sub ToolStripMenuItemPTEven_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemPTEven.Click
        ' The parity items form a second radio group of three, kept the same way: the clicked one
        ' is checked and the other two are cleared.
        Try
            Me.ToolStripMenuItemPTEven.Checked = True
            Me.ToolStripMenuItemPTOdd.Checked = False
            Me.ToolStripMenuItemPTNone.Checked = False
        Catch excToolStripMenuItemPTEven_Click As Exception
            MessageOutPut(excToolStripMenuItemPTEven_Click.Message, MessageOutNum)
        End Try
    End Sub

    Private Sub ToolStripMenuItemPTOdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemPTOdd.Click
        Try
            Me.ToolStripMenuItemPTEven.Checked = False
            Me.ToolStripMenuItemPTOdd.Checked = True
            Me.ToolStripMenuItemPTNone.Checked = False
        Catch excToolStripMenuItemPTOdd_Click As Exception
            MessageOutPut(excToolStripMenuItemPTOdd_Click.Message, MessageOutNum)
        End Try
    End Sub

    Private Sub ToolStripMenuItemPTNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemPTNone.Click
        Try
            Me.ToolStripMenuItemPTEven.Checked = False
            Me.ToolStripMenuItemPTOdd.Checked = False
            Me.ToolStripMenuItemPTNone.Checked = True
        Catch excToolStripMenuItemPTNone_Click As Exception
            MessageOutPut(excToolStripMenuItemPTNone_Click.Message, MessageOutNum)
        End Try
    End Sub
    ''' <summary>
    ''' Only for the column named "ComboBox", the combo editor is switched from its default
    ''' list-only style to DropDown, so the user can type text as well as pick an item. It has no
    ''' Handles clause, so it runs only where it is attached as a handler.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs)
        Try
            If (TypeOf (e.Control) Is DataGridViewComboBoxEditingControl) = True Then
                Dim comboDataView As DataGridView = CType(sender, DataGridView)
                If comboDataView.CurrentCell.OwningColumn.Name = "ComboBox" Then
                    Dim comboEdit As DataGridViewComboBoxEditingControl = _
                         CType(e.Control, DataGridViewComboBoxEditingControl)
                    comboEdit.DropDownStyle = ComboBoxStyle.DropDown
                End If
            End If
        Catch excDataGridView1_EditingControlShowing As Exception
            MessageOutPut(excDataGridView1_EditingControlShowing.Message, MessageOutNum)
        End Try
    End Sub

    ''' <summary>
    ''' For column 0 only, the edit is committed as soon as the cell turns dirty, instead of when
    ''' focus leaves the cell, so MaskCellDoubleClick sees the new value at once. The row index is
    ''' read before CommitEdit and passed on.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If DataGridView1.CurrentCellAddress.X = 0 AndAlso DataGridView1.IsCurrentCellDirty Then
                Dim irow As Integer = DataGridView1.CurrentCellAddress.Y
                DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
                MaskCellDoubleClick(irow, DataGridView1)
            End If
        Catch excDataGridView1_CurrentCellDirtyStateChanged As Exception
            MessageOutPut(excDataGridView1_CurrentCellDirtyStateChanged.Message, MessageOutNum)
        End Try
    End Sub


    'シグナル受信イベントタスク
    Private Sub SerialPort_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)
        ' SerialPort raises DataReceived on a worker thread, not the UI thread, so this handler
        ' only fills the shared buffer and flag and touches no controls.
        Dim sp As System.IO.Ports.SerialPort = CType(sender, System.IO.Ports.SerialPort)
        ' Dim gbuf(1024) gives indexes 0 to 1024; Read below asks for at most 1024 bytes, so only
        ' indexes 0 to 1023 are ever used.
        Dim gbuf(1024) As Byte
        Dim size As Integer
        Dim i As Integer

        ' Read returns how many bytes it actually copied, which can be fewer than requested; only
        ' that count is appended below.
        size = sp.Read(gbuf, 0, 1024)
        Try
            If size <= 0 Then
                Exit Sub
            End If
            ' A reply can arrive over several events: while the bytes kept so far are not a whole
            ' reply, the chunk is added after them, as ReadSerialPortData does; else it starts a
            ' new reply. For example, 5 bytes then 3 bytes give an 8-element array.
            Dim start As Integer = If(mReadportEvent AndAlso Not m_sendMBC.recvFunctionEnd, m_sendMBC.recvBufferByte.Length, 0)
            ' When start is 0, ReDim Preserve resizes the array to exactly size elements and the
            ' loop overwrites them, so any earlier reply is discarded.
            ReDim Preserve m_sendMBC.recvBufferByte(start + size - 1)

            For i = 0 To size - 1
                m_sendMBC.recvBufferByte(start + i) = gbuf(i)
            Next i

            ' The flag is raised only after the bytes are copied, so a waiter that sees it True
            ' also finds the new data in the buffer.
            mReadportEvent = True
        Catch excSerialPort_DataReceived As Exception
            MessageOutPut(excSerialPort_DataReceived.Message, MessageOutNum)
        End Try

    End Sub
    ''' <summary>
    ''' Polls mReadportEvent up to WAITNUM times, sleeping WAITTIME between checks. It returns True
    ''' as soon as the flag is set and False on timeout or on an exception. It never clears the flag
    ''' itself, so a caller must reset mReadportEvent before sending if it wants to wait for a fresh
    ''' reply.
    ''' </summary>
    Private Function DoWaitReadPortEvent() As Boolean

        Dim i As Integer
        Try
            DoWaitReadPortEvent = False

            i = 0
            'mReadportEventが構わないので200*2msまで待つ
            While Not mReadportEvent And i < WAITNUM
                i = i + 1
                Call Sleep(WAITTIME)
                ' The wait runs on the UI thread; DoEvents keeps the window painting and
                ' processing messages while it blocks.
                Application.DoEvents()
            End While

            If mReadportEvent = True Then
                DoWaitReadPortEvent = True
            End If
        Catch excDoWaitReadPortEvent As Exception
            MessageOutPut(excDoWaitReadPortEvent.Message, MessageOutNum)
        End Try

    End Function

    'データ更新のイベントタスク
    'Writeフラッグ・Readフラヅグに応じ
    'データの更新/Hide
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' SendFlagString and RecvFlagString record which lamp image is currently shown ("0" off,
        ' "1" on), so an image is replaced only when the flag changes. For example, with SendFlag
        ' True and SendFlagString "0", StateOn is set and the string becomes "1"; later ticks do
        ' nothing until SendFlag turns False.
        Try
            If SendFlag = True Then
                If SendFlagString.Equals("0") = True Then
                    Me.SendToolStripStatusLabel.Image = My.Resources.StateOn
                    SendFlagString = "1"
                End If
            Else
                If SendFlagString.Equals("1") = True Then
                    Me.SendToolStripStatusLabel.Image = My.Resources.StateOff
                    SendFlagString = "0"
                End If
            End If

            If RecvFlag = True Then
                If RecvFlagString.Equals("0") = True Then
                    Me.ReciveToolStripStatusLabel.Image = My.Resources.StateOn
                    RecvFlagString = "1"
                End If
            Else
                If RecvFlagString.Equals("1") = True Then
                    Me.ReciveToolStripStatusLabel.Image = My.Resources.StateOff
                    RecvFlagString = "0"
                End If
            End If
            Application.DoEvents()
        Catch excTimer1_Tick As Exception
            MessageOutPut(excTimer1_Tick.Message, MessageOutNum)
        End Try
    End Sub
    'データをクリア
    Private Sub ProgressBarInit()
        ' Clears the bar and the result text, then calls DoEvents so the cleared state is painted
        ' before the long synchronous work that follows in callers such as the compare handler.
        Try
            Me.ToolStripProgressBar1.Value = 0
            Me.CommunicationResult.Text = ""
            My.Application.DoEvents()
        Catch excProgressBarValueInit As Exception
            MessageOutPut(excProgressBarValueInit.Message, MessageOutNum)
        End Try
    End Sub
    'Writeフラッグに応じ
    'プログレスバーデータの更新
    Private Sub SetProgressBar(ByVal iCount As Long, ByVal rvFlag As Integer)
        ' Shows progress as a percentage of the address range from m_sendminAdress to m_maxAdress;
        ' an iCount below the start leaves the bar unchanged. VB's "/" divides as Double, so there
        ' is no integer truncation: with start 100, max 300 and iCount 150, (50 / 200) * 100 gives
        ' 25.
        Try
            If iCount >= m_sendminAdress Then
                Me.ToolStripProgressBar1.Value = (iCount - m_sendminAdress) / (m_maxAdress - m_sendminAdress) * 100
            End If
            My.Application.DoEvents()
        Catch excSetProgressBarValue As Exception
            MessageOutPut(excSetProgressBarValue.Message, MessageOutNum)
        End Try
    End Sub


    'Windows Resize で
    Private Sub DataGridView1_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Makes the grid fill the split panel above RichTextBox1, then shares the spare width
        ' among columns 1 to 5 in proportion to their stored widths; column 0 keeps its fixed
        ' width.
        Try
            Me.DataGridView1.Height = Me.SplitContainer1.Height - Me.RichTextBox1.Height
            'Form起動の場合
            If IsNothing(Me.DataGridView1.Columns("AbbrName")) Then Exit Sub

            'DataGridViewのScrollBar幅以外すべてのColumn幅を引くと、
            'Scrollbar幅が求められる。
            Dim lenOfColWidth As Double = Me.DataGridView1.Width - Me.DataGridView1.RowHeadersWidth - dataSplitterDistance2 - gridColumnWidth(0)
            Dim lenOfColWidthBef As Double = 0
            Dim irow As Integer
            ' Sums the previous widths of every entry after index 0 of gridColumnWidth; this total
            ' is the base for the scaling ratio.
            For irow = 1 To gridColumnWidth.Length - 1
                lenOfColWidthBef = lenOfColWidthBef + gridColumnWidth(irow)
            Next

            '各Columnの比できめる
            Dim lenOfColWidthRat As Double = lenOfColWidth / lenOfColWidthBef

            Dim gridColumn As DataGridViewColumn
            gridColumn = Me.DataGridView1.Columns("AbbrName")
            ' Each new width is written back into gridColumnWidth, so the next resize scales from
            ' these rounded values rather than from the first ones.
            gridColumnWidth(1) = Math.Round(gridColumnWidth(1) * lenOfColWidthRat)
            gridColumn.Width = gridColumnWidth(1)
            gridColumn = Nothing

            gridColumn = Me.DataGridView1.Columns("Name")
            gridColumnWidth(2) = Math.Round(gridColumnWidth(2) * lenOfColWidthRat)
            gridColumn.Width = gridColumnWidth(2)
            gridColumn = Nothing

            gridColumn = Me.DataGridView1.Columns("Value")
            gridColumnWidth(3) = Math.Round(gridColumnWidth(3) * lenOfColWidthRat)
            gridColumn.Width = gridColumnWidth(3)
            gridColumn = Nothing

            gridColumn = Me.DataGridView1.Columns("Unit")
            gridColumnWidth(4) = Math.Round(gridColumnWidth(4) * lenOfColWidthRat)
            gridColumn.Width = gridColumnWidth(4)
            gridColumn = Nothing

            gridColumn = Me.DataGridView1.Columns("Range")
            gridColumnWidth(5) = Math.Round(gridColumnWidth(5) * lenOfColWidthRat)
            gridColumn.Width = gridColumnWidth(5)
            gridColumn = Nothing

        Catch excColumnHeaderResize As Exception
            MessageOutPut(excColumnHeaderResize.Message, MessageOutNum)
        End Try

    End Sub

    ''' <summary>
    ''' Returns 0 when the value is accepted, -1 when it is outside the input or PC limits, -2 when
    ''' the PVF/PVB pair is out of order or too far apart, and -3 when SVH is not above SVL. The
    ''' limits come from m_tParameter as it stands, which this method does not set. An exception
    ''' also leaves the result at 0.
    ''' </summary>
    Private Function InputCheck(ByVal irow As Integer, ByVal mValue As Double, ByVal mPCValue As Long) As Integer
        InputCheck = 0
        Try
            Dim mBeforeValue As Long
            ' A row with Formula 5 and a value of 0 is accepted before any limit is checked.
            If m_dataTable.Rows(irow).Item("Formula") = 5 And mValue = 0 Then
                InputCheck = 0
                Exit Function
            End If

            ' Both the entered value (InpMin to InpMax) and its PC value (Min to Max) must be in
            ' range. For example, with InpMax 100, an entry of 150 returns -1 at once.
            If mValue > m_tParameter.InpMax Or mValue < m_tParameter.InpMin Or _
                mPCValue > m_tParameter.Max Or mPCValue < m_tParameter.Min Then
                '処理
                InputCheck = -1
                Exit Function
            End If
            'UpperフラッグとLowerフラッグチェック
            If irow = ROW_PVF Then
                mBeforeValue = m_dataTable.Rows(ROW_PVB).Item("PCValue")
                If mPCValue <= mBeforeValue Then
                    InputCheck = -2
                End If
                If Math.Abs(mPCValue - mBeforeValue) > 10000 Then
                    InputCheck = -2
                End If
            End If
            ' The mirror rule for PVB: strictly below the stored PVF value and within 10000 of it.
            If irow = ROW_PVB Then
                mBeforeValue = m_dataTable.Rows(ROW_PVF).Item("PCValue")
                If mPCValue >= mBeforeValue Then
                    InputCheck = -2
                End If
                If Math.Abs(mPCValue - mBeforeValue) > 10000 Then
                    InputCheck = -2
                End If
            End If

            ' SVH must be strictly above the stored SVL; SVL, checked next, must be strictly below
            ' the stored SVH.
            If irow = ROW_SVH Then
                mBeforeValue = m_dataTable.Rows(ROW_SVL).Item("PCValue")
                If mPCValue <= mBeforeValue Then
                    InputCheck = -3
                End If
            End If
            If irow = ROW_SVL Then
                mBeforeValue = m_dataTable.Rows(ROW_SVH).Item("PCValue")
                If mPCValue >= mBeforeValue Then
                    InputCheck = -3
                End If
            End If
        Catch excinputCheck As Exception
            MessageOutPut(excinputCheck.Message, MessageOutNum)
        End Try
    End Function


    ''' <summary>
    ''' When m_ModeSelect is 2, UpLoad_Click runs once as soon as the form is shown, and the mode is
    ''' reset to 0 so it does not run again. m_LoadEventFlag is True during this block and returns
    ''' to False only if no exception is thrown.
    ''' </summary>
    Private Sub mainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            m_LoadEventFlag = True
            If m_ModeSelect = 2 Then
                Call UpLoad_Click(sender, e)
                m_ModeSelect = 0
            End If
            m_LoadEventFlag = False
        Catch excmainFormShown As Exception
            MessageOutPut(excmainFormShown.Message, MessageOutNum)
        End Try
    End Sub
    'Menu ListSelect
    Private Sub ToolStripMenuItemAllList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAllList.Click
        ' Each list handler passes its own code to SelectGridData and then clears the tree's
        ' selected node. The UpdateList menu item and the UpdateList toolbar button both use "U0".
        Try
            SelectGridData("0")
            With m_groupTreeView
                .SelectedNode = Nothing
            End With
        Catch excTSMIAllList As Exception
            MessageOutPut(excTSMIAllList.Message, MessageOutNum)
        End Try
    End Sub
    'UpperLimitと
    'LowerLimitので選択処理
    Private Sub ToolStripMenuItemUAndEList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUAndEList.Click
        Try
            SelectGridData("U")
            With m_groupTreeView
                .SelectedNode = Nothing
            End With
        Catch excTSMIUEList As Exception
            MessageOutPut(excTSMIUEList.Message, MessageOutNum)
        End Try
    End Sub

    'UpperFlag
    Private Sub ToolStripMenuItemUpdateList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUpdateList.Click
        Try
            SelectGridData("U0")
            With m_groupTreeView
                .SelectedNode = Nothing
            End With
        Catch excTSMIUList As Exception
            MessageOutPut(excTSMIUList.Message, MessageOutNum)
        End Try
    End Sub
    'LowerFlag
    Private Sub ToolStripMenuItemErrorList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemErrorList.Click
        Try
            SelectGridData("U1")
            With m_groupTreeView
                .SelectedNode = Nothing
            End With
        Catch excTSMIEList As Exception
            MessageOutPut(excTSMIEList.Message, MessageOutNum)
        End Try
    End Sub
    'UpperFlagのボタンは処理
    Private Sub ToolStripButtonUpdateList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonUpdateList.Click
        Try
            SelectGridData("U0")
            With m_groupTreeView
                .SelectedNode = Nothing
            End With
        Catch excTSBUList As Exception
            MessageOutPut(excTSBUList.Message, MessageOutNum)
        End Try
    End Sub

    'Menu CommunicationValucSet
    'default value
    'BunderRate //38400
    'PortType /None
    Private Sub ToolStripButtonCommSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonCommSet.Click, ToolStripMenuItemCommSet.Click
        ' Restores the menu checks to 38400 and no parity and resets the station to "1", then
        ' reports commMessage. Only menu state and SelectStationItem change here; the serial port
        ' object is not touched.
        Try
            Me.ToolStripMenuItemBR9600.Checked = False
            Me.ToolStripMenuItemBR19200.Checked = False
            Me.ToolStripMenuItemBR38400.Checked = True
            Me.ToolStripMenuItemBR115k.Checked = False

            Me.ToolStripMenuItemPTNone.Checked = True
            Me.ToolStripMenuItemPTOdd.Checked = False
            Me.ToolStripMenuItemPTEven.Checked = False
            SelectStationItem = "1"

            Call MessageOutPut(GetXMLMessage("commMessage"), MessageOutNum)
        Catch excToolStripButtonCommSet_Click As Exception
            MessageOutPut(excToolStripButtonCommSet_Click.Message, MessageOutNum)
        End Try
    End Sub

    'Menu singlePXF
    Private Sub ToolStripMenuItemStationSingle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemStationSingle.Click, ToolStripButtonStationSingle.Click
        ' After the modal StationSelect dialog closes, an empty SelectStationItem falls back to
        ' "1", so CInt(SelectStationItem) in the compare handler never receives an empty string
        ' from this path.
        Dim stationSelectForm As System.Windows.Forms.Form
        Try

            stationSelectForm = New StationSelect
            stationSelectForm.ShowDialog()
            If SelectStationItem.Equals("") Then SelectStationItem = "1"
        Catch excToolStripMenuItemStationSingle_Click As Exception
            MessageOutPut(excToolStripMenuItemStationSingle_Click.Message, MessageOutNum)
        End Try
    End Sub
    'Menu multiPXF
    Private Sub ToolStripButtonStationMulti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemStationMulti.Click, ToolStripButtonStationMulti.Click
        Dim multiStationCheckForm As System.Windows.Forms.Form
        Try
            ' While a grid cell is still being edited, the multi-station dialog is refused and the
            ' CompareConfirmMessage text is shown instead.
            If Not IsNothing(Me.DataGridView1.CurrentCell) AndAlso Me.DataGridView1.CurrentCell.IsInEditMode Then
                Call MessageOutPut(Others.GetXMLMessage("CompareConfirmMessage"), MessageOutNum)
                Exit Sub
            End If
            multiStationCheckForm = New MultiStation(Me)
            multiStationCheckForm.ShowDialog()
        Catch excToolStripButtonStationMulti_Click As Exception
            MessageOutPut(excToolStripButtonStationMulti_Click.Message, MessageOutNum)
        End Try
    End Sub
    'Menu Compare
    Private Sub ToolStripMenuItemCompare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemComparePXF.Click
        ' After the user confirms, the controls are disabled, the port is connected, and the
        ' register data for the selected station is received in mode 2. On success compareMessage
        ' is shown; in every case the port is then closed if it is open and the controls are
        ' enabled again.
        Dim resBoolean As Boolean
        Try
            If MessageBox.Show(GetXMLMessage("CompareConfirmMessage"), Me.Text, _
                       MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                Exit Sub
            End If
            'Diable some Buttons and Menus
            SetEnable(False)

            '2.Init ProgressBar
            Call ProgressBarInit()

            '3.Read Regster
            '3.1.Conect COM Port
            resBoolean = Connect()
            If resBoolean = True Then

                '3.2.RCV Data
                resBoolean = RcvData(CInt(SelectStationItem), 2)
                If resBoolean = True Then
                    Call MessageOutPut(GetXMLMessage("compareMessage"), MessageOutNum)
                End If
            End If
            ' The port is closed whether Connect or RcvData succeeded or failed, as long as it
            ' ended up open.
            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()
            End If
            '5.Clear ProgressBar
            Call ProgressBarInit()

            'Enable some Buttons and Menus
            SetEnable(True)

        Catch excMTSMICompare_Click As Exception
            MessageOutPut(excMTSMICompare_Click.Message, MessageOutNum)
        End Try
    End Sub

    'Menu List Compare
    Private Sub ToolStripMenuItemCList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemCList.Click
        Try
            SelectGridData("U3")
            With m_groupTreeView
                .SelectedNode = Nothing
            End With
        Catch excTSMICList As Exception
            MessageOutPut(excTSMICList.Message, MessageOutNum)
        End Try
    End Sub


    ''LowerLimType
    Private Sub ToolStripButtonLimt_L_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonLimt_L.Click
        ' For every row whose ReadOnly is not 1, a row with empty AttrString gets its Min as
        ' PCValue, and any other row gets 0. The grid is then refreshed through the shared
        ' recalculation chain.
        Dim irow As Integer
        For irow = 0 To m_dataTable.Rows.Count - 1
            If m_dataTable.Rows(irow).Item("ReadOnly") <> 1 Then

                If m_dataTable.Rows(irow).Item("AttrString").ToString.Equals("") Then
                    m_dataTable.Rows(irow).Item("PCValue") = m_dataTable.Rows(irow).Item("Min")
                Else
                    m_dataTable.Rows(irow).Item("PCValue") = 0
                End If
            End If
        Next irow

        ' This is the same follow-up chain as in the upper-limit handler, so both limit buttons
        ' leave the table in a matching state.
        Call PvTPvUChange(1)
        Call PvTPvUChange(2)

        Call SetAlarmATP()
        Call setMinMaxBySvLSvh()

        Call Recalculation(2)
        Call setMask()
        Call ReBGColor(0)

        SetGridInitValue()
        Call GridValueCompare()
    End Sub
    ''UpperLimitType
    'データテーブルに含まれる
    'すべてのパラメータをUpperLimit値を設定してします
    'データグリッドに含まれる
    'すべてのパラメータをUpperLimit値を設定してします
    Private Sub ToolStripButtonLimit_H_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonLimit_H.Click
        ' The upper-limit counterpart: editable plain rows get Max. Rows with an AttrString depend
        ' on the grid cell type, which assumes grid row irow shows m_dataTable row irow.
        Dim irow As Integer
        Dim mComboCell As DataGridViewComboBoxCell

        For irow = 0 To m_dataTable.Rows.Count - 1
            'only notReadOnly row
            If m_dataTable.Rows(irow).Item("ReadOnly") <> 1 Then
                '2 menbers //alarm and ComboBox Setting/
                '2.1 AttributeString if null //normal
                If m_dataTable.Rows(irow).Item("AttrString").ToString.Equals("") Then
                    m_dataTable.Rows(irow).Item("PCValue") = m_dataTable.Rows(irow).Item("Max")
                Else
                    '2.2 member of DataGridView as Combo
                    'value is the maximum value of ComboItems
                    If TypeOf Me.DataGridView1.Rows(irow).Cells("Value") Is DataGridViewComboBoxCell Then
                        mComboCell = CType(Me.DataGridView1.Rows(irow).Cells("Value"), DataGridViewComboBoxCell)
                        ' A combo row gets the index of its last item, and the cell shows that
                        ' item; for example, with 4 items PCValue becomes 3. A row that is neither
                        ' combo nor button is left unchanged.
                        m_dataTable.Rows(irow).Item("PCValue") = mComboCell.Items.Count - 1
                        Me.DataGridView1.Rows(irow).Cells("Value").Value = mComboCell.Items.Item(mComboCell.Items.Count - 1)
                    ElseIf TypeOf Me.DataGridView1.Rows(irow).Cells("Value") Is DataGridViewButtonCell Then
                        'when datagrid member is button,value is alway Max
                        m_dataTable.Rows(irow).Item("PCValue") = m_dataTable.Rows(irow).Item("Max")
                    End If
                End If
            End If
        Next irow


        Call PvTPvUChange(1)
        Call PvTPvUChange(2)

        Call SetAlarmATP()
        Call setMinMaxBySvLSvh()

        Call Recalculation(2)
        Call setMask()
        Call ReBGColor(0)

        SetGridInitValue()
        Call GridValueCompare()
    End Sub

    ''' <summary>
    ''' mFlag selects the confirmation text, the file extension and filter, and which table and
    ''' hashtable pair receives the data. Declining the prompt or cancelling the file dialog returns
    ''' with nothing changed.
    ''' </summary>
    Private Sub PXRPXGIMport(ByVal mFlag As Integer)
        Dim extString As String
        Dim resBoolean As Boolean
        Dim entryMessage As String

        'PXR PXG fileから読込む
        'mFlag
        '1:PXR
        '2:PXG

        Try
            '1. Import message collect
            If mFlag = 1 Then
                entryMessage = GetXMLMessage("PXRConfirmMessage")
            Else
                entryMessage = GetXMLMessage("PXGConfirmMessage")
            End If

            If MessageBox.Show(entryMessage, Me.Text, _
                   MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                Exit Sub
            End If

            '1.Choose file
            Dim ofdlg As OpenFileDialog = Me.openCSVFiledlg
            ofdlg.CheckFileExists = True
            ofdlg.CheckPathExists = True
            If mFlag = 1 Then
                ofdlg.DefaultExt = "pxr"
                extString = ".pxr"
            Else
                ofdlg.DefaultExt = "pxg"
                extString = ".pxg"
            End If
            ofdlg.DereferenceLinks = True
            If mFlag = 1 Then
                ofdlg.Filter = "PXR files (*.pxr)|*.pxr|All files|*.*"
            Else
                ofdlg.Filter = "PXG files (*.pxg)|*.pxg|All files|*.*"
            End If
            ofdlg.Multiselect = False
            ofdlg.RestoreDirectory = True
            ofdlg.ShowHelp = True
            ofdlg.ShowReadOnly = False
            ofdlg.ReadOnlyChecked = False
            ofdlg.Title = "Select a file to open"
            ofdlg.ValidateNames = True

            If ofdlg.ShowDialog() = DialogResult.OK Then

                '2. Data read
                Try
                    ' Contains checks the name anywhere and is case-sensitive. For example,
                    ' "a.pxr.bak" passes, while "A.PXR" is rejected with extMessage.
                    If ofdlg.FileName.Contains(extString) = False Then
                        Call MessageOutPut(GetXMLMessage("extMessage"), MessageOutNum)
                        Exit Sub
                    End If
                    If mFlag = 1 Then
                        ' Each format fills its own data table and two hashtables, so a PXR import
                        ' leaves the PXG data untouched, and the reverse.
                        resBoolean = PXRPXGToDataGrid(ofdlg.FileName, m_PXRdataTable, _
                        m_PXRHashtable, m_PXRPXFHashtable, mFlag)
                    Else
                        resBoolean = PXRPXGToDataGrid(ofdlg.FileName, m_PXGdataTable, _
                        m_PXGHashtable, m_PXGPXFHashtable, mFlag)
                    End If

                    ' When reading fails, the method returns without running the recalculation
                    ' chain or showing a success message.
                    If resBoolean = False Then
                        Exit Sub
                    End If

                    ' Imports call PvTPvUChange(3) where the limit buttons call it with 1 and 2,
                    ' and here ReBGColor runs before Recalculation and setMask.
                    Call PvTPvUChange(3)
                    Call SetAlarmATP()
                    Call setMinMaxBySvLSvh()

                    Call ReBGColor(0)
                    Call Recalculation(2)
                    Call setMask()

                    Call SetGridInitValue()
                    Call GridValueCompare()

                    If mFlag = 1 Then
                        entryMessage = GetXMLMessage("pxrMessage")
                    Else
                        entryMessage = GetXMLMessage("pxgMessage")
                    End If
                    MessageOutPut(entryMessage, MessageOutNum)

                Catch IOE As Exception
                    ' A read or conversion error is caught here and reported the same way as the
                    ' outer catch does, so no exception leaves the import.
                    MessageOutPut(IOE.Message, MessageOutNum)
                End Try

            End If
        Catch excPXRPXGIMport As Exception
            MessageOutPut(excPXRPXGIMport.Message, MessageOutNum)

        End Try
    End Sub
    'Menu PXR
    Private Sub PXRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PXRToolStripMenuItem.Click
        ' The PXR and PXG menu items differ only in the flag passed to the shared import routine.
        Call PXRPXGIMport(1)
    End Sub
    'Menu PXG
    Private Sub PXGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PXGToolStripMenuItem.Click
        Call PXRPXGIMport(2)
    End Sub


#End Region


End Class
