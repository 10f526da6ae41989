' Moves the parameter set between the grid, .pxf files, a text report and a device on the serial
' port. Loading fills DataGridView1 through CSVToDataGrid, and uploading reads the device block by
' block through RcvData and RcvSendRetry. Both then run the same chain of recalculation, masking
' and comparison calls. Saving writes header lines and AbbrName,PCValue rows from m_dataTable,
' while the report writes tab-aligned grid columns padded by AddVbTab. Each communication run is
' framed by SetEnable(False) and SetEnable(True), and its handler closes SerialPort1 on every exit
' path it covers.
Imports System
Imports System.Data.SqlClient
Imports System.Text
Imports System.Drawing
Imports System.IO
Imports System.IO.Ports


Partial Public Class mainForm
    Inherits System.Windows.Forms.Form


#Region " セーブ(CSVファイルの場合) "
    '*****************************************************************************
    ' 関数名 SaveCsv
    '*****************************************************************************
    Private Sub SaveCsv(ByVal fName As String)

        ' wStr holds one output line at a time. tstr is passed to GetGridValueByAbbrName, and its
        ' content after each call is what gets appended.
        Dim wStr As String = ""
        Dim tstr As String = ""
        ' Create an instance of StreamWriter to write text to a file.
        Dim sw As New StreamWriter(fName, False, System.Text.Encoding.GetEncoding(EncodingCode))

        ' The writer is opened before this Try, so a failure to open the file is not caught here.
        ' SaveCSVAndText catches it, and a failure to write, and returns False.
        Try
            'version
            wStr = CONSTVER & ControlChars.NewLine
            ' The file layout is the CONSTVER line, then the "PILC:", "SerNo:" and "Ver:" lines,
            ' then one line per data table row.
            sw.Write(wStr)
            'タイプID
            wStr = "PILC:" & PILCToolStripStatusLabel.Text.Trim _
                            & ControlChars.NewLine
            sw.Write(wStr)
            'SerNo
            wStr = "SerNo:" & SerNoToolStripStatusLabel.Text.Trim _
                            & ControlChars.NewLine
            sw.Write(wStr)

            'プログラムVer
            GetGridValueByAbbrName("VER1", tstr)
            ' The four version parts are joined with no separator, so parts "1", "2", "0" and "5"
            ' give the line "Ver:1205".
            wStr = "Ver:" & tstr
            GetGridValueByAbbrName("VER2", tstr)
            wStr &= tstr
            GetGridValueByAbbrName("VER3", tstr)
            wStr &= tstr
            GetGridValueByAbbrName("VER4", tstr)
            wStr &= tstr
            wStr &= ControlChars.NewLine
            sw.Write(wStr)

            ' Rows are taken from m_dataTable, not from the grid, and each is written as
            ' "AbbrName,PCValue", for example "SV1,100".
            For i As Integer = 0 To m_dataTable.Rows.Count - 1
                'アドレスID
                wStr = m_dataTable.Rows(i).Item("AbbrName").ToString()
                wStr &= ","
                'value
                wStr &= m_dataTable.Rows(i).Item("PCValue").ToString()
                wStr &= ControlChars.NewLine
                sw.Write(wStr)
            Next
            ' Closing flushes the buffered text to the file. The Catch also closes the writer,
            ' then rethrows so SaveCSVAndText can report the error and return False.
            sw.Close()
        Catch ex As Exception
            sw.Close()
            Throw
        End Try
    End Sub
#End Region


#Region " レポート(TEXTファイルの場合) "
    '*****************************************************************************
    ' 関数名 SaveReport
    '*****************************************************************************
    Private Sub SaveReport(ByVal fName As String, ByVal dGrid As DataGridView)

        ' Writes a readable report of the grid: three heading lines, a header row, then one row
        ' per grid row. Each column but the last ends with a comma plus the tabs that AddVbTab
        ' computes from txtColumnWidth.
        Dim wStr As String = ""
        Dim tStr As String = ""
        ' Create an instance of StreamWriter to write text to a file.
        Dim sw As New StreamWriter(fName, False, System.Text.Encoding.GetEncoding(EncodingCode))
        Dim _DGC As DataGridViewComboBoxCell '項目ｺﾝﾎﾞボックス
        Dim _BTN As DataGridViewButtonCell '項目ボタン

        ' As in SaveCsv, the writer is opened before this Try, and errors while writing are
        ' rethrown to the caller after the Catch closes the file.
        Try
            '------------------------------------------------------------------------------------------
            '日付のセット
            wStr = Format(Now, "yyyy/MM/d HH:mm:ss") & ControlChars.NewLine
            sw.Write(wStr)
            'WCMPH二次電池 ﾌｫｰｸﾘﾌﾄ、ﾘｰﾁｽﾀｯｶｰ
            wStr = PILCToolStripStatusLabel.Text & ControlChars.NewLine
            sw.Write(wStr)
            wStr = SerNoToolStripStatusLabel.Text & ControlChars.NewLine
            sw.Write(wStr)

            '------------------------------------------------------------------------------------------
            wStr = ""
            ' The header row uses the grid's column header texts. Range comes last, so it gets
            ' neither a comma nor padding.
            With dGrid
                tStr = .Columns("AbbrName").HeaderText & ","
                wStr &= tStr & AddVbTab(txtColumnWidth(0), tStr)
                tStr = .Columns("Name").HeaderText & ","
                wStr &= tStr & AddVbTab(txtColumnWidth(1), tStr)
                tStr = .Columns("Value").HeaderText & ","
                wStr &= tStr & AddVbTab(txtColumnWidth(2), tStr)
                tStr = .Columns("Unit").HeaderText & ","
                wStr &= tStr & AddVbTab(txtColumnWidth(3), tStr)
                wStr &= .Columns("Range").HeaderText
            End With
            sw.Write(wStr)
            sw.Write(ControlChars.NewLine)

            ' Every grid row is written, in display order.
            For i As Integer = 0 To dGrid.Rows.Count - 1
                wStr = ""
                'アドレス
                tStr = dGrid.Rows(i).Cells("AbbrName").Value.ToString & ","
                wStr &= tStr & AddVbTab(txtColumnWidth(0), tStr)
                'アドレス名
                tStr = dGrid.Rows(i).Cells("Name").Value.ToString & ","
                wStr &= tStr & AddVbTab(txtColumnWidth(1), tStr)
                'VALUE
                If TypeOf dGrid.Rows(i).Cells("Value") Is DataGridViewComboBoxCell Then
                    '項目ｺﾝﾎﾞボックス
                    _DGC = CType(dGrid.Rows(i).Cells("Value"), DataGridViewComboBoxCell)
                    ' Convert.ToString turns a Nothing value into an empty string, so an empty
                    ' combo, button or plain cell still writes just the comma. The combo and
                    ' button branches write the cell's stored Value, not a formatted display text.
                    tStr = Convert.ToString(_DGC.Value) & ","
                ElseIf TypeOf dGrid.Rows(i).Cells("Value") Is DataGridViewButtonCell Then
                    '項目ボタン
                    _BTN = CType(dGrid.Rows(i).Cells("Value"), DataGridViewButtonCell)
                    tStr = Convert.ToString(_BTN.Value) & ","
                Else
                    tStr = Convert.ToString(dGrid.Rows(i).Cells("Value").Value) & ","
                End If
                wStr &= tStr & AddVbTab(txtColumnWidth(2), tStr)
                'UNIT
                If dGrid.Rows(i).Cells("Unit").Value Is Nothing Then
                    ' A missing unit still writes the comma and padding, so the Range column stays
                    ' aligned with the header.
                    tStr = ","
                Else
                    tStr = dGrid.Rows(i).Cells("Unit").Value.ToString & ","
                End If
                wStr &= tStr & AddVbTab(txtColumnWidth(3), tStr)
                'RANGE
                If dGrid.Rows(i).Cells("Range").Value Is Nothing Then
                    tStr = ""
                Else
                    ' Range is the last column and is appended with no comma or padding.
                    wStr &= dGrid.Rows(i).Cells("Range").Value.ToString
                End If
                ' The line is written and then ended with its own newline, one write per grid row.
                sw.Write(wStr)
                sw.Write(ControlChars.NewLine)
            Next
            sw.Close()
        Catch ex As Exception
            sw.Close()
            Throw
        End Try
    End Sub
#End Region

#Region "VbTabの追加関数"
    '*****************************************************************************
    ' 関数名 AddVbTab
    '*****************************************************************************
    Private Function AddVbTab(ByVal m As Integer, ByVal mstr As String) As String
        '８ｹﾀに対して10ｹﾀあけておく
        Dim encordObj As Encoding = System.Text.Encoding.GetEncoding(EncodingCode)
        ' Returns the tabs needed to move from the end of mstr to the column width m. The width is
        ' measured in the same encoding the files are written in.
        Dim count As Integer

        ' count starts as the encoded byte length, and the difference from the character count is
        ' the number of extra bytes taken by wide characters.
        count = encordObj.GetByteCount(mstr)
        Dim charCount As Integer = mstr.Length
        ' For example, with m = 24 and "SV1," (4 characters, 4 bytes), (24 - 4 - 0) / 8 = 2.5,
        ' which rounds up to 3 tabs. With 3 wide characters plus a comma in an encoding that uses
        ' two bytes each (4 characters, 7 bytes), (24 - 4 - 1.5) / 8 = 2.3125, which also gives 3.
        ' Text already wider than m gives zero or a negative count, so no tab is added.
        count = Math.Ceiling((m - charCount - ((count - charCount) / 2)) / 8)
        Dim tstr As String = ""
        For i As Integer = 1 To count
            tstr &= ControlChars.Tab
        Next
        Return tstr

    End Function
#End Region


#Region " CSVロード処理(Menuから) "
    '*****************************************************************************
    ' 関数名 CSVLoad_Click
    '*****************************************************************************
    Private Sub CSVLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadToolStripMenuItem.Click, CSVLoad.Click

        ' A No on the confirmation leaves the grid untouched. Every error in the dialog or the
        ' load is shown in the message area rather than thrown.
        Try
            If MessageBox.Show(Others.GetXMLMessage("LoadConfirmMessage"), Me.Text, MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                Exit Sub
            End If
            ' The open dialog accepts only an existing file. A name typed without an extension
            ' gets ".pxf" added.
            With openCSVFiledlg
                '存在するファイルしか指定されない
                .CheckFileExists = True
                '存在するパスしか指定されない
                .CheckPathExists = True
                ' ファイルのデフォルト拡張子 以下の状態で指定された場合
                ' ファイル名に拡張子が無い場合に、ついてくる形になる
                .DefaultExt = "pxf"
                '.LinkされているShortcutファイルが選択された場合の動作
                ' trueの場合 Linkになっているファイルを選択したことになる
                ' falseの場合 .LnkのShortcutファイル自体を選択したことになる
                .DereferenceLinks = True
                ' エクスプローラーの「ファイルの種類」に表示される選択肢を指定する
                .Filter = _
                    "PXF files (*.pxf)|*.pxf|All files|*.*"
                ' 複数ファイルの同時指定はfalse
                .Multiselect = False
                ' かつて指定したフォルダが初期表示される
                .RestoreDirectory = True
                ' 必要に応じて実装するようにセット
                .ShowHelp = True
                ' 読み取り専用ファイルを開く場合にチェック
                .ShowReadOnly = False
                .ReadOnlyChecked = False
                ' ダイアログボックスのタイトル
                .Title = "Select a file to open"
                'ファイル／ディレクトリ名の文字検査
                .ValidateNames = True
                'ダイアログ表示
                If .ShowDialog() = DialogResult.OK Then
                    Try
                        ' CSVToDataGrid fills DataGridView1 from the chosen file. When it returns
                        ' False, none of the processing below runs and m_CSVFileName keeps its old
                        ' value.
                        If Not CSVToDataGrid(.FileName, DataGridView1) Then
                            Exit Sub
                        End If

                        '******************************************
                        'ATL関連の処理
                        '******************************************
                        'PvとPUの切り替え
                        PvTPvUChange(3)
                        'アラーム設定値のセット
                        SetAlarmATP()
                        '設定値Sv<Shの場合のﾁｪｯｸ
                        setMinMaxBySvLSvh()

                        '赤表示処理
                        ReBGColor(0)
                        '再計算処理
                        Recalculation(2)
                        '表示・非表示処理
                        setMask()
                        '初期値セット
                        SetGridInitValue()
                        '比較
                        GridValueCompare()


                        ' The file name is stored only after the load and the same processing
                        ' chain that UpLoad_Click runs have both completed. SaveCSVAndText then
                        ' offers it as the default name in the .pxf save dialog.
                        m_CSVFileName = .FileName

                        MessageOutPut(Others.GetXMLMessage("loadMessage"), MessageOutNum)
                    Catch ex As Exception
                        ' An exception during the load or the processing is reported here, and
                        ' m_CSVFileName is then not updated.
                        MessageOutPut(ex.Message, MessageOutNum)
                    End Try
                End If
            End With
        Catch ex As Exception
            ' Reports errors from the confirmation or the dialog setup.
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub
#End Region


#Region " CSVセーブ処理(Menuから) "
    '*****************************************************************************
    ' 関数名 CSVSave_Click
    '*****************************************************************************
    Private Sub CSVSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, CSVSave.Click

        ' Saving runs in this order: confirm, commit any open cell edit, validate with
        ' CheckItem(1), then choose a file and write it.
        Try
            If MessageBox.Show(Others.GetXMLMessage("SaveConfirmMessage"), Me.Text, MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                Exit Sub
            End If
            'こいつはCurrentCellが確定されていなくても値をReturnするので必要
            If Not IsNothing(DataGridView1.CurrentCell) Then
                ' Ending the open cell edit here commits the typed value before the check and the
                ' save.
                If DataGridView1.CurrentCell.IsInEditMode Then
                    DataGridView1.EndEdit()
                End If
            End If

            'チェック処理
            If Not CheckItem(1) Then Exit Sub
            ' SaveCSVAndText(1) selects the .pxf format. It returns False both when the dialog is
            ' cancelled and after an error it has already reported, so the success message appears
            ' only after a completed write.
            If SaveCSVAndText(1) Then
                MessageOutPut(Others.GetXMLMessage("saveMessage"), MessageOutNum)
            End If
        Catch ex As Exception

            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub


    ''' <summary>
    ''' Shows the save dialog and writes either the .pxf data file (mFlag = 1) or the text report of
    ''' DataGridView1 (any other value). Returns True only when a file was chosen and written
    ''' without an exception. Errors are reported here, so callers need not report them again.
    ''' </summary>
    Private Function SaveCSVAndText(ByVal mFlag As Integer) As Boolean
        Dim retFlag As Boolean = True
        Try
            With saveCSVFiledlg
                ' AddExtension appends DefaultExt when the typed name has none, and
                ' OverwritePrompt asks before an existing file is replaced.
                .AddExtension = True
                '指定したパスが存在しないとき，ユーザーに警告するか
                .CheckPathExists = True
                '指定したファイルがすでにに存在するとき，新しくファイルを作成するかを確認する
                .CreatePrompt = False
                '指定した名前のファイルがすでに存在する場合、上書きするかを確認するか
                .OverwritePrompt = True
                .ValidateNames = True
                '必要に応じて実装するようにセット
                .ShowHelp = True
                ' The extension, the filter and the suggested name all follow mFlag, so a report
                ' never defaults to the .pxf name or the .pxf extension.
                If mFlag = 1 Then
                    .DefaultExt = "pxf"
                    .Filter = _
                        "PXF files (*.pxf)|*.pxf|All files|*.*"
                    ' The suggested name comes from m_CSVFileName, which CSVLoad_Click sets after
                    ' a successful load.
                    .FileName = m_CSVFileName
                Else
                    .DefaultExt = "txt"
                    .Filter = _
                        "TXT files (*.txt)|*.txt|All files|*.*"
                    ' The report's suggested name is taken from m_ReportFileName.
                    .FileName = m_ReportFileName
                End If
                '[ファイルの種類]に表示されるインデックスを指定
                .FilterIndex = 1
                If .ShowDialog() = DialogResult.OK Then
                    If mFlag = 1 Then
                        ' SaveCsv and SaveReport rethrow write errors, which the Catch below turns
                        ' into a message and a False result.
                        Call SaveCsv(.FileName)
                    Else
                        Call SaveReport(.FileName, DataGridView1)
                    End If
                Else
                    ' A cancelled dialog is not an error and shows no message, but the result is
                    ' still False.
                    retFlag = False
                End If
            End With
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
            retFlag = False
        End Try
        Return retFlag
    End Function
#End Region

#Region " データのリードライト処理 "
    '*****************************************************************************
    ' 関数名 RcvData
    '*****************************************************************************
    Private Function RcvData(ByVal stNo As Integer, Optional ByVal mFlag As Integer = 1) As Boolean
        ' Reads every mapped address from m_minAdress to m_maxAdress. Runs of consecutive
        ' addresses found in AdjModule.m_AdressHashtable are grouped into blocks of at most
        ' RECVSENDWORD_MAX words, one read request per block. With mFlag = 1 the words are written
        ' into the grid; any other value passes them to SetCompareColorByAdress. Returns True only
        ' when every block has been read.
        Dim retFlag As Boolean = False
        Dim i As Long
        Dim wordCount As Long
        Dim wAdress As Long
        Dim startAdr As Long
        Dim nextFlag As Boolean
        Try
            ' The port must already have been opened, for example by Connect in UpLoad_Click.
            If Not SerialPort1.IsOpen() Then
                MessageOutPut(Others.GetXMLMessage("SerialPortConnectMessage"), MessageOutNum)
                Return False
            End If

            ' An empty grid ends the call before any request is sent.
            If DataGridView1.RowCount <= 0 Then
                Return False
            End If

            wordCount = 0
            ' wordCount is the size of the pending block, startAdr is its first address, and
            ' nextFlag tells whether a block is open.
            wAdress = m_minAdress
            nextFlag = False
            Call ProgressBarInit()
            While wAdress <= m_maxAdress
                ' When the block is already full, wAdress is not advanced, so the current
                ' address becomes the first word of the next block.
                If Not AdjModule.m_AdressHashtable.Item(wAdress) Is Nothing And wordCount < RECVSENDWORD_MAX Then
                    If Not nextFlag Then
                        wordCount = 1
                        startAdr = wAdress
                        nextFlag = True
                    Else
                        wordCount += 1
                    End If
                    wAdress += 1
                    ' When the address just taken was m_maxAdress, the loop falls through instead
                    ' of continuing, so the last pending block is sent before the While condition
                    ' ends the loop. For example, with addresses 100 to 102 and 105 mapped,
                    ' m_maxAdress = 105 and a large enough RECVSENDWORD_MAX, the requests are 100
                    ' for 3 words and 105 for 1 word.
                    If wAdress <= m_maxAdress Then
                        Continue While
                    End If
                End If
                'メモリーマップのない場所
                If wordCount <= 0 Then
                    ' An unmapped address with no pending block is simply skipped. After a block
                    ' is sent, wAdress is not advanced, so the address that ended the block is
                    ' examined again here or starts the next block.
                    wAdress += 1
                Else
                    'Gridの必要な行以降を表示する
                    SetProgressBar(wAdress, 0)
                    '送信バッファをクリアする
                    m_sendMBC.Init()
                    ' The buffer is cleared first so that no bytes from an earlier request remain.
                    ' The read request then carries the station number, the start address and the
                    ' word count.
                    Call m_sendMBC.createFunctionCode03_04(FUNCTION_CODE_03, stNo, startAdr, wordCount)
                    ' A read request of any length other than 8 bytes ends the whole read before
                    ' anything is sent.
                    If m_sendMBC.sendBufferByte.Length <> 8 Then
                        Return False
                    End If
                    If RcvSendRetry(1) Then
                        ' Word i of the reply belongs to address startAdr + i.
                        For i = 0 To wordCount - 1
                            If mFlag = 1 Then
                                Call SetGridValueByAdress(i + startAdr, m_sendMBC.ReadWordData(i))
                            Else
                                Call SetCompareColorByAdress(i + startAdr, m_sendMBC.ReadWordData(i))
                            End If
                        Next
                    Else
                        ' A failed block stops the whole read. Blocks already read have by then
                        ' been applied to the grid.
                        Return False
                    End If
                    ' Resetting here lets the next mapped address open a new block.
                    nextFlag = False
                    wordCount = 0
                End If
            End While
            ' Reached only after every block has been requested and applied.
            retFlag = True
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
        Return retFlag
    End Function
#End Region


#Region " 送信処理 "

    '*****************************************************************************
    ' 関数名 RcvSendRetry
    '*****************************************************************************
    Private Function RcvSendRetry(ByVal mFlag As Integer) As Boolean
        ' Sends m_sendMBC.sendBufferByte up to RETRYNUM times and returns True on the first reply
        ' that parses. With mFlag = 1 the reply is parsed as a read response; any other value
        ' parses it as a write response. On failure, m_sendMBC.InfoText is reported and False is
        ' returned.
        Dim retFlag As Boolean = False
        Dim readCount As Integer
        Dim eFlag As Boolean
        Dim tempFlag As Boolean

        Try
            ' Each attempt sleeps SENDSLEEPTIME first, then writes the whole buffer, waits for the
            ' send to finish and waits for a reply.
            For readCount = 0 To RETRYNUM - 1
                'タイムアウト処理
                'CPU側の準備待ち時間
                Call Sleep(SENDSLEEPTIME)
                '送信
                SerialPort1.Write(m_sendMBC.sendBufferByte, 0, m_sendMBC.sendBufferByte.Length)
                SndWait()
                '受信開始
                eFlag = RcvWait()
                If Not eFlag Then
                    'タイムアウト
                    m_sendMBC.recvBufferByte = New Byte(0) {}
                    m_sendMBC.recvBufferString = ""
                    m_sendMBC.InfoText = Others.GetXMLMessage("errorDataAnswer")
                Else
                    'SerialPort1から受信したデータをsendMBCオブジェクトに設定し
                    '受信データを取得する
                    eFlag = ReadSerialPortData()
                    If Not eFlag Then
                        m_sendMBC.recvBufferString = BitConverter.ToString(m_sendMBC.recvBufferByte)
                        m_sendMBC.InfoText = Others.GetXMLMessage("errorDataLength")
                    Else
                        tempFlag = True
                        If mFlag = 1 Then
                            tempFlag = m_sendMBC.recvFunctionCode03_04()
                        Else
                            tempFlag = m_sendMBC.recvFunctionCode10()
                        End If

                        ' A parse failure with ErrorNo below 10 simply goes on to the next
                        ' attempt. From 10 up the failure is final and returned at once, except
                        ' for Modbus exception code 6, the standard busy response, which waits 2
                        ' seconds and tries again.
                        If Not tempFlag Then
                            If m_sendMBC.ErrorNo < 10 Then
                                '再度リトライ
                            Else
                                If m_sendMBC.ModbusErrNo = 6 Then
                                    Sleep(2000)
                                Else
                                    ' With ERROR_ADRESS = 1, every failure message also shows
                                    ' m_sendMBC.fullAddress.
                                    If ERROR_ADRESS = 1 Then
                                        MessageOutPut(m_sendMBC.InfoText & "(Adress:" & m_sendMBC.fullAddress.ToString & ")", MessageOutNum)
                                    Else
                                        MessageOutPut(m_sendMBC.InfoText, MessageOutNum)
                                    End If
                                    Return False
                                End If
                            End If
                        Else
                            'TRUE
                            Return True
                        End If
                    End If
                End If
            Next
            ' When the For loop runs out, its counter is left one past the last value. For
            ' example, with RETRYNUM = 3 the attempts are 0, 1 and 2, readCount ends at 3, and the
            ' text from the last attempt is reported. The Return paths leave the function before
            ' reaching this check.
            If readCount = RETRYNUM Then
                If ERROR_ADRESS = 1 Then
                    MessageOutPut(m_sendMBC.InfoText & "(Adress:" & m_sendMBC.fullAddress.ToString & ")", MessageOutNum)
                Else
                    MessageOutPut(m_sendMBC.InfoText, MessageOutNum)
                End If
            End If
        Catch ex As Exception
            ' A serial or parsing exception is reported, and the result stays False.
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
        'FALSE
        Return retFlag
    End Function
#End Region


#Region " 終了処理(Menuから) "
    '*****************************************************************************
    ' 関数名 ExitToolStripMenuItem_Click
    '*****************************************************************************
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Try
            ' Closing the form raises its closing events, and any exception from them is shown in
            ' the message area.
            Me.Close()
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

    '*****************************************************************************
    ' 関数名 SetEnvironment
    '*****************************************************************************
    Private Sub SetEnvironment()
        ' Sets the form title and every menu, toolbar and status caption from the XML resources.
        ' Each GetXMLItem call returns the caption text and fills tipText, which is then used as
        ' that item's tooltip.
        Dim ResourceName As String = ""
        Dim tipText As String = ""

        Try

            'このアセンブリ情報をリソースから取得する
            Dim asm As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly()
            'バージョンを取得する
            Dim ver As Version = asm.GetName().Version
            'タイトル設定
            Me.Text = Others.GetXMLMessage("FormTitle") & "  Ver:" & ver.ToString().Substring(0, ver.ToString().Length - 2)
            CommunicationResult.Text = ""

            ResourceName = Others.GetXMLItem("FileToolStripMenuItem", tipText)
            Me.FileToolStripMenuItem.Text = ResourceName
            Me.FileToolStripMenuItem.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("LoadToolStripMenuItem", tipText)
            Me.LoadToolStripMenuItem.Text = ResourceName
            Me.LoadToolStripMenuItem.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("SaveToolStripMenuItem", tipText)
            Me.SaveToolStripMenuItem.Text = ResourceName
            Me.SaveToolStripMenuItem.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("PXRToolStripMenuItem", tipText)
            Me.PXRToolStripMenuItem.Text = ResourceName
            Me.PXRToolStripMenuItem.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("PXGToolStripMenuItem", tipText)
            Me.PXGToolStripMenuItem.Text = ResourceName
            Me.PXGToolStripMenuItem.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("ExitToolStripMenuItem", tipText)
            Me.ExitToolStripMenuItem.Text = ResourceName
            Me.ExitToolStripMenuItem.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("CSVLoad", tipText)
            Me.CSVLoad.Text = ResourceName
            Me.CSVLoad.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("CSVSave", tipText)
            Me.CSVSave.Text = ResourceName
            Me.CSVSave.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("CommunicationToolStripMenuItem", tipText)
            Me.CommunicationToolStripMenuItem.Text = ResourceName
            Me.CommunicationToolStripMenuItem.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("ToolStripMenuItemBaudRate", tipText)
            Me.ToolStripMenuItemBaudRate.Text = ResourceName
            Me.ToolStripMenuItemBaudRate.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("ToolStripMenuItemParity", tipText)
            Me.ToolStripMenuItemParity.Text = ResourceName
            Me.ToolStripMenuItemParity.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("ToolStripMenuItemBR38400", tipText)
            Me.ToolStripMenuItemBR38400.Text = ResourceName
            Me.ToolStripMenuItemBR38400.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("ToolStripMenuItemPTNone", tipText)
            Me.ToolStripMenuItemPTNone.Text = ResourceName
            Me.ToolStripMenuItemPTNone.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("StationToolStripMenuItem", tipText)
            Me.StationToolStripMenuItem.Text = ResourceName
            Me.StationToolStripMenuItem.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("ToolStripMenuItemStationSingle", tipText)
            Me.ToolStripMenuItemStationSingle.Text = ResourceName
            Me.ToolStripMenuItemStationSingle.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("ToolStripMenuItemStationMulti", tipText)
            Me.ToolStripMenuItemStationMulti.Text = ResourceName
            Me.ToolStripMenuItemStationMulti.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("ToolStripButtonStationSingle", tipText)
            Me.ToolStripButtonStationSingle.Text = ResourceName
            Me.ToolStripButtonStationSingle.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("ToolStripButtonStationMulti", tipText)
            Me.ToolStripButtonStationMulti.Text = ResourceName
            Me.ToolStripButtonStationMulti.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("OperationToolStripMenuItem", tipText)
            Me.OperationToolStripMenuItem.Text = ResourceName
            Me.OperationToolStripMenuItem.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("UpLoadToolStripMenuItem", tipText)
            Me.UpLoadToolStripMenuItem.Text = ResourceName
            Me.UpLoadToolStripMenuItem.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("DownLoadToolStripMenuItem", tipText)
            Me.DownLoadToolStripMenuItem.Text = ResourceName
            Me.DownLoadToolStripMenuItem.ToolTipText = tipText

            ' Toolbar buttons use their own resource keys, separate from the matching menu items,
            ' so the two can carry different texts.
            ResourceName = Others.GetXMLItem("UpLoad", tipText)
            Me.UpLoad.Text = ResourceName
            Me.UpLoad.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("DownLoad", tipText)
            Me.DownLoad.Text = ResourceName
            Me.DownLoad.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("ToolStripMenuItemView", tipText)
            Me.ToolStripMenuItemView.Text = ResourceName
            Me.ToolStripMenuItemView.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("ToolStripMenuItemAllList", tipText)
            Me.ToolStripMenuItemAllList.Text = ResourceName
            Me.ToolStripMenuItemAllList.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("ToolStripMenuItemUAndEList", tipText)
            Me.ToolStripMenuItemUAndEList.Text = ResourceName
            Me.ToolStripMenuItemUAndEList.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("ToolStripMenuItemUpdateList", tipText)
            Me.ToolStripMenuItemUpdateList.Text = ResourceName
            Me.ToolStripMenuItemUpdateList.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("ToolStripMenuItemErrorList", tipText)
            Me.ToolStripMenuItemErrorList.Text = ResourceName
            Me.ToolStripMenuItemErrorList.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("ToolStripButtonUpdateList", tipText)
            Me.ToolStripButtonUpdateList.ToolTipText = tipText
            Me.ToolStripButtonUpdateList.Text = ResourceName
            ResourceName = Others.GetXMLItem("ToolStripButtonErrorList", tipText)
            Me.ToolStripButtonCommSet.ToolTipText = tipText
            Me.ToolStripButtonCommSet.Text = ResourceName
            ResourceName = Others.GetXMLItem("ToolStripMenuItemCompare", tipText)
            Me.ToolStripMenuItemCompare.Text = ResourceName
            Me.ToolStripMenuItemCompare.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("ToolStripMenuItemComparePXF", tipText)
            Me.ToolStripMenuItemComparePXF.Text = ResourceName
            Me.ToolStripMenuItemComparePXF.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("ToolStripMenuItemCList", tipText)
            Me.ToolStripMenuItemCList.Text = ResourceName
            Me.ToolStripMenuItemCList.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("ReportToolStripMenuItem", tipText)
            Me.ReportToolStripMenuItem.Text = ResourceName
            Me.ReportToolStripMenuItem.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("ToolStripMenuItemReportOut", tipText)
            Me.ToolStripMenuItemReportOut.Text = ResourceName
            Me.ToolStripMenuItemReportOut.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("Report", tipText)
            Me.Report.ToolTipText = tipText
            Me.Report.Text = ResourceName
            ResourceName = Others.GetXMLItem("OptionsToolStripMenuItem", tipText)
            Me.OptionsToolStripMenuItem.Text = ResourceName
            Me.OptionsToolStripMenuItem.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("ToolStripMenuItemLanguage", tipText)
            Me.ToolStripMenuItemLanguage.Text = ResourceName
            Me.ToolStripMenuItemLanguage.ToolTipText = tipText

            ResourceName = Others.GetXMLItem("HelpToolStripMenuItem", tipText)
            Me.HelpToolStripMenuItem.Text = ResourceName
            Me.HelpToolStripMenuItem.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("HelpToolStripMenuItem1", tipText)
            Me.HelpToolStripMenuItem1.Text = ResourceName
            Me.HelpToolStripMenuItem1.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("HelpToolStripMenuItem2", tipText)
            Me.HelpToolStripMenuItem2.Text = ResourceName
            Me.HelpToolStripMenuItem2.ToolTipText = tipText

            'StatusStripのToolStripStatusLabel
            ResourceName = Others.GetXMLItem("ReciveToolStripStatusLabel", tipText)
            ' Status labels take only the caption, and the tipText filled by these calls is not
            ' used.
            ReciveToolStripStatusLabel.Text = ResourceName
            ResourceName = Others.GetXMLItem("SendToolStripStatusLabel", tipText)
            SendToolStripStatusLabel.Text = ResourceName
            ResourceName = Others.GetXMLItem("CommuatioPortToolStripLabel", tipText)
            CommuatioPortToolStripLabel.Text = ResourceName
            ResourceName = Others.GetXMLItem("StatusStripErrorLabel", tipText)
            StatusStripErrorLabel.Text = ResourceName
            ResourceName = Others.GetXMLItem("StatusStripUpdateLabel", tipText)
            StatusStripUpdateLabel.Text = ResourceName

            ' ToolStripButtonCommSet is also assigned earlier in this method. These later
            ' assignments are the ones that stay in effect.
            ResourceName = Others.GetXMLItem("ToolStripButtonCommSet", tipText)
            ToolStripButtonCommSet.Text = ResourceName
            ToolStripButtonCommSet.ToolTipText = tipText
            ResourceName = Others.GetXMLItem("ToolStripMenuItemCommSet", tipText)
            ToolStripMenuItemCommSet.Text = ResourceName
            ToolStripMenuItemCommSet.ToolTipText = tipText
        Catch ex As Exception
            ' A missing resource or any other error stops the remaining captions and is reported.
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

#End Region

#Region "DownLoad Data処理関数"

    '******************************************************************************************************

    Private Sub DownLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownLoad.Click, DownLoadToolStripMenuItem.Click
        ' Writes the grid values to the device: confirm, commit the open edit, validate, connect,
        ' run VerSerial, then SndData. The Finally always closes the port and restores the
        ' controls, including when the user answers No or validation fails.
        Dim wFlag As Boolean
        Dim stNo As Integer

        Try
            If MessageBox.Show(Others.GetXMLMessage("DownLoadConfirmMessage"), Me.Text, MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                Exit Sub
            End If

            'こいつはCurrentCellが確定されていなくても値をReturnするので必要
            If Not IsNothing(DataGridView1.CurrentCell) Then
                ' Ending the open cell edit here commits the typed value before the check and the
                ' write.
                If DataGridView1.CurrentCell.IsInEditMode Then
                    DataGridView1.EndEdit()
                End If
            End If

            'チェック処理
            If Not CheckItem(1) Then Exit Sub

            ' The station is read once, so VerSerial and SndData both address the same station.
            stNo = SelectStationItem
            Call SetEnable(False)
            'ProgressBarの設定
            Call ProgressBarInit()
            '通信開始
            wFlag = Connect()
            ' Exit Sub still runs Finally, so the port is closed and the progress bar and the
            ' controls are reset on every exit from here on.
            If Not wFlag Then Exit Sub
            'データのリード
            wFlag = VerSerial(stNo)
            If Not wFlag Then Exit Sub
            'データの送信
            wFlag = SndData(stNo, True)
            ' ReBGColor(1) and the success message run only when SndData reports success.
            If wFlag Then
                '赤表示処理
                ReBGColor(1)
                MessageOutPut(Others.GetXMLMessage("downloadMessage"), MessageOutNum)
            End If
            ' Closing here means the port is already closed when the Finally checks IsOpen, so the
            ' Finally does not close it a second time.
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        Finally
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If
            ' Resetting the progress bar and re-enabling the controls in the Finally leaves the
            ' form usable after any failure.
            Call ProgressBarInit()
            Call SetEnable(True)
        End Try
    End Sub
#End Region

#Region "UpLoad処理関数"

    ''' <summary>
    ''' Reads all device values into the grid, then runs the same processing chain as CSVLoad_Click.
    ''' When m_LoadEventFlag is True, both the confirmation and the success message are skipped.
    ''' </summary>
    Private Sub UpLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpLoad.Click, UpLoadToolStripMenuItem.Click
        Dim wFlag As Boolean

        Try
            If Not m_LoadEventFlag Then
                If MessageBox.Show(Others.GetXMLMessage("UpLoadConfirmMessage"), Me.Text, MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                    Exit Sub
                End If
            End If

            ' The controls are disabled before any communication, so no second transfer can start
            ' during this one.
            Call SetEnable(False)
            'ProgressBarの設定
            Call ProgressBarInit()
            'パスワード設定
            wFlag = SendPassword(Me.Text)
            '通信開始
            wFlag = Connect()
            ' A failed step jumps to Clean, which skips the processing and the message but still
            ' closes the port and restores the controls.
            If Not wFlag Then GoTo Clean

            ' SelectStationItem is read again for each call, so the station used is whatever is
            ' selected at that point.
            wFlag = VerSerial(SelectStationItem)
            If Not wFlag Then GoTo Clean
            'データのリード
            wFlag = RcvData(SelectStationItem, 1)
            If Not wFlag Then GoTo Clean

            'PvとPUの切り替え
            PvTPvUChange(3)
            'アラーム設定値のセット
            SetAlarmATP()
            '設定値Sv<Shの場合のﾁｪｯｸ
            setMinMaxBySvLSvh()
            '赤表示処理
            ReBGColor(0)
            '再計算処理
            Recalculation(2)
            '表示・非表示処理
            setMask()
            '初期値セット
            SetGridInitValue()
            '比較
            GridValueCompare()
            ' The message is shown only for runs that also asked for confirmation.
            If Not m_LoadEventFlag Then
                MessageOutPut(Others.GetXMLMessage("uploadMessage"), MessageOutNum)
            End If
' Reached after success as well as from every GoTo above.
Clean:
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If
            'ProgressBarのクリーンアップ
            Call ProgressBarInit()
            Call SetEnable(True)

        Catch ex As Exception
            ' The exception message goes to the message area before the cleanup below.
            MessageOutPut(ex.Message, MessageOutNum)
            ' The steps after Clean are skipped by the exception, so they are done here.
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If
            Call ProgressBarInit()
            Call SetEnable(True)
        End Try
    End Sub
#End Region

#Region " 通信中のボタンを使用不能とする "
    '*****************************************************************************
    ' 関数名 SetEnable
    '*****************************************************************************
    Private Sub SetEnable(ByVal mbool As Boolean)
        ' Pass False when communication starts and True when it ends. Timer1 is enabled while the
        ' controls are disabled and stopped when they are enabled again. Application.DoEvents at
        ' the end processes pending window messages, so the new enabled state is painted before a
        ' long serial exchange holds the UI thread.
        Try
            '読込・書込中はタイマーをストップする
            Timer1.Enabled = Not mbool
            'メニュー部
            MenuStrip1.Enabled = mbool
            'Toolバー部
            'CSV Load
            CSVLoad.Enabled = mbool
            '   CSV Save
            CSVSave.Enabled = mbool
            '   Load
            UpLoad.Enabled = mbool
            '   Save
            DownLoad.Enabled = mbool
            ''局NO選択
            ToolStripButtonStationSingle.Enabled = mbool
            ToolStripButtonStationMulti.Enabled = mbool
            'アドレスリスト
            ToolStripButtonUpdateList.Enabled = mbool
            'エラーリスト
            ToolStripButtonCommSet.Enabled = mbool
            'レポート
            Report.Enabled = mbool

            ' On re-enable, the send and receive flags are reset to False and "1". Timer1_Tick is
            ' then called once by hand, with Nothing for sender and arguments, so it runs with the
            ' reset flags even though the timer has just been stopped.
            If mbool Then
                SendFlag = False
                SendFlagString = "1"
                RecvFlag = False
                RecvFlagString = "1"
                Timer1_Tick(Nothing, Nothing)
            End If
            'DoEvents
            Application.DoEvents()
        Catch ex As Exception
            ' An error here is only reported. The controls may then be left partly enabled.
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

#End Region

End Class
