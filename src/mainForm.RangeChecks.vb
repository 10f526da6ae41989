' Keeps the PV range rows of the settings grid consistent and handles several small grid, help and
' serial tasks for the main form. PvTPvUChange looks up the limits and decimal settings for the
' selected unit and range in a fixed table. It writes them into the B, F and D rows of m_dataTable
' and rebuilds the D row's combo box. mOldPvdValue carries the decimal position from one call to
' the next, so a later mode-2 call can rescale B and F by the change. The other members pass alarm
' TP values to SetAlarm, find an alarm row, map signed values to unsigned ones, scan grid rows for
' error colour or visibility, and save column widths. The last one builds a Modbus read request in
' m_sendMBC and passes reception to RcvSendRetry.
Imports PXFAdjLoader.CommonModule
Imports PXFAdjLoader.Others
Imports PXFAdjLoader.AdjModule

Imports System.IO.Ports

Partial Public Class mainForm
    Inherits Form

#Region "変数定義"


    '初期化中フラグ True:初期化中、False:初期化完了    2015/10/28

    'データグリッドの色定義    2016/01/27

    'PVD値

#End Region


#Region "入力に対応する計算式変更"
    ''' <summary>PVのレンジ選択に伴う、計算式の変更 </summary>
    ''' <param name="mFlag">1:選択変更、2:数値変換、3:保存データの再表示</param>
    Public Sub PvTPvUChange(ByVal mFlag As Integer)

        Dim ComboCell As DataGridViewComboBoxCell
        ' Indexed as ary(unit, range, field): unit 0 is ℃ and 1 is ℉ per the table comment. Range
        ' runs 0 to 45, and field 0 is the lower limit, 1 the upper limit, 2 the highest
        ' decimal-point choice index, and 3 the decimal position.
        Dim ary(,,) As Double
        Dim mSelect, mSelectIndex As Long
        Dim iIndex As Integer
        Dim iCount As Long
        Dim m As Integer
        Dim adjRowT, adjRowU, adjRowF, adjRowB, adjRowD As Integer
        Dim RowCount As Integer
        Dim tmpAttr As String
        Dim tmpValue As String
        Dim tmpArray() As String

        '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
        '
        '　　　（数値データ）
        '　　　レンジ1(下限[℃]),レンジ1(上限[℃]),小数点位置,単位
        '　　　レンジ2(下限[℉]),レンジ2(上限[℉]),小数点位置,単位
        '
        '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
        ary = {
                {
                 {0, 150, 1, 1}, {0, 300, 1, 1}, {0, 500, 1, 1}, {0, 600, 1, 1}, {-50, 100, 1, 1}, '00:K熱電対 -150～150℃
                 {-100, 200, 1, 1}, {-199.9, 600, 1, 1}, {0, 150, 1, 1}, {0, 300, 1, 1}, {0, 500, 1, 1}, '05:J熱電対 0～600℃
                 {0, 600, 1, 1}, {-50, 100, 1, 1}, {-100, 200, 1, 1}, {-199.9, 600, 1, 1}, {-200, 850, 1, 0}, '10:E熱電対 -200～850℃ -199.9～199.9℃
                 {0, 400, 1, 1}, {-20, 400, 1, 1}, {0, 800, 1, 1}, {-100, 1000, 1, 0}, {0, 400, 1, 0}, '15:T熱電対 0～400℃ -20～400℃, 0～800℃
                 {-20, 500, 1, 1}, {0, 800, 1, 1}, {-200, 1300, 1, 0}, {0, 1700, 1, 0}, {0, 1800, 1, 0}, '20:R熱電対 0～1700℃
                 {0, 1700, 1, 0}, {-199.9, 200, 1, 1}, {-199.9, 400, 1, 1}, {0, 800, 1, 1}, {-150, 800, 1, 1}, '25:B熱電対 600～1700℃
                 {-200, 800, 1, 0}, {-100, 850, 1, 0}, {-199.9, 400, 1, 1}, {-200, 400, 1, 0}, {-200, 1300, 1, 0}, '30:N熱電対 -200～800℃, -200～400℃
                 {0, 2300, 1, 0}, {0, 1300, 1, 0}, {0, 5000, 3, 3}, {1000, 5000, 3, 3}, {0, 1000, 3, 2}, '35:S熱電対 0～1300℃
                 {200, 1000, 3, 2}, {0, 1000, 3, 1}, {0, 2000, 3, 2}, {400, 2000, 3, 2}, {-50, 100, 1, 0}, '40:ゲ－ジ圧[MPa] -0.05～0.1
                 {0, 150, 1, 0}
                }, {
                 {32, 302, 1, 1}, {32, 572, 1, 1}, {32, 932, 1, 1}, {32, 1112, 1, 0}, {-58, 212, 1, 1}, '00:K熱電対 -220～302℉
                 {-148, 392, 1, 1}, {-328, 1112, 1, 0}, {32, 302, 1, 1}, {32, 572, 1, 1}, {32, 932, 1, 1}, '05:J熱電対 32～1112℉
                 {32, 1112, 1, 0}, {-58, 212, 1, 1}, {-148, 392, 1, 1}, {-328, 1112, 1, 0}, {-328, 1562, 1, 0}, '10:E熱電対 -220～1562℉
                 {32, 752, 1, 1}, {-4, 752, 1, 1}, {32, 1472, 1, 0}, {-148, 1832, 1, 0}, {32, 752, 1, 0}, '15:T熱電対 32～752℉
                 {-4, 932, 1, 1}, {32, 1472, 1, 0}, {-328, 2372, 1, 0}, {32, 3092, 1, 0}, {32, 3272, 1, 0}, '20:R熱電対 32～3092℉
                 {32, 3092, 1, 0}, {-199.9, 392, 1, 1}, {-199.9, 752, 1, 1}, {32, 1472, 1, 0}, {-238, 1472, 1, 0}, '25:B熱電対 1112～3092℉
                 {-328, 1472, 1, 0}, {-148, 1562, 1, 0}, {-199.9, 752, 1, 1}, {-328, 752, 1, 0}, {-328, 2372, 1, 0}, '30:N熱電対 -328～1472℉, -328～752℉
                 {32, 4172, 1, 0}, {32, 2372, 1, 0}, {0, 5000, 3, 3}, {1000, 5000, 3, 3}, {0, 1000, 3, 2}, '35:S熱電対 32～2372℉
                 {200, 1000, 3, 2}, {0, 1000, 3, 1}, {0, 2000, 3, 2}, {400, 2000, 3, 2}, {-58, 212, 1, 0}, '40:ゲージ圧[psi] -7.25～14.5
                 {32, 302, 1, 0}
                }
                }
        '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
        '
        '　　　（文字列データ行インデックス）
        '　　　mask行
        '　　　列平行行
        '　　　スタンス行
        '　　　撮像方向行
        '　　　入力PC値行
        '
        '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
        Try

            ' T holds the range selection, U the unit selection and D the decimal position. B
            ' receives the lower limit and F the upper limit.
            adjRowT = ROW_PVT
            adjRowU = ROW_PVU
            adjRowF = ROW_PVF
            adjRowB = ROW_PVB
            adjRowD = ROW_PVD
            'レコードカウント
            RowCount = DataGridView1.Rows.Count
            ' Returns without changing anything when the grid has fewer rows than the range or
            ' unit row index needs.
            If adjRowT >= RowCount Or adjRowU >= RowCount Then
                Exit Sub
            End If

            With m_dataTable
                ' The PCValue cells convert implicitly to Long. mSelect and mSelectIndex then
                ' index ary directly, so a value outside 0–45 or 0–1 throws and ends in the Catch
                ' below.
                mSelect = .Rows(adjRowT)("PCValue") 'レンジ選択位置
                mSelectIndex = .Rows(adjRowU)("PCValue") '単位選択位置
                iCount = .Rows(adjRowD)("PCValue") '小数点位置 MIN/MAX取得に使用
            End With

            Select Case mFlag

                Case 1
                    ' Ranges 0–36 and 44–45 store limits scaled by 10 to the decimal position.
                    ' Ranges 37–43 already hold device digits and are stored as they are. For
                    ' example, unit 0 with range 6 is {-199.9, 600, 1, 1}, which gives B = -1999
                    ' and F = 6000. Range 37 is {0, 5000, 3, 3}, which stays 0 and 5000.
                    If mSelect <= 36 Or mSelect >= 44 Then
                        'ソフトキー[B]データの設定
                        With m_dataTable.Rows(adjRowB)
                            .Item("PCValue") = ary(mSelectIndex, mSelect, 0) * CInt(Math.Pow(10, ary(mSelectIndex, mSelect, 3)))
                        End With
                        'ｿﾌﾄキー[F]データの設定
                        With m_dataTable.Rows(adjRowF)
                            .Item("PCValue") = ary(mSelectIndex, mSelect, 1) * CInt(Math.Pow(10, ary(mSelectIndex, mSelect, 3)))
                        End With
                    Else
                        'ソフトキー[B]データの設定
                        With m_dataTable.Rows(adjRowB)
                            .Item("PCValue") = ary(mSelectIndex, mSelect, 0)
                        End With
                        'ｿﾌﾄキー[F]データの設定
                        With m_dataTable.Rows(adjRowF)
                            .Item("PCValue") = ary(mSelectIndex, mSelect, 1)
                        End With
                    End If

                '小数点位置
                With m_dataTable.Rows(adjRowD)
                    '属性の変更

                    'この行には一つのコンボボックスしかない
                    ComboCell = DataGridView1.Rows(adjRowD).Cells("Value")
                        ''現在の値を覚えておく
                        tmpValue = ComboCell.Value

                    ' The value is cleared before the items so the cell never holds a value that
                    ' is missing from its new item list.
                    DataGridView1.Rows(adjRowD).Cells("Value").Value = Nothing
                        'コンボボックスをクリア
                        ComboCell.Items.Clear()

                    '文字列の属性の配列
                    tmpAttr = m_dataTable.Rows(adjRowD)("AttrString").ToString       ' ｱﾄﾘﾋﾞｭｰﾄをマスク毎に設定
                    '文字列の属性の配列
                    tmpArray = tmpAttr.Split(","c)
                    '最大値
                        iIndex = CInt(ary(mSelectIndex, mSelect, 2))
                        ' Adds choices 0 through ary(...,2) from the comma-separated AttrString,
                        ' so AttrString needs at least that many entries plus one. For example,
                        ' range 39 is {0, 1000, 3, 2}, which adds four choices and then selects
                        ' choice 2.
                        For m = 0 To iIndex
                            '文字列の属性
                            ComboCell.Items.Add(tmpArray(m))
                        Next

                    '一旦、値を変換
                        iCount = CLng(ary(mSelectIndex, mSelect, 3))
                        '小数点位置データの設定
                        .Item("PCValue") = iCount
                        ' Case 1 always replaces the decimal position with the table's value for
                        ' the new range, in both the data row and the shown choice.
                        DataGridView1.Rows(adjRowD).Cells("Value").Value = ComboCell.Items(iCount)

                End With
                    ' Case 2 runs after the decimal position has been edited. iCount here is the
                    ' new position read from the D row, and mOldPvdValue is the position from the
                    ' previous call.
                    Case 2

                        ' Longs keep negative lower limits signed while they are rescaled and
                        ' clamped.
                        Dim tmpBLongData As Long
                        Dim tmpFLongData As Long


                    '符号付きデータへ戻して処理を行う必要がある
                    With m_dataTable
                            'ソフトキー[B]
                            tmpBLongData = CLng(.Rows(adjRowB).Item("PCValue"))
                            'ソフトキー[F]
                            tmpFLongData = CLng(.Rows(adjRowF).Item("PCValue"))
                    End With

                    '小数点位置の変換
                    If mSelect <= 36 Or mSelect >= 44 Then
                    ' Multiplies by 10 to the power (new − old) and rounds back into a Long. For
                    ' example, B = -1999 going from position 1 to 0 gives -199.9, which is stored
                    ' as -200.
                    tmpBLongData = tmpBLongData * (Math.Pow(10, iCount - mOldPvdValue))
                    tmpFLongData = tmpFLongData * (Math.Pow(10, iCount - mOldPvdValue))
                    End If

                    'ソフトキー[B]
                    With m_dataTable.Rows(adjRowB)
                        '最小値
                        If tmpBLongData < .Item("Min") Then
                            ' Rescaling can push a limit outside the row's own Min/Max. Each of B
                            ' and F is therefore clamped; for instance, F = 6000 moved up one
                            ' position becomes 60000 and falls back to Max if Max is lower.
                            tmpBLongData = CLng(.Item("Min"))
                        End If
                        '最大値
                        If tmpBLongData > .Item("Max") Then
                            tmpBLongData = CLng(.Item("Max"))
                        End If
                    End With

                    'ソフトキー[F]
                    With m_dataTable.Rows(adjRowF)
                        '最小値
                        If tmpFLongData < .Item("Min") Then
                            tmpFLongData = CLng(.Item("Min"))
                        End If
                        '最大値
                        If tmpFLongData > .Item("Max") Then
                            tmpFLongData = CLng(.Item("Max"))
                        End If
                    End With

                    'データの設定
                    With m_dataTable
                        ' Both limits are written back only after both have been clamped.
                        .Rows(adjRowB).Item("PCValue") = tmpBLongData
                        .Rows(adjRowF).Item("PCValue") = tmpFLongData
                    End With

                ' Case 3 rebuilds the decimal-point choices for the current range but keeps the
                ' stored decimal position and the B and F values. This lets saved data be shown as
                ' it was saved.
                Case 3
                    With m_dataTable.Rows(adjRowD)

                        'この行には一つのコンボボックスしかない
                        ComboCell = DataGridView1.Rows(adjRowD).Cells("Value")
                        '現在の値を覚えておく
                        tmpValue = ComboCell.Value
                        DataGridView1.Rows(adjRowD).Cells("Value").Value = Nothing
                        'コンボボックスをクリア
                        ComboCell.Items.Clear()

                        '文字列の属性の配列
                        tmpAttr = m_dataTable.Rows(adjRowD)("AttrString").ToString     ' ｱﾄﾘﾋﾞｭｰﾄをマスク毎に設定
                        '文字列の属性の配列
                        tmpArray = tmpAttr.Split(","c)
                        '最大値
                        iIndex = CInt(ary(mSelectIndex, mSelect, 2))
                        For m = 0 To iIndex
                            '文字列の属性
                            ComboCell.Items.Add(tmpArray(m))
                        Next

                        DataGridView1.Rows(adjRowD).Cells("Value").Value = ComboCell.Items(iCount)

                    End With

            End Select
            ' Runs after every mode, so the next mode-2 call scales from this position. When an
            ' exception is caught, this line is skipped and the previous value stays.
            mOldPvdValue = iCount

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub


#End Region




#Region " Grid用アラームTP"

    ''' <summary>記録計のアラームTPのデータをDataGridViewに反映する</summary>
    Public Sub SetAlarmATP()
        '格納用配列
        Dim aAlarm() As String = {CStr(ROW_A1TP), CStr(ROW_A2TP), CStr(ROW_A3TP), CStr(ROW_A4TP), CStr(ROW_A5TP), CStr(ROW_A6TP)}

        Dim i As Integer
        Dim sRow, AlarmData As Integer
#If debug Then
        MessageOutPut("Start", PRGInf)
#End If
        Try
            ' The position in aAlarm, 0 to 5, is the alarm index passed to SetAlarm. It matches
            ' the index that CheckAlarm returns for the same row.
            For i = 0 To aAlarm.Length - 1
                'ﾃｰﾌﾞﾙの行番号を設定
                sRow = aAlarm(i)
                With m_dataTable
                    AlarmData = .Rows(sRow)("PCValue")
                End With
                SetAlarm(i, AlarmData)
            Next
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

#If debug Then
        MessageOutPut("End", ERRInf)
#End If

    End Sub

    ''' <summary>指定されたアイテムのテーブルを探す</summary>
    Friend Function CheckAlarm(ByVal mItem As Integer) As Integer
        'アラーム行格納用配列
        Dim aAlarm() As Integer = {ROW_A1TP, ROW_A2TP, ROW_A3TP, ROW_A4TP, ROW_A5TP, ROW_A6TP}
        Dim i As Integer

        ' Returns the 0-based position of mItem among the six alarm TP rows, or -1 when mItem is
        ' not one of them. If two constants were equal, the first match would win.
        For i = 0 To aAlarm.Length - 1
            If aAlarm(i) = mItem Then
                Return i
            End If
        Next

        Return -1
    End Function

#End Region

#Region "演算処理用関数"

    ''' <summary>パラメータ処理(PC用→機器用)</summary>
    ''' <param name="mValue">マイナス値を取得する値</param>
    Private Function ChangeValueToMachine(ByVal mValue As Short) As UShort
        'マイナス値を取得する場合 
        If mValue < 0 Then
            ' Negative values are offset by MAXINT so they fit an unsigned word; for example, -1
            ' becomes MAXINT − 1. The sum must lie within 0–65535, or CUShort throws
            ' OverflowException.
            ChangeValueToMachine = CUShort(MAXINT + mValue)
        Else
            ChangeValueToMachine = CUShort(mValue)
        End If
    End Function

#End Region

#Region "データチェック関数"

    ''' <summary>未設定処理エラーとなる項目がある場合</summary>
    ''' <param name="mFlag">1:単独フラグ, 2:複合フラグ</param>
    ''' <remarks></remarks>
    Public Function CheckItem(ByVal mFlag As Integer) As Object

        Dim mMessage As String = ""
        Dim mTmpInf As String = ""
        Dim mResult As Boolean = True
        Dim i As Integer
#If debug Then
        MessageOutPut("Start", PRGInf)
#End If
        Try

            ' A row counts as a range error when its Value text colour equals the error colour.
            ' The short names of all such rows are collected, one per line.
            With DataGridView1
                'レンジエラーで設定ができない項目
                For i = 0 To .RowCount - 1
                    If .Rows(i).Cells("Value").Style.ForeColor = m_CharColor(ERROR_ITEM_COLOR) Then
                        mTmpInf = CStr(.Rows(i).Cells("AbbrName").Value)
                        If mMessage.Equals("") Then
                            mMessage = mTmpInf & vbCrLf
                        Else
                            mMessage = mMessage & mTmpInf & vbCrLf
                        End If
                    End If
                Next
            End With

            If Not (mMessage.Equals("")) Then
                mResult = False
                ' Only mode 1 shows the error dialog. Mode 2 just returns False, leaving the
                ' caller to report the problem.
                If mFlag = 1 Then
                    mMessage = GetXMLMessage("errorInput4") & vbCrLf & vbCrLf & mMessage
                    mMessage = mMessage & vbCrLf & GetXMLMessage("errorMessage1") & vbCrLf & vbCrLf
                    MsgBox(mMessage, MsgBoxStyle.Critical, Me.Text)
                End If
            End If

        Catch ex As Exception
            ' An exception also reports failure, so a caller never takes a partly checked grid as
            ' valid.
            mResult = False
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

        ' The Boolean result is returned boxed as Object.
        CheckItem = mResult

#If debug Then
        MessageOutPut("End", ERRInf)
#End If
    End Function

    ''' <summary>表示行が存在しない場合</summary>
    ''' <param name="mRowIndex">チェック対象行インデックス(0～)</param>
    Private Function CheckRowVisible(ByVal mRowIndex As Integer) As Boolean

        Dim mResult As Boolean = True
        Dim i As Integer

#If debug Then
        MessageOutPut("Start", PRGInf)
#End If

        'この後にデータが存在しないかチェック
        For i = (mRowIndex + 1) To (DataGridView1.RowCount - 1)
            If DataGridView1.Rows(i).Visible Then
                'データがあれば、結果を反転し処理終了
                mResult = False
                Exit For
            End If
        Next

        '最後まで見つからなかった
        CheckRowVisible = mResult

#If debug Then
        MessageOutPut("End", ERRInf)
#End If

    End Function

#End Region

#Region "ポート"


    ''' <summary>
    ''' Handles both Click and DropDown, so the port list is refreshed before the list opens, using
    ''' mode 0, the PC's communication settings.
    ''' </summary>
    Private Sub cmbPortName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPortName.Click, cmbPortName.DropDown

#If debug Then
        MessageOutPut("Start", PRGInf)
#End If

        Try
            '通信ポートNOの設定　引数(0:パソコンの通信設定データを設定する、1:表示されている通信ポートを設定する)
            SetSerialPortName(0, "")
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try


#If debug Then
        MessageOutPut("End", PRGInf)
#End If

    End Sub


#End Region

    ''' <summary>
    ''' Keeps the grid height equal to the split panel height minus the message box height, so the
    ''' message box stays visible.
    ''' </summary>
    Private Sub SplitContainer1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainer1.Resize
        ' ''スプリットの幅は　グリッドの高さから　注意メッセージの高さを除いた高さに制約する
        DataGridView1.Height = SplitContainer1.Height - RichTextBox1.Height ''2016 03 27

    End Sub

    ''' <summary>列の幅が変更された場合</summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub DataGridView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs)

        Dim tmpColumn As DataGridViewColumn

        Try
            '初期化中は処理しない    2015/10/28
            If m_LoadEventFlag Then
                Exit Sub
            End If

            '各カラムの幅を記憶    2015/10/28
            tmpColumn = DataGridView1.Columns("Mask")
            ' gridColumnWidth keeps a fixed order: Mask, AbbrName, Name, Value, Unit, Range in
            ' slots 0 to 5. If a column is missing, a NullReferenceException is caught and the
            ' slots after it keep their old widths.
            gridColumnWidth(0) = tmpColumn.Width
            tmpColumn = Nothing
            tmpColumn = DataGridView1.Columns("AbbrName")
            gridColumnWidth(1) = tmpColumn.Width
            tmpColumn = Nothing
            tmpColumn = DataGridView1.Columns("Name")
            gridColumnWidth(2) = tmpColumn.Width
            tmpColumn = Nothing
            tmpColumn = DataGridView1.Columns("Value")
            gridColumnWidth(3) = tmpColumn.Width
            tmpColumn = Nothing
            tmpColumn = DataGridView1.Columns("Unit")
            gridColumnWidth(4) = tmpColumn.Width
            tmpColumn = Nothing
            tmpColumn = DataGridView1.Columns("Range")
            gridColumnWidth(5) = tmpColumn.Width
            tmpColumn = Nothing

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub

    Private Sub mainForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

#Region "ヘルプ"
    ''' <summary>
    ''' ShowDialog blocks until the help form closes, and the form is disposed afterwards.
    ''' </summary>
    Private Sub HelpToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem2.Click

        Dim mHelpForm As New HelpForm
        Try
            mHelpForm.ShowDialog()
            mHelpForm.Dispose()

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

    End Sub
    ''' <summary>ヘルプ表示</summary>
    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
#If debug Then
        MessageOutPut("Start", PRGInf)
#End If

        Try

            ' The path is relative, so the help file is looked up in a folder named by m_Language
            ' under the current directory and opened by the program registered for .mht files.
            ' Mono does not open a document itself (it refuses a file that is no program), so
            ' there the desktop's opener is asked to.
            If Type.GetType("Mono.Runtime") Is Nothing Then
                System.Diagnostics.Process.Start(IO.Path.Combine(m_Language, "Help.mht"))
            Else
                System.Diagnostics.Process.Start("xdg-open", IO.Path.Combine(m_Language, "Help.mht"))
            End If

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try

#If debug Then
        MessageOutPut("End", ERRInf)
#End If
    End Sub
#End Region


    ''' <summary>受信処理</summary>
    ''' <param name="funCode">ファンクションコード</param>
    ''' <param name="sendStationNo">局番データ</param>
    ''' <param name="sendAddress">開始番地データ</param>
    ''' <param name="sendWordDatalen">書く瞬時数データ</param>
    Public Function RcvCommand(ByVal funCode As Byte, ByVal sendStationNo As UShort, ByVal sendAddress As UShort, ByVal sendWordDatalen As UShort) As Boolean

#If debug Then
        MessageOutPut("Start", PRGInf)
#End If

        Try
            ' Starts as False, so a closed port, a bad frame or an exception all report failure.
            RcvCommand = False
            'ポートの接続チェック
            If SerialPort1.IsOpen = False Then
                MessageOutPut(GetXMLMessage("SerialPortConnectMessage"), MessageOutNum)
                RcvCommand = False
                Exit Function
            End If

            '送信バッファの初期化処理
            m_sendMBC.Init()


            'ModbusRTU 送信バッファデータ作成
            m_sendMBC.createFunctionCode03_04(funCode, sendStationNo, sendAddress, sendWordDatalen)

            '送信バッファ内のデータ数が8かどうか
            If m_sendMBC.sendBufferByte.Length <> 8 Then
                ' A Modbus RTU read request for function 03 or 04 is eight bytes: station,
                ' function code, two-byte start address, two-byte count and two-byte CRC. Any
                ' other length means the frame was not built correctly, so nothing is sent.
                RcvCommand = False
                Exit Function
            End If

            'データの受信(Modbus)
            RcvCommand = RcvSendRetry(1)

        Catch ex As Exception

            ' An exception from building or receiving leaves the result at False after logging the
            ' message.
            MessageOutPut(ex.Message, MessageOutNum)

        End Try


    End Function

End Class
