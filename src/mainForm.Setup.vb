' Sets up the main window of a serial-port loader and pushes grid values to a station. The
' constructor restores saved settings and applies the shared font. Load then builds the grid and
' group tree and fills the port list, and closing saves the settings back and closes the port.
' Connect must open SerialPort1 on m_sendMBC.portNo before SndData or SndCommand can send. Both
' build function code 10 frames through m_sendMBC and send them with RcvSendRetry. SndData
' brackets the block writes with writes to SCC_ADRESS and AUTO_FIX_ADRESS, so its steps must run
' in the order shown.
Imports System.Xml

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    Public m_CSVFileName As String = ""         'CSVファイル名
    Public m_ReportFileName As String = ""
    Friend m_tParameter As New TParameter()     'パラメータファイルデータ
    ''' <summary>
    ''' SndData's block loop runs from m_sendminAdress up to m_maxAdress, so if these stay at their
    ''' start values (99999 and 0) that loop sends nothing.
    ''' </summary>
    Public m_minAdress As Long = 99999          'メモリエリア最小アドレス 20180307
    Public m_sendminAdress As Long = 99999      'メモリエリア最小のCPU送信アドレス
    Public m_maxAdress As Long = &H0            'メモリエリア最大アドレス
    Public m_BKColor As Color() = {Color.LightGray, Color.LemonChiffon, Color.LightSkyBlue} 'データグリッドビュー背景色
    Public m_CharColor As Color() = {Color.Black, Color.Blue, Color.ForestGreen, Color.Red}

    Public mOldPvdValue As Integer = 0

    Public mReadportEvent As Boolean = False    'モード選択中にSERIALPORT1_ReceivedDataHandlerを実行しない 20110915

    'データグリッドのデータが変更されたときイベント処理を行わない。
    'データのロード開始時にTrue データのロード終了時にFalseにする。
    Public m_LoadEventFlag As Boolean = False

    'データのチェック中かどうか
    ' データのチェックをしているときTrueに、していないときFalseにする。
    Public m_DataCheckFlag As Boolean = False

    Public SendFlag As Boolean = False
    Public RecvFlag As Boolean = False
    Public SendFlagString As String = "0"
    Public RecvFlagString As String = "0"

    ''' <summary>
    ''' The constructor's order matters: settings are read after the designer controls exist,
    ''' because InitializeSettings ticks menu items and sizes the form.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        InitializeSettings()
        ResetControlValues()
    End Sub

    ''' <summary>
    ''' Applies m_newFont to the form, menus, tool strip and status strip items one by one, then
    ''' sets the window icon. An exception stops the remaining assignments and is only reported
    ''' through MessageOutPut.
    ''' </summary>
    Private Sub ResetControlValues()

        Try
            Me.Font = m_newFont
            MenuStrip1.Font = m_newFont
            FileToolStripMenuItem.Font = m_newFont
            LoadToolStripMenuItem.Font = m_newFont
            SaveToolStripMenuItem.Font = m_newFont
            PXRToolStripMenuItem.Font = m_newFont
            PXGToolStripMenuItem.Font = m_newFont
            ExitToolStripMenuItem.Font = m_newFont
            CommunicationToolStripMenuItem.Font = m_newFont
            ToolStripMenuItemBaudRate.Font = m_newFont
            ToolStripMenuItemParity.Font = m_newFont
            StationToolStripMenuItem.Font = m_newFont
            ToolStripMenuItemStationSingle.Font = m_newFont
            ToolStripMenuItemStationMulti.Font = m_newFont
            OptionsToolStripMenuItem.Font = m_newFont
            UpLoadToolStripMenuItem.Font = m_newFont
            DownLoadToolStripMenuItem.Font = m_newFont
            ToolStripMenuItemView.Font = m_newFont
            ToolStripMenuItemAllList.Font = m_newFont
            ToolStripMenuItemUAndEList.Font = m_newFont
            ToolStripMenuItemUpdateList.Font = m_newFont
            ToolStripMenuItemErrorList.Font = m_newFont
            ToolStripMenuItemCompare.Font = m_newFont
            ToolStripMenuItemComparePXF.Font = m_newFont
            ToolStripMenuItemCList.Font = m_newFont
            ReportToolStripMenuItem.Font = m_newFont
            ToolStripMenuItemReportOut.Font = m_newFont
            OptionsToolStripMenuItem.Font = m_newFont
            ToolStripMenuItemLanguage.Font = m_newFont
            HelpToolStripMenuItem.Font = m_newFont
            HelpToolStripMenuItem1.Font = m_newFont
            HelpToolStripMenuItem2.Font = m_newFont
            ToolStrip1.Font = m_newFont
            CSVLoad.Font = m_newFont
            CSVSave.Font = m_newFont
            UpLoad.Font = m_newFont
            DownLoad.Font = m_newFont
            ToolStripButtonStationSingle.Font = m_newFont
            ToolStripButtonStationMulti.Font = m_newFont
            ToolStripButtonUpdateList.Font = m_newFont
            ToolStripButtonCommSet.Font = m_newFont
            Report.Font = m_newFont
            CommuatioPortToolStripLabel.Font = m_newFont
            cmbPortName.Font = m_newFont
            StatusStrip1.Font = m_newFont
            CommunicationResult.Font = m_newFont
            StatusStripUpdate.Font = m_newFont
            StatusStripError.Font = m_newFont
            ReciveToolStripStatusLabel.Font = m_newFont
            SendToolStripStatusLabel.Font = m_newFont
            StatusStripError.Font = m_newFont
            StatusStripErrorLabel.Font = m_newFont
            StatusStripUpdate.Font = m_newFont
            StatusStripUpdateLabel.Font = m_newFont
            Me.Icon = My.Resources.PXFLoader

        Catch ex As Exception
            MessageOutPut(ex.Message, AdjModule.MessageOutNum)
        End Try
    End Sub

    ''' <summary>
    ''' Restores file names, grid column widths, menu ticks, window size and the word limit from
    ''' My.Settings. A zero gridC0 or formW means no saved value, so the designer sizes are kept.
    ''' </summary>
    Private Sub InitializeSettings()

        Try

            m_CSVFileName = My.Settings.CSVFileName
            m_ReportFileName = My.Settings.ReportFileName

            If My.Settings.gridC0 > 0 Then
                gridColumnWidth(0) = My.Settings.gridC0
                gridColumnWidth(1) = My.Settings.gridC1
                gridColumnWidth(2) = My.Settings.gridC2
                gridColumnWidth(3) = My.Settings.gridC3
                gridColumnWidth(4) = My.Settings.gridC4
                gridColumnWidth(5) = My.Settings.gridC5

            End If

            ' Any saved rate other than 9600, 19200 or 115200 falls to the else branch and ticks
            ' 38400. For example, a saved 4800 shows 38400.
            Dim m As Long = My.Settings.Baudrate

            If m = 9600 Then

                ToolStripMenuItemBR9600.Checked = True
                ToolStripMenuItemBR19200.Checked = False
                ToolStripMenuItemBR38400.Checked = False
                ToolStripMenuItemBR115k.Checked = False
            ElseIf m = 19200 Then
                ToolStripMenuItemBR9600.Checked = False
                ToolStripMenuItemBR19200.Checked = True
                ToolStripMenuItemBR38400.Checked = False
                ToolStripMenuItemBR115k.Checked = False
            ElseIf m = 115200 Then
                ToolStripMenuItemBR9600.Checked = False
                ToolStripMenuItemBR19200.Checked = False
                ToolStripMenuItemBR38400.Checked = False
                ToolStripMenuItemBR115k.Checked = True

            Else
                ToolStripMenuItemBR9600.Checked = False
                ToolStripMenuItemBR19200.Checked = False
                ToolStripMenuItemBR38400.Checked = True
                ToolStripMenuItemBR115k.Checked = False
            End If

            ' Parity 2 ticks Even and 1 ticks Odd. Every other value, including 0, ticks None.
            Select Case My.Settings.Parity
                Case 2
                    ToolStripMenuItemPTNone.Checked = False
                    ToolStripMenuItemPTOdd.Checked = False
                    ToolStripMenuItemPTEven.Checked = True
                Case 1
                    ToolStripMenuItemPTNone.Checked = False
                    ToolStripMenuItemPTOdd.Checked = True
                    ToolStripMenuItemPTEven.Checked = False
                Case Else
                    ToolStripMenuItemPTNone.Checked = True
                    ToolStripMenuItemPTOdd.Checked = False
                    ToolStripMenuItemPTEven.Checked = False
            End Select

            If My.Settings.formW > 0 Then
                Me.Width = My.Settings.formW
                Me.Height = My.Settings.formH
            End If

            RECVSENDWORD_MAX = My.Settings.WDMax
            ERROR_ADRESS = My.Settings.Adress

            ' Clamps the per-frame word count to the range 1 to WORD_MAX. For example, a saved 0
            ' or a value above WORD_MAX becomes WORD_MAX, which is the limit SndData uses to split
            ' its blocks.
            If RECVSENDWORD_MAX <= 0 Or RECVSENDWORD_MAX > WORD_MAX Then RECVSENDWORD_MAX = WORD_MAX
        Catch ex As Exception
            MessageOutPut(ex.Message, AdjModule.MessageOutNum)
        End Try

    End Sub
    Private Sub mainForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Saves what InitializeSettings and Load restore at the next start.
            Dim objMySettings As My.MySettings = My.Settings
            ' The combo text saved here is handed back to SetSerialPortName by Load at the next
            ' start.
            objMySettings.SerialPort = cmbPortName.Text
            objMySettings.CSVFileName = m_CSVFileName
            objMySettings.ReportFileName = m_ReportFileName
            objMySettings.gridC0 = gridColumnWidth(0)
            objMySettings.gridC1 = gridColumnWidth(1)
            objMySettings.gridC2 = gridColumnWidth(2)
            objMySettings.gridC3 = gridColumnWidth(3)
            objMySettings.gridC4 = gridColumnWidth(4)
            objMySettings.gridC5 = gridColumnWidth(5)
            ' The port always opens at 38400 8N1, so these are saved as fixed values, as the
            ' adjustment window saves them.
            objMySettings.Baudrate = 38400
            objMySettings.Parity = 0
            objMySettings.formW = Width
            objMySettings.formH = Height
            objMySettings.WDMax = RECVSENDWORD_MAX
            ' Mono writes a setting still at its default as empty (the language list, fonts and
            ' language would come back blank), so each one is set explicitly before saving.
            For Each p As System.Configuration.SettingsProperty In objMySettings.Properties
                objMySettings(p.Name) = objMySettings(p.Name)
            Next
            ' A failing Save is only reported; the handler does not set e.Cancel, so the form
            ' still closes.
            objMySettings.Save()
        Catch ex As Exception
            MessageOutPut(ex.Message, AdjModule.MessageOutNum)
        End Try
    End Sub

    ''' <summary>
    ''' Runs with m_LoadEventFlag raised so that grid changes made while the grid and tree are built
    ''' are ignored.
    ''' </summary>
    Private Sub mainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            m_LoadEventFlag = True

            SetEnvironment()
            ' The port list is filled and the saved port chosen before m_sendMBC.portNo is copied
            ' from the combo. This way Connect later opens the port that is shown.
            SetSerialPortName(1, My.Settings.SerialPort)
            m_sendMBC.portNo = cmbPortName.Text

            CommunicationResult.Text = ""

            ' The grid is created before the tree, because selecting the tree's first group fills
            ' the grid through GroupTreeViewOnAfterSelect.
            InitdataGridTable(m_Language)
            InitGridData()

            InitGroupTreeView(m_Language)

            If m_ModeSelect = 1 Then
                ' Pads "PXF*" with spaces and cuts it to MOD_PILC_LEN characters. For example, a
                ' length of 8 gives "PXF*" followed by four spaces.
                PILCToolStripStatusLabel.Text = ("PXF*" & Space(MOD_PILC_LEN)).Substring(0, MOD_PILC_LEN)
                SerNoToolStripStatusLabel.Text = Space(MOD_SERNO_LEN)
            End If
            Me.ActiveControl = Me.DataGridView1

            ' The port always opens at 38400 8N1, so those items are ticked, and alone.
            ToolStripMenuItemBR38400_Click(Nothing, Nothing)
            ToolStripMenuItemPTNone_Click(Nothing, Nothing)

            m_LoadEventFlag = False
        Catch ex As Exception
            MessageOutPut(ex.Message, AdjModule.MessageOutNum)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the port list from the ports the system reports. With mFlag = 1 it also shows
    ''' mPortName, and falls back to the first port when that leaves the text empty. Any other mFlag
    ''' only refreshes the list.
    ''' </summary>
    Public Sub SetSerialPortName(ByVal mFlag As Integer, ByVal mPortName As String)
        Try

            Dim ports() As String = IO.Ports.SerialPort.GetPortNames()
            ' A refresh keeps the port shown, which clearing the list would drop.
            Dim shown As String = cmbPortName.Text

            cmbPortName.Items.Clear()

            Dim p As String
            For Each p In ports
                cmbPortName.Items.Add(p)
            Next p
            cmbPortName.Text = shown
            If mFlag = 1 Then
                cmbPortName.Text = mPortName
                ' 初期化時にパラメータファイルの取得に失敗したときの処理
                If cmbPortName.Text = "" AndAlso cmbPortName.Items.Count > 0 Then cmbPortName.SelectedIndex = 0

            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, AdjModule.MessageOutNum)
        End Try
    End Sub
    ' グループツリーの初期化をす
    Private Sub InitGroupTreeView(ByVal mLanguage As String)
        Dim i As Integer
        ' Builds the group tree from the Group XML resource and docks it to fill the left panel of
        ' SplitContainer1.
        Try
            ' グループツリーの作成
            'ツリーのコンテナーとなるTreeViewクラス
            Dim xmlDoc As XmlDocument = New XmlDocument()
            xmlDoc.LoadXml(My.Resources.Group)
            m_groupTreeView = New GroupTreeView(xmlDoc)

            With m_groupTreeView
                .Parent = Me
                .Font = m_newFont
                .TabStop = True
                .TabIndex = 4
                .ItemHeight = TREEITEMHEIGHT
                .ShowPlusMinus = True
                .ShowRootLines = True
            End With

            ' 共通画面 20101018
            Me.SplitContainer1.Panel1.Controls.Add(m_groupTreeView)
            With m_groupTreeView
                .Dock = DockStyle.Fill

            End With

            ' Only top-level nodes are expanded; deeper levels keep their collapsed state.
            For i = 0 To m_groupTreeView.Nodes.Count - 1
                m_groupTreeView.Nodes.Item(i).Expand()
            Next

            ' The handler is attached before the first selection, so selecting TopNode.FirstNode
            ' raises AfterSelect and loads that group into the grid.
            AddHandler m_groupTreeView.AfterSelect, AddressOf GroupTreeViewOnAfterSelect
            'TopNodeの最初の子を選択
            With m_groupTreeView
                ' An empty tree has no TopNode, so no group is selected and the grid is not filled
                ' here.
                If Not IsNothing(.TopNode) Then
                    .SelectedNode = .TopNode.FirstNode
                End If
            End With

        Catch ex As Exception
            MessageOutPut(ex.Message, AdjModule.MessageOutNum)
        End Try
    End Sub
    'ツリー表示のイベント処理 TreeNode選択時のイベント処理
    Public Sub GroupTreeViewOnAfterSelect(ByVal sender As Object, ByVal tvea As TreeViewEventArgs)
        Try

            ' The node's Tag holds the group key that SelectGridData uses to pick the rows to
            ' show.
            SelectGridData(CStr(tvea.Node.Tag))

        Catch ex As Exception
            MessageOutPut(ex.Message, AdjModule.MessageOutNum)
        End Try

    End Sub

    Private Sub mainForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

            ' Closing is needed only when Connect left the port open.
            If SerialPort1.IsOpen Then
                SerialPort1.Close()

            End If

        Catch ex As Exception
            MessageOutPut(ex.Message, AdjModule.MessageOutNum)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the port is open on m_sendMBC.portNo. A blank port name or an Open
    ''' failure, such as a busy port, reports a message and returns False.
    ''' </summary>
    Public Function Connect() As Boolean
        Try
            Connect = True
            ' SerialPort does not allow PortName to change while open, so any earlier connection
            ' is closed first.
            If SerialPort1.IsOpen Then SerialPort1.Close()
            '送信CPU局番に対応するSerial Portをオープンする
            If IsNothing(m_sendMBC.portNo) Or Trim(m_sendMBC.portNo).Equals("") Then
                ' No port is chosen, so nothing is opened.
                MessageOutPut(GetXMLMessage("SerialPortMessage"), MessageOutKind.OutPutOnly)
                Connect = False
                Exit Function
            End If
            SerialPort1.PortName = m_sendMBC.portNo
            SerialPort1.BaudRate = 38400
            SerialPort1.DataBits = 8  ' 20110705
            SerialPort1.StopBits = IO.Ports.StopBits.One  ' 20110705
            SerialPort1.Parity = IO.Ports.Parity.None
            ' With no write timeout, a write blocks until the driver accepts all bytes.
            SerialPort1.WriteTimeout = System.Threading.Timeout.Infinite
            SerialPort1.Open()
        Catch ex As Exception
            MessageOutPut(ex.Message, AdjModule.MessageOutNum)
            Connect = False
        End Try
    End Function

    ''' <summary>
    ''' Writes the grid to station stNo. A missing port, an empty grid or a failing set-up write
    ''' exits at once with the default False. Otherwise it returns True only when every block and
    ''' the final writes succeed, and an exception returns False.
    ''' </summary>
    Public Function SndData(ByVal stNo As Integer, ByVal showProgress As Boolean) As Boolean

        Dim j As Long
        Dim wADRESS As Long
        Dim wss As Long
        Dim w_SndComFlg As UInt16
        Dim bRet As Boolean
        Dim nextFlag As Boolean
        Dim wWordData(DATA_ARRAY_MAX) As UInt16
        Dim wStartADRESS As UInt16
        Dim wRetBoolean As Boolean = False

        Try

            If Not SerialPort1.IsOpen Then
                wRetBoolean = False
                Exit Function
            End If

            If DataGridView1.RowCount <= 0 Then

                wRetBoolean = False
                Exit Function
            End If

            ' SCC_ADRESS is set to 1 before anything else. The grid's own value for it is written
            ' only at the end.
            wWordData(0) = &H1
            bRet = SndCommand(stNo, SCC_ADRESS, 1, wWordData)
            If bRet = False Then
                wRetBoolean = False
                Exit Function
            End If

            ' Reads one word at AUTO_FIX_ADRESS. Byte 4 of the receive buffer is kept as the value
            ' to restore after the transfer.
            bRet = RcvCommand(FUNCTION_CODE_03, stNo, AUTO_FIX_ADRESS, 1)
            If bRet = True Then
                w_SndComFlg = m_sendMBC.recvBufferByte(4)
            Else
                wRetBoolean = False
                Exit Function
            End If

            ' A nonzero value is cleared to 0 for the transfer and written back at the end (see
            ' "end or run" below).
            If w_SndComFlg <> 0 Then
                wWordData(0) = &H0
                bRet = SndCommand(stNo, AUTO_FIX_ADRESS, 1, wWordData)
                If bRet = False Then
                    wRetBoolean = False
                    Exit Function
                End If

            End If
            ' 20110908
            For wADRESS = PVT_ADRESS To PVT_ADRESS + 10

                ' The 11 words from PVT_ADRESS to PVT_ADRESS + 10 go out as one write ahead of the
                ' other blocks.
                Call GetGridValueByAdress(wADRESS, wWordData(wADRESS - PVT_ADRESS))
            Next

            bRet = SndCommand(stNo, PVT_ADRESS, 11, wWordData)
            If bRet = False Then

                wRetBoolean = False
                Exit Function
            End If

            wRetBoolean = True
            j = 0
            ' Groups consecutive addresses found in m_AdressHashtable, skipping SCC_ADRESS, into
            ' blocks of at most RECVSENDWORD_MAX words. Each block is sent when a gap, the limit
            ' or the last address is reached.
            wADRESS = m_sendminAdress
            Do While wADRESS <= m_maxAdress
                ' Example with RECVSENDWORD_MAX = 2 and addresses 100–102 present but 103 absent.
                ' Addresses 100 and 101 are collected. At 102 the limit fails, so 100–101 is sent
                ' without advancing, and 102 starts a new block. At 103 the absent address sends
                ' 102 alone.
                If Not AdjModule.m_AdressHashtable(wADRESS) Is Nothing And j < RECVSENDWORD_MAX And wADRESS <> SCC_ADRESS Then

                    If nextFlag = False Then
                        j = 1
                        wStartADRESS = wADRESS
                        nextFlag = True

                    Else
                        j = j + 1
                    End If

                    Call GetGridValueByAdress(wADRESS, wss)
                    wWordData(j - 1) = wss
                    wADRESS = wADRESS + 1
                    ' Passing m_maxAdress falls through to send the open block, because the loop
                    ' would otherwise end before sending it.
                    If wADRESS > m_maxAdress Then
                        ' 送信処理を行う
                    Else
                        Continue Do
                    End If


                End If
                ' An absent address with no open block just moves on. An absent address with an
                ' open block falls through and sends that block.
                If j <= 0 Then

                    wADRESS = wADRESS + 1
                    ' 対象のデータがない場合 次のアドレスへ
                    Continue Do
                End If

                ' The progress bar gets the address reached so far.
                If showProgress = True Then
                    SetProgressBar(wADRESS, 1)
                End If

                m_sendMBC.Init()
                Call m_sendMBC.createFunctionCode10(stNo, wStartADRESS, j, wWordData)

                ' A failed block stops the loop, but the AUTO_FIX and SCC writes below still run,
                ' and the result stays False.
                bRet = RcvSendRetry(2)
                If bRet = False Then
                    wRetBoolean = False
                    Exit Do
                End If

                ' Resetting j and nextFlag makes the next address present start a new block at
                ' wStartADRESS.
                j = 0
                nextFlag = False

            Loop
            ' Writes back the AUTO_FIX value read at the start. A failure sets the result to False
            ' but does not skip the SCC write.
            If w_SndComFlg <> 0 Then   ' end or run

                wWordData(0) = w_SndComFlg
                bRet = SndCommand(stNo, AUTO_FIX_ADRESS, 1, wWordData)
                If bRet = False Then
                    wRetBoolean = False
                End If

            End If
            Call GetGridValueByAdress(SCC_ADRESS, wWordData(0))
            ' A grid value of 1 is skipped, since 1 was already written at the start.
            If wWordData(0) <> &H1 Then
                bRet = SndCommand(stNo, SCC_ADRESS, 1, wWordData)
                If bRet = False Then

                    wRetBoolean = False
                    Exit Function
                End If
            End If
            Return wRetBoolean
        Catch ex As Exception
            ' An exception leaves the function's value at its default False.
            MessageOutPut(ex.Message, AdjModule.MessageOutNum)
        End Try

    End Function

    ''' <summary>
    ''' Sends modCount words from sendWordData as one write starting at mAdress. It returns False
    ''' when the port is closed, RcvSendRetry fails or an exception occurs.
    ''' </summary>
    Public Function SndCommand( _
    ByVal stNo As Integer _
    , ByVal mAdress As Long _
    , ByVal modCount As Integer _
    , ByVal sendWordData() As UInt16 _
) As Boolean
        Dim bRet As Boolean = False
        Try
            If Not SerialPort1.IsOpen Then
                MessageOutPut(GetXMLMessage("SerialPortConnectMessage"), AdjModule.MessageOutNum)
                Return False
            End If
            ' Init is called before each frame is built, as in SndData's block loop.
            m_sendMBC.Init()


            Call m_sendMBC.createFunctionCode10(stNo, mAdress, modCount, sendWordData)

            ' True here depends only on RcvSendRetry succeeding.
            bRet = RcvSendRetry(2)
            If bRet = False Then
                Return False
            End If

            Return True

        Catch ex As Exception
            MessageOutPut(ex.Message, AdjModule.MessageOutNum)
            Return False
        End Try


    End Function

End Class
