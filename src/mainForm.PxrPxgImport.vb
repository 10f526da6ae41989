' Imports a PXR or PXG settings file of key,value lines into the form's parameter grid.
' PXRPXGToDataGrid loads a bundled XML mapping table on first use and reads the file. For each
' mapped row it asks PXRPXGValue to turn the file value into a PXF value, which it stores in a
' hashtable keyed by PXF name. PXRPXGValue may also write side values such as FLo1, FLo2, CtRL,
' SPEd or a Formula 7 target into that same hashtable. Only after every row is computed is
' PXRPXGData_Convert called for each value; it finds the target row through m_AbbrNameHashtable
' and writes PCValue into the form's m_dataTable.
Imports System.IO
Imports System.Text

Imports PXFAdjLoader.AdjModule
Imports PXFAdjLoader.Others

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one PXF value into the m_dataTable row named abbrName. Names missing from
    ''' m_AbbrNameHashtable are skipped silently, with no message.
    ''' </summary>
    Private Sub PXRPXGData_Convert(ByVal abbrName As String, ByVal dValue As Double)
        Dim m_flag As Boolean = True
        Dim m_Row As Integer
        Dim m_pcv1 As Long
        Dim mRoundValue As Double
        m_DataCheckFlag = False

        Try
            m_Row = -1

            '以下程式處理其濾波器數據時，將PXR與PXG的數據均已顯示器的名稱作為識別
            If Not IsNothing(m_AbbrNameHashtable(abbrName)) Then
                m_Row = CType(m_AbbrNameHashtable(abbrName), Integer)
            Else
                '數據表中找不到中止
                Return
            End If

            ' The value is stored first, rounded to Long (half to even, so 2.5 gives 2). If this
            ' row is itself ROW_PVB, ROW_PVD or ROW_PVF, the reads below then see the new value.
            ' This rounded value also stays in the row if a later cast throws.
            m_dataTable.Rows(m_Row).Item("PCValue") = CType(dValue, Long)
            ' Rows with no attribute list are scaled through m_tParameter's formula. Rows with one
            ' keep the value unscaled.
            If IsDBNull(m_dataTable.Rows(m_Row).Item("AttrString")) Or _
                m_dataTable.Rows(m_Row).Item("AttrString").Equals("") Then
                ' m_tParameter is reused across calls, so every field it needs is set again here,
                ' from this row and the three fixed PV rows, before converting.
                m_tParameter.Value = dValue
                m_pcv1 = CType(m_dataTable.Rows(ROW_PVB).Item("PCValue"), Long)
                m_tParameter.Pvb = m_pcv1
                m_pcv1 = CType(m_dataTable.Rows(ROW_PVD).Item("PCValue"), Long)
                m_tParameter.Pvd = m_pcv1
                m_pcv1 = CType(m_dataTable.Rows(ROW_PVF).Item("PCValue"), Long)
                m_tParameter.Pvf = m_pcv1
                With m_dataTable.Rows(m_Row)
                    m_tParameter.AbbrName = CType(.Item("AbbrName"), String)
                    m_tParameter.Max = CType(.Item("Max"), Long)
                    m_tParameter.Min = CType(.Item("Min"), Long)
                    m_tParameter.InpMax = CType(.Item("InpMax"), Double)
                    m_tParameter.InpMin = CType(.Item("InpMin"), Double)
                    m_tParameter.Formula = CType(.Item("Formula"), Integer)
                    m_tParameter.FloatPoint = CType(.Item("FloatPoint"), String)
                End With

                mRoundValue = m_tParameter.FormulaRound()

                m_flag = True
                Try
                    ' An exception here is swallowed so that FormulaToValue and the write-back
                    ' below still run.
                    m_flag = m_tParameter.FormulaToPCValue(m_pcv1)
                Catch ex As Exception
                    m_flag = False
                End Try
                m_tParameter.FormulaToValue()
                m_dataTable.Rows(m_Row).Item("PCValue") = m_tParameter.PCValue
            Else
                ' Replaces the rounded Long stored above with the unrounded Double, so 0.17 stays
                ' 0.17 instead of becoming 0.
                m_dataTable.Rows(m_Row).Item("PCValue") = dValue
            End If
        Catch ex As Exception
            ' A failed cast, such as DBNull in Max or Min, is only reported. PCValue then keeps
            ' the rounded value set above.
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the file was read and every conversion ran without an exception.
    ''' m_Datatable is ByRef because the first call replaces it with the table read from the
    ''' embedded XML. mFlag 1 selects the PXR resource; any other value selects PXG. Because VB
    ''' names ignore case, the parameter m_Datatable hides the form's m_dataTable field here, but
    ''' PXRPXGData_Convert still writes to that field.
    ''' </summary>
    Private Function PXRPXGToDataGrid(ByVal fName As String, _
                ByRef m_Datatable As DataTable, ByRef m_Hashtable As Hashtable, _
                ByRef m_PXFHashtable As Hashtable, ByVal mFlag As Integer) As Boolean
        Dim i As Integer
        Dim dt As DataSet = New DataSet()
        Dim t1 As String = ""
        Dim ts As StringReader
        Dim bResult As Boolean
        Dim tSplit1 As String()
        Dim m_Hash As Hashtable
        Dim strPXXValue As String = ""
        Dim sr As StreamReader = Nothing

        Try
            bResult = False

            ' The table and the hashtables are built on the first load only. Every later file
            ' starts from 0 values again, below, as Formula 3 adds onto them.
            If m_Datatable.Rows.Count <= 0 Then
                If mFlag = 1 Then
                    ts = New StringReader(My.Resources.PXR)
                Else
                    ts = New StringReader(My.Resources.PXG)
                End If
                m_Datatable.Clear()
                ' InferSchema builds the columns from the XML itself, so cells hold text;
                ' PXRPXGValue converts Formula and AttrString from strings.
                dt.ReadXml(ts, XmlReadMode.InferSchema)
                m_Datatable = dt.Tables(0)

                m_PXFHashtable.Clear()
                For i = 0 To m_Datatable.Rows.Count - 1
                    With m_Datatable.Rows(i)
                        ' Each PXXAbbrName must be unique, because Add throws on a repeat and the
                        ' outer Catch aborts the load. Several rows may share one PXFAbbrName;
                        ' only the first of them adds the key.
                        m_Hashtable.Add(.Item("PXXAbbrName"), i)
                        If IsNothing(m_PXFHashtable(.Item("PXFAbbrName"))) Then
                            m_PXFHashtable.Add(.Item("PXFAbbrName"), CDbl(0))
                        End If
                    End With
                Next
                ' These side keys must not already be a row's PXFAbbrName, or Add throws. They are
                ' filled by PXRPXGValue and converted at the end.
                If mFlag = 1 Then
                    m_PXFHashtable.Add("FLo1", CDbl(0))
                    m_PXFHashtable.Add("FLo2", CDbl(0))
                Else
                    m_PXFHashtable.Add("A1tP", CDbl(0))
                    m_PXFHashtable.Add("A2tP", CDbl(0))
                    m_PXFHashtable.Add("A3tP", CDbl(0))
                    m_PXFHashtable.Add("A4tP", CDbl(0))
                    m_PXFHashtable.Add("A5tP", CDbl(0))
                    m_PXFHashtable.Add("SPEd", CDbl(0))
                End If
            End If
            ' The keys are copied first because assigning a value changes the Hashtable, and
            ' enumerating its live Keys would then fail.
            For Each key As Object In New ArrayList(m_PXFHashtable.Keys)
                m_PXFHashtable(key) = CDbl(0)
            Next

            sr = New StreamReader(fName, _
                    System.Text.Encoding.GetEncoding(EncodingCode))
            m_Hash = New Hashtable()
            Do
                t1 = sr.ReadLine()
                If Not IsNothing(t1) Then
                    ' Quotes become spaces, which are trimmed away below, and #FALSE#/#TRUE#
                    ' become 0/1. For example, the line "ABC",#TRUE# yields key ABC with value 1.
                    t1 = t1.Replace(Chr(34), " "c)
                    t1 = t1.Replace("#FALSE#", "0")
                    t1 = t1.Replace("#TRUE#", "1")
                    tSplit1 = t1.Split(New [Char]() {","c})
                    ' Lines with no comma, or with more than one, are skipped. A repeated key
                    ' makes Add throw, and the whole import fails.
                    If tSplit1.Length = 2 Then
                        m_Hash.Add(tSplit1(0).Trim(), tSplit1(1).Trim())
                    End If
                End If
            Loop Until t1 Is Nothing
            sr.Close()
            ' 先計算PXG與PXR所設定的頻率、通道參數
            For i = 0 To m_Datatable.Rows.Count - 1
                With m_Datatable.Rows(i)
                    If Not IsNothing(m_Hash(m_Datatable.Rows(i).Item("PXXAbbrName"))) Then
                        strPXXValue = m_Hash(m_Datatable.Rows(i).Item("PXXAbbrName"))
                        ' Rows run in table order. When several rows write the same side key, the
                        ' last one wins. Formula 3 rows that share a PXF name add onto each other.
                        If Not IsNothing(m_PXFHashtable(m_Datatable.Rows(i).Item("PXFAbbrName"))) Then
                            m_PXFHashtable.Item(m_Datatable.Rows(i).Item("PXFAbbrName")) = _
                                PXRPXGValue(m_PXFHashtable, m_Datatable, i, strPXXValue.Trim())
                        End If
                    End If
                End With
            Next

            ' 執行PXF訊號轉換函數，然後返回數據表
            For i = 0 To m_Datatable.Rows.Count - 1
                With m_Datatable.Rows(i)
                    ' Rows whose PXX name is absent from the file are skipped, so their grid
                    ' values keep whatever they held before. A PXF name shared by several rows is
                    ' converted once per row, each time with the same final total.
                    If Not IsNothing(m_PXFHashtable.Item(m_Datatable.Rows(i).Item("PXFAbbrName"))) AndAlso _
                            Not IsNothing(m_Hash(m_Datatable.Rows(i).Item("PXXAbbrName"))) Then
                        ' Change value.
                        PXRPXGData_Convert(CType(.Item("PXFAbbrName"), String), _
                        CType(m_PXFHashtable(.Item("PXFAbbrName")), Double))
                    End If
                End With
            Next
            ' Side values are converted last, once every row has had the chance to set them. CtRL
            ' is not among the keys added above; if no row set it, the lookup gives Nothing, which
            ' CType turns into 0.
            If mFlag = 1 Then
                PXRPXGData_Convert("FLo1", CType(m_PXFHashtable("FLo1"), Double))
                PXRPXGData_Convert("FLo2", CType(m_PXFHashtable("FLo2"), Double))
                PXRPXGData_Convert("CtRL", CType(m_PXFHashtable("CtRL"), Double))
            Else
                PXRPXGData_Convert("A1tP", CType(m_PXFHashtable("A1tP"), Double))
                PXRPXGData_Convert("A2tP", CType(m_PXFHashtable("A2tP"), Double))
                PXRPXGData_Convert("A3tP", CType(m_PXFHashtable("A3tP"), Double))
                PXRPXGData_Convert("A4tP", CType(m_PXFHashtable("A4tP"), Double))
                PXRPXGData_Convert("A5tP", CType(m_PXFHashtable("A5tP"), Double))
                PXRPXGData_Convert("SPEd", CType(m_PXFHashtable("SPEd"), Double))
            End If
            bResult = True
        Catch ex As Exception
            ' Changes already made to the tables and the hashtable are not undone; the function
            ' only closes the reader and returns False.
            If sr IsNot Nothing Then sr.Close()
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
        Return bResult
    End Function

    ' 計算PXF頻率與通道參數的值
    Private Function PXRPXGValue(ByRef m_PXFHashtable As Hashtable, _
                                ByVal m_Datatable As DataTable, _
                                ByVal mRow As Integer, ByVal mValue As String) As Double
        ' Starts from the numeric file value, may replace it with an entry from the row's
        ' AttrString list, then applies the row's Formula code. On any exception it reports the
        ' error and returns the value reached so far; a non-numeric mValue returns 0.
        Dim result As Double
        Dim dValue As Double
        Dim i As Integer
        Dim Formula As Integer
        Dim AttrString As String
        Dim tSplit As String()
        Dim tSplit1 As String()
        Dim strFormula As String

        Try
            dValue = CDbl(mValue)
            result = dValue
            ' A row index past the table's end returns the file value unchanged.
            If mRow < m_Datatable.Rows.Count Then
                With m_Datatable.Rows(mRow)
                    i = 0
                    Formula = 0
                    If Not IsDBNull(.Item("Formula")) Then
                        strFormula = .Item("Formula")
                        If Not strFormula.Trim().Equals("") Then
                            ' Formula is read as text and converted. A blank or DBNull Formula
                            ' leaves 0, which skips the Select below.
                            Formula = strFormula
                        End If
                    End If
                    ' Formula 7 rows use AttrString as a pair, not as a list, so they skip this
                    ' lookup.
                    If Not IsDBNull(.Item("AttrString")) AndAlso Formula <> 7 Then
                        AttrString = .Item("AttrString")
                        If Not AttrString.Trim().Equals("") Then
                            tSplit = AttrString.Split(New [Char]() {","c})
                            ' The file value is a zero-based index into the comma list: "10,20,50"
                            ' with mValue "1" gives 20. An index at or past the end keeps the file
                            ' value, and a negative one throws, which returns the file value.
                            i = mValue
                            If i < tSplit.Length Then
                                result = CDbl(tSplit(i))
                            End If
                        End If
                    End If
                    If Formula > 0 Then
                        ' this is formula attribute.
                        Select Case Formula
                            Case 1  ' Gain ... 
                                ' Zero or negative gains become 0.1 and also set the CtRL side
                                ' value to 0.
                                If dValue <= 0 Then
                                    result = 0.1
                                    m_PXFHashtable("CtRL") = 0
                                End If
                            Case 2  ' Filter frequency
                                ' Codes 0 to 19 set FLo1 to 105 for odd codes and to -5 for even
                                ' ones. FLo2 gets 105 for 6, 7, 10, 11, 14, 15, 18 and 19, and -5
                                ' otherwise; so 7 gives 105 and 105. Other codes leave both at
                                ' their reset 0. The row's own result is not changed.
                                Select Case CInt(mValue)
                                    Case 0
                                        m_PXFHashtable("FLo1") = -5
                                        m_PXFHashtable("FLo2") = -5
                                    Case 1
                                        m_PXFHashtable("FLo1") = 105
                                        m_PXFHashtable("FLo2") = -5
                                    Case 2
                                        m_PXFHashtable("FLo1") = -5
                                        m_PXFHashtable("FLo2") = -5
                                    Case 3
                                        m_PXFHashtable("FLo1") = 105
                                        m_PXFHashtable("FLo2") = -5
                                    Case 4
                                        m_PXFHashtable("FLo1") = -5
                                        m_PXFHashtable("FLo2") = -5
                                    Case 5
                                        m_PXFHashtable("FLo1") = 105
                                        m_PXFHashtable("FLo2") = -5
                                    Case 6
                                        m_PXFHashtable("FLo1") = -5
                                        m_PXFHashtable("FLo2") = 105
                                    Case 7
                                        m_PXFHashtable("FLo1") = 105
                                        m_PXFHashtable("FLo2") = 105
                                    Case 8
                                        m_PXFHashtable("FLo1") = -5
                                        m_PXFHashtable("FLo2") = -5
                                    Case 9
                                        m_PXFHashtable("FLo1") = 105
                                        m_PXFHashtable("FLo2") = -5
                                    Case 10
                                        m_PXFHashtable("FLo1") = -5
                                        m_PXFHashtable("FLo2") = 105
                                    Case 11
                                        m_PXFHashtable("FLo1") = 105
                                        m_PXFHashtable("FLo2") = 105
                                    Case 12
                                        m_PXFHashtable("FLo1") = -5
                                        m_PXFHashtable("FLo2") = -5
                                    Case 13
                                        m_PXFHashtable("FLo1") = 105
                                        m_PXFHashtable("FLo2") = -5
                                    Case 14
                                        m_PXFHashtable("FLo1") = -5
                                        m_PXFHashtable("FLo2") = 105
                                    Case 15
                                        m_PXFHashtable("FLo1") = 105
                                        m_PXFHashtable("FLo2") = 105
                                    Case 16
                                        m_PXFHashtable("FLo1") = -5
                                        m_PXFHashtable("FLo2") = -5
                                    Case 17
                                        m_PXFHashtable("FLo1") = 105
                                        m_PXFHashtable("FLo2") = -5
                                    Case 18
                                        m_PXFHashtable("FLo1") = -5
                                        m_PXFHashtable("FLo2") = 105
                                    Case 19
                                        m_PXFHashtable("FLo1") = 105
                                        m_PXFHashtable("FLo2") = 105
                                End Select
                            Case 3  ' CtrL Freq.
                                ' Adds a hundredth of the file value to what the PXF key already
                                ' holds. Two rows sharing a key with values 12 and 5 give 0.12 +
                                ' 0.05 = 0.17.
                                result = m_PXFHashtable(.Item("PXFAbbrName")) + dValue / 100
                            Case 4  ' Speed
                                ' Only exactly 0 becomes 1.
                                If dValue = 0 Then
                                    result = 1
                                End If
                            Case 5  ' Trig Mode
                                ' Codes 0 to 2 set SPEd to 0, and 3 to 5 set it to 1. Within each
                                ' group the result runs 1, 2, 0, so 4 gives SPEd 1 and result 2.
                                ' Other codes keep the file value.
                                Select Case CInt(mValue)
                                    Case 0
                                        m_PXFHashtable("SPEd") = 0
                                        result = 1
                                    Case 1
                                        m_PXFHashtable("SPEd") = 0
                                        result = 2
                                    Case 2
                                        m_PXFHashtable("SPEd") = 0
                                        result = 0
                                    Case 3
                                        m_PXFHashtable("SPEd") = 1
                                        result = 1
                                    Case 4
                                        m_PXFHashtable("SPEd") = 1
                                        result = 2
                                    Case 5
                                        m_PXFHashtable("SPEd") = 1
                                        result = 0
                                End Select
                            Case 6  ' Meas time.
                                If dValue <= 0 Then
                                    ' Zero or negative times become 0.1.
                                    result = 100.0E-03
                                End If
                            Case 7  ' PNTr 
                                ' Here AttrString holds a default result and the name of another
                                ' PXF key that receives a side value. Any shape other than exactly
                                ' two parts keeps the file value as the result.
                                AttrString = .Item("AttrString")
                                If Not AttrString.Trim().Equals("") Then
                                    tSplit1 = AttrString.Split(New [Char]() {","c})
                                    If tSplit1.Length = 2 Then
                                        Select Case CInt(mValue)
                                            ' These codes copy the code itself, as text, into the
                                            ' side key; it is later converted to Double. Codes 12
                                            ' to 15 fall through to Case Else.
                                            Case 0 To 11, 16 To 19, 20 To 34
                                                m_PXFHashtable.Item(tSplit1(1)) = mValue
                                                result = CInt(tSplit1(0))
                                            Case 35
                                                m_PXFHashtable.Item(tSplit1(1)) = 0
                                                result = 25
                                            Case 41
                                                m_PXFHashtable.Item(tSplit1(1)) = 37
                                                result = CInt(tSplit1(0))
                                            Case 42
                                                m_PXFHashtable.Item(tSplit1(1)) = 38
                                                result = CInt(tSplit1(0))
                                            Case 43
                                                m_PXFHashtable.Item(tSplit1(1)) = 41
                                                result = CInt(tSplit1(0))
                                            ' These codes map to fixed results: 51 to 56 give 10
                                            ' to 15, 60 to 63 give 20 to 23, 65 gives 24 and 35
                                            ' gives 25. For example, 53 gives 53 - 51 + 10 = 12.
                                            Case 51 To 56
                                                m_PXFHashtable.Item(tSplit1(1)) = 0
                                                result = CType(mValue, Double) - 51 + 10
                                            Case 60 To 63
                                                m_PXFHashtable.Item(tSplit1(1)) = 0
                                                result = CType(mValue, Double) - 60 + 20
                                            Case 65
                                                m_PXFHashtable.Item(tSplit1(1)) = 0
                                                result = 24
                                            Case Else
                                                ' Codes 71 to 102 map to 170 to 201, so 80 gives
                                                ' 179. Any other unlisted code zeroes the side key
                                                ' and takes the default from AttrString.
                                                If (CType(mValue, Double) >= 71) And _
                                                    CType(mValue, Double) <= 102 Then
                                                    ' 設定TC數據的
                                                    m_PXFHashtable.Item(tSplit1(1)) = 0
                                                    result = CType(mValue, Double) - 71 + 170
                                                Else
                                                    m_PXFHashtable.Item(tSplit1(1)) = 0
                                                    result = CInt(tSplit1(0))
                                                End If
                                        End Select
                                    End If
                                End If
                            Case 8  ' Full range.
                                ' Values at or below -3 clamp to -5, and values at or above 103
                                ' clamp to 105, the same bounds Formula 2 writes into FLo1 and
                                ' FLo2. Values in between pass unchanged.
                                If dValue <= -3 Then
                                    result = -5
                                End If
                                If dValue >= 103 Then
                                    result = 105
                                End If
                        End Select
                    End If
                End With
            End If
            Return result
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
            Return result
        End Try
    End Function

    ''' <summary>
    ''' For PVU, the unit depends on the PVT row's PCValue: codes 37 to 40 mean V, 41 means mV, and
    ''' 42 to 43 mean mA. Any other code, and any other name, is passed on to GetGridValueByAbbrName
    ''' with the same arguments.
    ''' </summary>
    Private Function GetUnitNameByAbbrName(ByVal mAbbr As String, ByRef mUnitName As String) As Boolean
        Dim bResult As Boolean = True
        Dim mPCValue As Integer

        ' Starts empty, so the caller gets an empty name and False if reading the PVT row throws.
        mUnitName = ""
        Try
            If mAbbr.Equals("PVU") Then
                With m_dataTable
                    mPCValue = CInt(.Rows(ROW_PVT).Item("PCValue"))
                End With
                Select Case mPCValue
                    Case 37 To 40
                        mUnitName = "V"
                    Case 41
                        mUnitName = "mV"
                    Case 42 To 43
                        mUnitName = "mA"
                    Case Else
                        bResult = GetGridValueByAbbrName(mAbbr, mUnitName)
                End Select
            Else
                bResult = GetGridValueByAbbrName(mAbbr, mUnitName)
            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
            bResult = False
        End Try

        Return bResult
    End Function

    ''' <summary>
    ''' Each selection change copies the combo box text to m_sendMBC.portNo; a failing assignment is
    ''' only reported.
    ''' </summary>
    Private Sub cmbPortName_Select(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPortName.SelectedIndexChanged
        Try
            m_sendMBC.portNo = cmbPortName.Text
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        End Try
    End Sub

End Class
