''' <summary>
''' Lets the user tick up to 31 of 255 grid rows and send each ticked row in turn through the owning
''' main form, recording an OK or NG result for each row. The SEL checkbox column is the only
''' editable input. The validation handler keeps the selected count as text in the SelectStationNum
''' label, and the other methods read that count back by converting the text, treating an unreadable
''' value such as an empty string as 0. BtnDownLoad_Click sends rows only after the main form's
''' CheckItem and Connect succeed, and it always restores MessageOutNum and closes an open serial
''' port on the way out. StopFlag and AllSelectFlag are shared between the download loop and the
''' Stop, All Item, Selected Item and Clear buttons.
''' </summary>
Public Class MultiStation

    ''' <summary>
    ''' InitializeSettings fills this from the saved Font setting, while the controls are given
    ''' m_newFont.
    ''' </summary>
    Private m_tFont As System.Drawing.Font

    Private COLUMN_SEL As String = "SEL"
    Private COLUMN_RAL As String = "RAL"
    Private COLUMN_CMT As String = "CMT"
    ''' <summary>
    ''' Widths of the SEL, RAL and CMT columns, in that order, read by index in Form_Load.
    ''' </summary>
    Private MulgridColumnWidth() As Object = {36, 100, 306}
    ''' <summary>
    ''' Row count of the grid; every loop over the rows runs from 0 to GridMaxRow - 1, so the loops
    ''' and the grid stay the same size.
    ''' </summary>
    Private GridMaxRow As Integer = 255
    Private mForm As mainForm
    ''' <summary>
    ''' Set by the Stop button and polled by the download loop, which only sees the click because it
    ''' calls DoEvents between rows.
    ''' </summary>
    Private StopFlag As Boolean = False
    ''' <summary>
    ''' Holds -1 while all rows are shown and 0 after Selected Item hides unticked rows; the
    ''' download loop uses it to choose its scroll position.
    ''' </summary>
    Private AllSelectFlag As Integer = -1

    ''' <summary>
    ''' InitializeComponent must run first, because ResetControlValues sets fonts and texts on the
    ''' controls it creates.
    ''' </summary>
    Public Sub New(ByVal iForm As mainForm)

        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        InitializeSettings()
        ' フォーム上の値をリセットする
        ResetControlValues()

        mForm = iForm
    End Sub

    ''' <summary>
    ''' Applies m_newFont and the localized texts to the form and its controls, and blanks the three
    ''' count labels.
    ''' </summary>
    Private Sub ResetControlValues()
        ' 画面部品に文字を設定する
        Me.Icon = My.Resources.PXFLoader
        Me.Font = m_newFont
        Me.Text = GetXMLMessage("MultiStationFormTitle")

        ' The heading uses the same face, bold, at three size units larger; for example, a size 9
        ' font becomes size 12.
        Dim labelfont As New System.Drawing.Font(m_newFont.Name, m_newFont.Size + 3, FontStyle.Bold)
        MultiStationLabel.Font = labelfont
        MultiStationLabel.Text = GetXMLMessage("MultiStationLabel")

        SelectStationNumLabel.Font = m_newFont
        SelectStationNumLabel.Text = GetXMLMessage("SelectStationNum")

        SendStationOKLabel.Font = m_newFont
        SendStationOKLabel.Text = GetXMLMessage("SendStationOK")

        SendStationNGLabel.Font = m_newFont
        SendStationNGLabel.Text = GetXMLMessage("SendStationNG")

        SendStationOKNum.Text = ""
        SendStationOKNum.Font = m_newFont

        SendStationNGNum.Text = ""
        SendStationNGNum.Font = m_newFont

        SelectStationNum.Text = ""
        SelectStationNum.Font = m_newFont

        BtnAllItem.Text = GetXMLMessage("AllItem")
        BtnAllItem.Font = m_newFont

        BtnSelItem.Text = GetXMLMessage("SelItem")
        BtnSelItem.Font = m_newFont

        BtnClear.Text = GetXMLMessage("Clear")
        BtnClear.Font = m_newFont

        BtnDownLoad.Text = GetXMLMessage("DownLoad")
        BtnDownLoad.Font = m_newFont

        BtnStop.Text = GetXMLMessage("Stop")
        BtnStop.Font = m_newFont

        BtnCancel.Font = m_newFont
        BtnCancel.Text = GetXMLMessage("Cancel")

    End Sub
    Private Sub InitializeSettings()
        ' 保存されているユーザー設定を読み込む
        m_tFont = My.Settings.Font
    End Sub


    ''' <summary>
    ''' The columns are built in code, and SEL is added first so it gets index 0, which the
    ''' dirty-state handler tests through CurrentCellAddress.X.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles Me.Load

        Dim wXMLItemAttr As String = ""


        DataGridView1.AllowUserToOrderColumns = True

        ' 複数局対応
        DataGridView1.Font = m_newFont
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite

        With DataGridView1.Columns

            Dim secColumn As New DataGridViewCheckBoxColumn()
            secColumn.Name = COLUMN_SEL
            .Add(secColumn)

            .Add(COLUMN_RAL, COLUMN_RAL)
            .Add(COLUMN_CMT, COLUMN_CMT)
        End With

        ' wXMLItemAttr is reused: each GetXMLItem call refills it with the text that becomes that
        ' column's tooltip.
        With DataGridView1.Columns(COLUMN_SEL)
            .Width = MulgridColumnWidth(0)
            .HeaderText = GetXMLItem("MultigridSelect", wXMLItemAttr)
            .ToolTipText = wXMLItemAttr
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .SortMode = DataGridViewColumnSortMode.NotSortable

            ' 文字の表示を折り返しにする
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
        End With

        With DataGridView1.Columns(COLUMN_RAL)
            .Width = MulgridColumnWidth(1)
            .HeaderText = GetXMLItem("MultigridStatus", wXMLItemAttr)
            .ToolTipText = wXMLItemAttr
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .SortMode = DataGridViewColumnSortMode.NotSortable

            ' 文字の表示を折り返しにする
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ' Status and comment cells are read-only, so the SEL checkbox is the only cell the
            ' user can edit.
            .ReadOnly = True
        End With

        With DataGridView1.Columns(COLUMN_CMT)
            .Width = MulgridColumnWidth(2)
            .HeaderText = GetXMLItem("MultigridComment", wXMLItemAttr)
            .ToolTipText = wXMLItemAttr
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .SortMode = DataGridViewColumnSortMode.NotSortable

            ' 文字の表示を折り返しにする
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .ReadOnly = True
        End With

        ' 行数を指定する
        DataGridView1.RowCount = GridMaxRow

        AddHandler DataGridView1.CellValidating, AddressOf Me.DataGridView1_CellValidating

        AddHandler DataGridView1.RowPostPaint, _
            AddressOf DataGridView1_RowPostPaint

        ' フォーカス
        Me.ActiveControl = DataGridView1

        DataGridView1.CurrentCell = DataGridView1(0, 0)
    End Sub

    ''' <summary>
    ''' Draws the 1-based row number into the row header, right-aligned, with a 2-pixel inset on
    ''' each side, so row index 0 shows as 1. It uses the inherited row font and colour when they
    ''' are set, and otherwise the grid's own.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs)
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)
        '行ヘッダーが表示されているか調べる
        If dgv.RowHeadersVisible Then
            '着色する四角を決定する
            Dim r As New Rectangle( _
                e.RowBounds.Left, e.RowBounds.Top, _
                dgv.RowHeadersWidth, e.RowBounds.Height)
            '四角を少し小さくする
            r.Inflate(-2, -2)
            '行番号を描く
            TextRenderer.DrawText(e.Graphics, _
                (e.RowIndex + 1).ToString(), _
                If(e.InheritedRowStyle.Font, dgv.Font), r, _
                If(e.InheritedRowStyle.ForeColor.IsEmpty, dgv.ForeColor, e.InheritedRowStyle.ForeColor), _
                TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
        End If
    End Sub

    ''' <summary>
    ''' Acts only on a dirty cell in column 0. When the cell's Value is False, the count goes down
    ''' by one, stopping at 0. Otherwise it goes up by one, unless it is already 31 or more; in that
    ''' case a message is shown and the edit is cancelled.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs)
        Try
            Dim i As Integer
            If DataGridView1.CurrentCellAddress.X = 0 AndAlso DataGridView1.IsCurrentCellDirty Then

                i = DataGridView1.CurrentCellAddress.Y

                Dim c As DataGridViewCheckBoxCell = _
                    DirectCast(DataGridView1.Rows(i).Cells(COLUMN_SEL), DataGridViewCheckBoxCell)
                Dim selOn As Boolean
                If c.Value = True Then
                    selOn = True
                Else
                    selOn = False
                End If

                Dim selStationNum As Integer

                ' Converting the label text fails on an empty or non-numeric label, for example
                ' after Clear, and the count is then taken as 0.
                Try
                    selStationNum = SelectStationNum.Text
                Catch ex As Exception
                    selStationNum = 0
                End Try

                If selOn = False Then

                    selStationNum = selStationNum - 1
                    If selStationNum < 0 Then
                        selStationNum = 0
                    End If

                    SelectStationNum.Text = selStationNum.ToString

                    DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)

                ElseIf selStationNum >= 31 Then
                    MessageOutPut(GetXMLMessage("maxStationMessage"), 3)
                    DataGridView1.CancelEdit()
                Else

                    selStationNum = selStationNum + 1
                    SelectStationNum.Text = selStationNum.ToString

                    DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
                End If

            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try

    End Sub
    ''' <summary>
    ''' Only a dirty SEL cell on a real row is handled. If the new formatted value equals the stored
    ''' one, the edit is reverted and e.Cancel keeps the cell from being left.
    ''' </summary>
    Private Sub DataGridView1_CellValidating(ByVal sender As Object, _
    ByVal e As DataGridViewCellValidatingEventArgs)
        '編集のコミット時に値を検証する

        Try

            Dim dgv As DataGridView = DirectCast(sender, DataGridView)

            If dgv.Columns(e.ColumnIndex).Name <> COLUMN_SEL Then
                Exit Sub
            End If


            If e.RowIndex < 0 Then
                Exit Sub
            End If
            If e.RowIndex = dgv.NewRowIndex OrElse Not dgv.IsCurrentCellDirty Then
                Exit Sub
            End If

            '値が変更されているときは検証
            If e.FormattedValue = _
                dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue Then
                dgv.CancelEdit()
                e.Cancel = True
                Exit Sub
            End If

            If dgv.Columns(e.ColumnIndex).Name = COLUMN_SEL Then

                Dim selStationNum As Integer

                Try
                    selStationNum = SelectStationNum.Text
                Catch ex As Exception
                    selStationNum = 0
                End Try

                ' A False value means a tick is being removed, so the edit is ended and the count
                ' drops by one, with 0 staying at 0.
                If e.FormattedValue = False Then

                    dgv.EndEdit()

                    selStationNum = selStationNum - 1
                    If selStationNum < 0 Then
                        selStationNum = 0
                    End If

                    SelectStationNum.Text = selStationNum.ToString
                ElseIf selStationNum >= 31 Then
                    ' With 31 selected, a further tick is refused by reverting the edit and
                    ' cancelling validation; this matches the download loop's own limit of 31.
                    MessageOutPut(GetXMLMessage("maxStationMessage"), 3)
                    dgv.CancelEdit()
                    e.Cancel = True
                Else

                    ' EndEdit stores the tick before the count rises, so a count of 30 becomes 31.
                    dgv.EndEdit()

                    selStationNum = selStationNum + 1
                    SelectStationNum.Text = selStationNum.ToString

                End If

            End If

        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub

    ''' <summary>
    ''' mFlag picks the output. 1 logs only; 2 and 3 log and show a critical box; 10 shows an
    ''' information box without logging; any other value shows a critical box without logging.
    ''' </summary>
    Private Sub MessageOutPut(ByVal msg As String, ByVal mFlag As Integer)

        Select Case mFlag

            Case 1  ' FileWrite

                'ファイル書込み
                LogWrite(msg)

            Case 2  ' FileWrite & MessageBox

                'ファイル書込みと画面表示
                LogWrite(msg)
                MsgBox(msg, MsgBoxStyle.Critical, Me.Text)

            Case 3  ' FileWrite & MessageBox

                'ファイル書込みと画面表示
                LogWrite(msg)
                MsgBox(msg, MsgBoxStyle.Critical, Me.Text)

            Case 10  ' MessageBox

                '画面表示(正常)
                MsgBox(msg, MsgBoxStyle.Information, Me.Text)

            Case Else  ' MessageBox

                '画面表示(異常)
                MsgBox(msg, MsgBoxStyle.Critical, Me.Text)
        End Select

    End Sub


    ''' <summary>
    ''' Sends each ticked row, from top to bottom, through mForm.SndData. It writes OK into the row,
    ''' or NG together with m_sendMBC.InfoText, and the OK and NG labels count the results as they
    ''' arrive. Every Exit Sub inside the Try still runs Finally.
    ''' </summary>
    Private Sub BtnDownLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDownLoad.Click

        Dim i As Integer
        ' Captured at declaration as well, so Finally restores the right value even when the
        ' method ends before the later reassignment.
        Dim SaveMessageOutNum As Integer = MessageOutNum
        Dim dispRowNo As Integer
        Dim OKFlag As Boolean
        Dim OKCount As Integer
        Dim OKNum As Integer
        Dim NGCount As Integer
        Dim StationNum As Integer

        Try
            If MessageBox.Show(GetXMLMessage("DownLoadConfirmMessage"), Me.Text, MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            ' The main form's CheckItem(1) must pass before anything is cleared or connected.
            If Not mForm.CheckItem(1) Then Exit Sub

            SendStationOKNum.Text = ""
            SendStationNGNum.Text = ""
            ' Lets the blanked labels repaint before the long send begins.
            My.Application.DoEvents()

            SaveMessageOutNum = MessageOutNum
            ' The shared message mode is switched to LogOnly for the whole run, and Finally puts
            ' the saved mode back.
            MessageOutNum = MessageOutKind.LogOnly
            StopFlag = False

            ' A tick still being edited is committed, so its Value is seen when the rows are read
            ' below.
            If DataGridView1.IsCurrentCellDirty Then
                DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If

            Try
                StationNum = SelectStationNum.Text
            Catch ex As Exception
                StationNum = 0
            End Try

            ' A count of 0, including an empty label, stops the run before connecting.
            If StationNum <= 0 Then
                MessageOutPut(GetXMLMessage("selStationMessage"), 3)
                Exit Sub
            End If

            ' If Connect returns False, nothing is sent, and Finally still closes the port if it
            ' is open.
            OKFlag = mForm.Connect()
            If OKFlag = False Then
                Exit Sub
            End If

            ' 通信
            For i = 0 To GridMaxRow - 1

                With DataGridView1.Rows(i).Cells
                    .Item(COLUMN_RAL).Value = ""
                    .Item(COLUMN_CMT).Value = ""
                End With

            Next
            My.Application.DoEvents()

            OKCount = 0
            OKNum = 0
            NGCount = 0
            ProgressBar1.Value = 0

            For i = 0 To GridMaxRow - 1

                OKFlag = True

                With DataGridView1.Rows(i).Cells
                    ' Stop is checked before every row, ticked or not, and again after each send;
                    ' either check ends the run with the stop message.
                    If StopFlag = True Then
                        MessageOutPut(GetXMLMessage("stopMessage"), 3)
                        Exit Sub
                    End If

                    If .Item(COLUMN_SEL).Value = False Then
                        Continue For
                    End If

                    ' dispRowNo first holds the 1-based row number passed to SndData, so grid row
                    ' 0 is sent as 1; after the send it is reused as the scroll target.
                    dispRowNo = i + 1

                    OKCount = OKCount + 1

                    ' No more than 31 rows are sent.
                    If OKCount > 31 Then
                        Exit For
                    End If

                    ' The bar moves part of the way before each send and to the full share after
                    ' it. With 4 stations, the first row shows CInt(17.5) = 18 during the send and
                    ' 25 once it returns.
                    ProgressBar1.Value = CInt(((OKCount - 0.3) / StationNum) * 100)

                    ' 1行通信
                    OKFlag = mForm.SndData(dispRowNo, False)

                    ' ーー＞通信中　ヽ(*´Д`)ノ　待ってよ〜

                    If StopFlag = True Then
                        MessageOutPut(GetXMLMessage("stopMessage"), 3)
                        Exit Sub
                    End If
                    If OKFlag = True Then
                        .Item(COLUMN_RAL).Value = "OK"

                        OKNum = OKNum + 1
                        SendStationOKNum.Text = OKNum.ToString

                    Else
                        .Item(COLUMN_RAL).Value = "NG"
                        .Item(COLUMN_CMT).Value = m_sendMBC.InfoText

                        NGCount = NGCount + 1
                        SendStationNGNum.Text = NGCount.ToString

                    End If
                    ProgressBar1.Value = CInt((OKCount / StationNum) * 100)

                    My.Application.DoEvents()

                    ' With all rows shown, the sent row ends up eight rows below the top; for
                    ' example, row 20 makes row 12 the first displayed. With only ticked rows
                    ' shown, the sent row becomes the top row. Targets below zero, such as 3 - 8,
                    ' are clamped to 0.
                    If AllSelectFlag = -1 Then
                        dispRowNo = i - 8
                    Else
                        dispRowNo = i
                    End If

                    If dispRowNo < 0 Then
                        dispRowNo = 0
                    End If

                    DataGridView1.FirstDisplayedScrollingRowIndex = dispRowNo

                    My.Application.DoEvents()

                End With

                My.Application.DoEvents()

            Next

            MessageOutPut(GetXMLMessage("finishMessage"), 10)

        Catch ex As Exception
            MessageOutPut(ex.Message, 3)

        Finally
            ' Runs on every exit path, including the early Exit Sub calls and the stop checks.
            MessageOutNum = SaveMessageOutNum

            If mForm.SerialPort1.IsOpen Then
                mForm.SerialPort1.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Closes the main form's serial port if it is open, then closes this form.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        If mForm.SerialPort1.IsOpen Then
            mForm.SerialPort1.Close()
        End If

        Close()
    End Sub

    ''' <summary>
    ''' Only raises the flag; the download loop reacts at its next check, once DoEvents has
    ''' processed this click.
    ''' </summary>
    Private Sub BtnStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStop.Click
        StopFlag = True
    End Sub

    ''' <summary>
    ''' Shows every row again and scrolls to the top; setting the flag to -1 makes later downloads
    ''' keep rows above the current one in view.
    ''' </summary>
    Private Sub BtnAllItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAllItem.Click

        Dim i As Integer

        Try

            AllSelectFlag = -1

            For i = 0 To GridMaxRow - 1

                DataGridView1.Rows(i).Visible = True

            Next

            DataGridView1.FirstDisplayedScrollingRowIndex = 0
            My.Application.DoEvents()

        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Hides every unticked row and scrolls to the first ticked one; setting the flag to 0 makes
    ''' the download loop put each sent row at the top.
    ''' </summary>
    Private Sub BtnSelItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSelItem.Click
        Dim StationNum As Integer
        Dim i As Integer
        Dim dispRowNo As Integer

        Try

            Try
                StationNum = SelectStationNum.Text
            Catch ex As Exception
                StationNum = 0
            End Try

            ' With no stations counted, nothing is hidden and AllSelectFlag keeps its value.
            If StationNum <= 0 Then
                Exit Sub
            End If

            AllSelectFlag = 0

            dispRowNo = -1
            For i = 0 To GridMaxRow - 1

                ' dispRowNo stays -1 until the first ticked row is found, and the view is then
                ' scrolled to that row.
                If DataGridView1.Rows(i).Cells.Item(COLUMN_SEL).Value = True Then
                    If dispRowNo < 0 Then
                        dispRowNo = i
                    End If
                    DataGridView1.Rows(i).Visible = True

                Else
                    DataGridView1.Rows(i).Visible = False
                End If

            Next

            ' Math.Max keeps the index valid when the count is positive but no row is actually
            ' ticked.
            DataGridView1.FirstDisplayedScrollingRowIndex = Math.Max(dispRowNo, 0)
            My.Application.DoEvents()

        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Unticks every row, blanks the results, counts and progress, and shows all rows; the empty
    ''' SelectStationNum text then reads back as 0.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClear.Click

        Dim i As Integer

        Try

            ' Every row is shown again, as after All Item.
            AllSelectFlag = -1
            ProgressBar1.Value = 0
            SendStationOKNum.Text = ""
            SendStationNGNum.Text = ""
            SelectStationNum.Text = ""

            For i = 0 To GridMaxRow - 1

                DataGridView1.Rows(i).Visible = True

                With DataGridView1.Rows(i).Cells
                    .Item(COLUMN_SEL).Value = False
                    .Item(COLUMN_RAL).Value = ""
                    .Item(COLUMN_CMT).Value = ""
                End With
            Next

            DataGridView1.FirstDisplayedScrollingRowIndex = 0
            My.Application.DoEvents()

        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        Finally

        End Try
    End Sub
End Class
