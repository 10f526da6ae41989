' Maps device addresses and abbreviated names to parameter rows and converts values between the
' stored PCValue column and the machine form; it also routes messages and rewrites alarm limits.
' m_AdressHashtable and m_AbbrNameHashtable map a key to one row index, and that index is used for
' both m_dataTable and DataGridView1, so rows in both must stay in the same order. Rows whose
' Formula is 5, 10 or 11 keep values unchanged; all others pass through ChangeValueToMachine on
' read and ChangeValueToPC on write or compare. SetAlarm rewrites Formula, Min and Max of an alarm
' pair, which changes how the address methods convert those rows afterwards. Every method except
' MessageOutPut sends caught errors to MessageOutPut with MessageOutNum.
Partial Public Class mainForm

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the value for a device address into mValue, in machine form, and returns True; on an
    ''' exception it returns False after reporting the error.
    ''' </summary>
    Public Function GetGridValueByAdress(ByVal mAdress As Long, ByRef mValue As Long) As Boolean
        Try
            GetGridValueByAdress = True
            mValue = 0
            ' An address with no row leaves mValue at 0 and still returns True, unlike
            ' SetGridValueByAdress, which returns False for it.
            If m_AdressHashtable(mAdress) IsNot Nothing Then
                Dim mIndex As Integer = CInt(m_AdressHashtable(mAdress)) '行インデックスの取得
                If mIndex > DataGridView1.RowCount Then GetGridValueByAdress = False : Exit Function
                mValue = CLng(m_dataTable.Rows(mIndex).Item("PCValue"))
                ' Formula codes 5, 10 and 11 mark rows whose PCValue is passed back unconverted.
                Dim mIsStringType As Boolean = (m_dataTable.Rows(mIndex).Item("Formula") = 10) Or _
                                               (m_dataTable.Rows(mIndex).Item("Formula") = 11) Or _
                                               (m_dataTable.Rows(mIndex).Item("Formula") = 5)
                ' CShort throws OverflowException when PCValue is outside -32768 to 32767, so such
                ' a row reaches the catch and returns False.
                If Not mIsStringType Then mValue = ChangeValueToMachine(CShort(mValue))
            Else
                mValue = 0
            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stores a value received for a device address into the row's PCValue column; it is the
    ''' write-side counterpart of GetGridValueByAdress.
    ''' </summary>
    Public Function SetGridValueByAdress(ByVal mAdress As Long, ByVal mValue As UShort) As Boolean
        Try
            SetGridValueByAdress = True
            ' An unknown address writes nothing and returns False.
            If m_AdressHashtable(mAdress) IsNot Nothing Then
                Dim mIndex As Integer = CInt(m_AdressHashtable(mAdress)) '行インデックスの取得
                If mIndex > DataGridView1.RowCount Then SetGridValueByAdress = False : Exit Function
                Dim mIsStringType As Boolean = (m_dataTable.Rows(mIndex).Item("Formula") = 10) Or _
                                               (m_dataTable.Rows(mIndex).Item("Formula") = 11) Or _
                                               (m_dataTable.Rows(mIndex).Item("Formula") = 5)
                If mIsStringType Then
                    m_dataTable.Rows(mIndex).Item("PCValue") = mValue
                Else
                    ' Rows other than Formula 5, 10 or 11 store ChangeValueToPC of the incoming
                    ' value.
                    m_dataTable.Rows(mIndex).Item("PCValue") = ChangeValueToPC(mValue)
                End If
            Else
                SetGridValueByAdress = False
            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Marks the Name cell when a value read from the device differs from the stored PCValue,
    ''' without changing the stored value.
    ''' </summary>
    Private Function SetCompareColorByAdress(ByVal mAdress As Long, ByVal mValue As UShort) As Boolean
        Try
            SetCompareColorByAdress = True
            If m_AdressHashtable(mAdress) IsNot Nothing Then
                Dim mIndex As Integer = CInt(m_AdressHashtable(mAdress)) '行インデックスの取得
                If mIndex > DataGridView1.RowCount Then SetCompareColorByAdress = False : Exit Function
                Dim mIsStringType As Boolean = (m_dataTable.Rows(mIndex).Item("Formula") = 10) Or _
                                               (m_dataTable.Rows(mIndex).Item("Formula") = 11) Or _
                                               (m_dataTable.Rows(mIndex).Item("Formula") = 5)
                ' tValue is built by the same rule as SetGridValueByAdress, so the comparison is
                ' against what a write would have stored.
                Dim tValue As Long
                If mIsStringType Then
                    tValue = mValue
                Else
                    tValue = ChangeValueToPC(mValue)
                End If
                ' The grid row is taken at the same index as the data table row.
                With DataGridView1.Rows(mIndex).Cells
                    ' For example, stored 100 and an incoming value that converts to 120 colour
                    ' the cell with COMPARE_BK_COLOR and show "120" as its tooltip; an equal value
                    ' restores READONLY_BK_COLOR and clears the tooltip.
                    If m_dataTable.Rows(mIndex).Item("PCValue") <> tValue Then
                        .Item("Name").Style.BackColor = m_BKColor(COMPARE_BK_COLOR)
                        .Item("Name").ToolTipText = tValue.ToString
                    Else
                        .Item("Name").Style.BackColor = m_BKColor(READONLY_BK_COLOR)
                        .Item("Name").ToolTipText = ""
                    End If
                End With
            Else
                SetCompareColorByAdress = False
            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the text shown in the grid's Value cell, not the data table's PCValue; an unknown
    ''' name gives "" and False.
    ''' </summary>
    Private Function GetGridValueByAbbrName(ByVal mAbbr As String, ByRef mValue As String) As Boolean
        GetGridValueByAbbrName = True
        mValue = ""
        Try
            If Not IsNothing(m_AbbrNameHashtable(mAbbr)) Then
                Dim mIndex As Integer = CInt(m_AbbrNameHashtable(mAbbr))   '行インデックスの取得
                If mIndex > DataGridView1.RowCount Then GetGridValueByAbbrName = False : Exit Function
                mValue = CStr(DataGridView1.Rows(mIndex).Cells("Value").Value)
            Else
                GetGridValueByAbbrName = False
            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
            GetGridValueByAbbrName = False
        End Try
    End Function

    ''' <summary>
    ''' Returns PCValue as stored, with no conversion for any Formula; an unknown name gives 0 and
    ''' False.
    ''' </summary>
    Private Function GetGridPCValueByAbbrName(ByVal mAbbr As String, ByRef mValue As Long) As Boolean
        GetGridPCValueByAbbrName = True
        mValue = 0
        Try
            If Not IsNothing(m_AbbrNameHashtable(mAbbr)) Then
                Dim mIndex As Integer = CInt(m_AbbrNameHashtable(mAbbr))   '行インデックスの取得
                If mIndex > DataGridView1.RowCount Then GetGridPCValueByAbbrName = False : Exit Function
                mValue = CLng(m_dataTable.Rows(mIndex).Item("PCValue"))
            Else
                GetGridPCValueByAbbrName = False
            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
            GetGridPCValueByAbbrName = False
        End Try
    End Function


    ''' <summary>
    ''' Asks for confirmation and writes the report only when the user answers Yes.
    ''' </summary>
    Private Sub Report_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            'メッセージボックスで確認を表示 
            If MessageBox.Show(Others.GetXMLMessage( _
                "ReportConfirmMessage"), Me.Text, System.Windows.Forms.MessageBoxButtons.YesNo) _
                    <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
            ' The success message appears only when SaveCSVAndText reports True; a False result
            ' shows nothing here.
            If SaveCSVAndText(0) Then
                MessageOutPut(Others.GetXMLMessage("reportMessage"), MessageOutNum)
            End If

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

    ''' <summary>
    ''' Sends a message to the log, the CommunicationResult status text and/or a dialog, as chosen
    ''' by mFlag.
    ''' </summary>
    Private Sub MessageOutPut(ByVal msg As String, ByVal mFlag As Integer)
        Try
            ' Flag 1 only logs; 2 logs and shows a critical box; 3 and 4 both log, set the status
            ' text and show a critical box; 5 logs and sets the status text with no box.
            Select Case mFlag
                Case 1  'LOGのみの場合
                    LogWrite(msg)
                    Exit Sub
                Case 2  'LOG+表示
                    LogWrite(msg)
                    MsgBox(msg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                Case 3    '通信失敗の場合
                    LogWrite(msg)
                    CommunicationResult.Text = msg
                    MsgBox(msg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                Case 4    '通信失敗の場合
                    LogWrite(msg)
                    CommunicationResult.Text = msg
                    MsgBox(msg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                Case 5
                    LogWrite(msg)
                    CommunicationResult.Text = msg
                    Exit Sub
                ' Flag 10 does not log; it shows an information box, sets the status text and
                ' resets the progress bar to 0.
                Case 10
                    MsgBox(msg, MsgBoxStyle.Information, Me.Text)
                    CommunicationResult.Text = msg
                    ToolStripProgressBar1.Value = 0
                ' Any other flag also skips the log, setting the status text and then showing an
                ' information box.
                Case Else
                    CommunicationResult.Text = msg
                    MsgBox(msg, MsgBoxStyle.Information, Me.Text)
            End Select

        Catch ex As Exception
            ' Not through MessageOutPut again: the same output would fail again, without end.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Switches the low and high limit rows of alarm pair mNo between Formula 1 and Formula 2 and
    ''' their matching Min/Max, according to the alarm type code mAlarm.
    ''' </summary>
    Friend Sub SetAlarm(ByVal mNo As Integer, ByVal mAlarm As Integer)
        Dim AH1LName As String() = {"AL1 A1-L", "AL2 A2-L", "AL3 A3-L", "AL4 A4-L", "AL5 A5-L", "AL6 A6-L"}
        Dim AH1HName As String() = {"A1-H", "A2-H", "A3-H", "A4-H", "A5-H", "A6-H"}
        Dim mIndexL, mIndexH As Integer
        Dim mStrL, mStrH As String
        Try
            ' mNo picks the alarm pair and must be 0 to 5. Any other value throws, and the catch
            ' only logs it. A name the parameter set lacks leaves every row unchanged.
            If m_AbbrNameHashtable(AH1LName(mNo)) Is Nothing Or m_AbbrNameHashtable(AH1HName(mNo)) Is Nothing Then Exit Sub
            mIndexL = CInt(m_AbbrNameHashtable(AH1LName(mNo)))
            mIndexH = CInt(m_AbbrNameHashtable(AH1HName(mNo)))
            Dim mRowsCount As Integer = DataGridView1.Rows.Count
            ' This test uses >=, so both indexes must be below the grid's row count.
            If (mIndexL >= mRowsCount) Or (mIndexH >= mRowsCount) Then Exit Sub
            With m_dataTable
                If IsDBNull(.Rows(mIndexL)("MinMax")) Then Exit Sub
                If IsDBNull(.Rows(mIndexH)("MinMax")) Then Exit Sub
                mStrL = CStr(.Rows(mIndexL)("MinMax"))
                mStrH = CStr(.Rows(mIndexH)("MinMax"))
            End With
            ' MinMax holds four comma-separated numbers: fields 0 and 1 are Min and Max under
            ' Formula 1, and fields 2 and 3 are Min and Max under Formula 2; any other field count
            ' changes nothing.
            Dim strArrayL() As String = mStrL.Split(","c)
            Dim strArrayH() As String = mStrH.Split(","c)
            If (strArrayL.Length <> 4) Or (strArrayH.Length <> 4) Then Exit Sub
            ' m_tParameter is reused as scratch for each row written. A non-numeric field makes
            ' CInt throw, and a row written before that point stays changed.
            Select Case mAlarm
                ' These codes give both rows Formula 1; for example, MinMax "0,100,-50,50" sets
                ' Min 0 and Max 100.
                Case 0, 1, 2, 3, 4, 16, 20, 24, 28
                    With m_tParameter
                        .Formula = 1
                        .Min = CInt(strArrayL(0))
                        .Max = CInt(strArrayL(1))
                    End With
                    With m_dataTable.Rows(mIndexL)
                        .Item("Min") = m_tParameter.Min
                        .Item("Max") = m_tParameter.Max
                        .Item("Formula") = m_tParameter.Formula
                    End With
                    With m_tParameter
                        .Formula = 1
                        .Min = CInt(strArrayH(0))
                        .Max = CInt(strArrayH(1))
                    End With
                    With m_dataTable.Rows(mIndexH)
                        .Item("Min") = m_tParameter.Min
                        .Item("Max") = m_tParameter.Max
                        .Item("Formula") = m_tParameter.Formula
                    End With
                ' These codes give both rows Formula 2, so "0,100,-50,50" sets Min -50 and Max 50.
                Case 5, 6, 7, 8, 9, 10, 11, 17, 21, 25, 29
                    With m_tParameter
                        .Formula = 2
                        .Min = CInt(strArrayL(2))
                        .Max = CInt(strArrayL(3))
                    End With
                    With m_dataTable.Rows(mIndexL)
                        .Item("Min") = m_tParameter.Min
                        .Item("Max") = m_tParameter.Max
                        .Item("Formula") = m_tParameter.Formula
                    End With
                    With m_tParameter
                        .Formula = 2
                        .Min = CInt(strArrayH(2))
                        .Max = CInt(strArrayH(3))
                    End With
                    With m_dataTable.Rows(mIndexH)
                        .Item("Min") = m_tParameter.Min
                        .Item("Max") = m_tParameter.Max
                        .Item("Formula") = m_tParameter.Formula
                    End With
                ' The high row gets Formula 1 and the low row gets Formula 2.
                Case 18, 22, 26, 30
                    With m_tParameter
                        .Formula = 1
                        .Min = CInt(strArrayH(0))
                        .Max = CInt(strArrayH(1))
                    End With
                    With m_dataTable.Rows(mIndexH)
                        .Item("Min") = m_tParameter.Min
                        .Item("Max") = m_tParameter.Max
                        .Item("Formula") = m_tParameter.Formula
                    End With
                    With m_tParameter
                        .Formula = 2
                        .Min = CInt(strArrayL(2))
                        .Max = CInt(strArrayL(3))
                    End With
                    With m_dataTable.Rows(mIndexL)
                        .Item("Min") = m_tParameter.Min
                        .Item("Max") = m_tParameter.Max
                        .Item("Formula") = m_tParameter.Formula
                    End With
                ' The high row gets Formula 2 and the low row gets Formula 1.
                Case 19, 23, 27, 31
                    With m_tParameter
                        .Formula = 2
                        .Min = CInt(strArrayH(2))
                        .Max = CInt(strArrayH(3))
                    End With
                    With m_dataTable.Rows(mIndexH)
                        .Item("Min") = m_tParameter.Min
                        .Item("Max") = m_tParameter.Max
                        .Item("Formula") = m_tParameter.Formula
                    End With
                    With m_tParameter
                        .Formula = 1
                        .Min = CInt(strArrayL(0))
                        .Max = CInt(strArrayL(1))
                    End With
                    With m_dataTable.Rows(mIndexL)
                        .Item("Min") = m_tParameter.Min
                        .Item("Max") = m_tParameter.Max
                        .Item("Formula") = m_tParameter.Formula
                    End With
                ' Unlisted codes fall back to Formula 1 for both rows, the same as the first
                ' group.
                Case Else
                    With m_tParameter
                        .Formula = 1
                        .Min = CInt(strArrayL(0))
                        .Max = CInt(strArrayL(1))
                    End With
                    With m_dataTable.Rows(mIndexL)
                        .Item("Min") = m_tParameter.Min
                        .Item("Max") = m_tParameter.Max
                        .Item("Formula") = m_tParameter.Formula
                    End With
                    With m_tParameter
                        .Formula = 1
                        .Min = CInt(strArrayH(0))
                        .Max = CInt(strArrayH(1))
                    End With
                    With m_dataTable.Rows(mIndexH)
                        .Item("Min") = m_tParameter.Min
                        .Item("Max") = m_tParameter.Max
                        .Item("Formula") = m_tParameter.Formula
                    End With
            End Select

        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub


End Class
