''' <summary>
''' State and helpers shared by the parameter loader (mainForm) and the adjustment window
''' (AdjmainForm): the tables loaded at start-up, the one Modbus request object, the two
''' address/abbreviation hash tables that mainForm.InitGridData fills, and the two windows.
''' </summary>
Module AdjModule

    ''' <summary>Flags of the forms' MessageOutPut: 1 log only, 2 box, 3/4 status text and box,
    ''' 5 status text only, 10 information box.</summary>
    Public Enum MessageOutKind
        LogOnly = 1
        LogAndBox = 2
        CommError = 3
        CommError2 = 4
        OutPutOnly = 5
        Information = 10
    End Enum

    Public ver As System.Version
    Public m_SpecTable As DataTable
    Public m_InitTable As DataTable
    Public m_AdjTable As DataTable
    Public m_TestTable As DataTable
    Public m_DoTable As DataTable
    Public m_DiTable As DataTable

    ''' <summary>Modbus address (Long) → grid row index.</summary>
    Public m_AdressHashtable As New Hashtable
    ''' <summary>AbbrName → grid row index.</summary>
    Public m_AbbrNameHashtable As New Hashtable

    Public m_sendMBC As New ModBusComm
    Public m_mainForm As mainForm
    Public MessageOutNum As MessageOutKind = MessageOutKind.CommError
    ''' <summary>Maximum of the WaitingForm progress bar.</summary>
    Public mTimerMaximum As Integer = 32

    ''' <summary>Register word → signed value, the inverse of mainForm.ChangeValueToMachine.</summary>
    Public Function ChangeValueToPC(ByVal mValue As UShort) As Long
        If mValue > MAXVALUE Then
            Return CLng(mValue) - MAXINT
        End If
        Return mValue
    End Function

    ''' <summary>
    ''' Unlocks the selected station for parameter access: writes &amp;HF864 to &amp;H9E4D, opening
    ''' the loader's port first when it is closed.
    ''' </summary>
    Public Function SendPassword(ByVal caption As String) As Boolean
        Try
            If Not m_mainForm.SerialPort1.IsOpen Then
                If Not m_mainForm.Connect() Then Return False
            End If
            Return m_mainForm.SndCommand(CInt(SelectStationItem), &H9E4D, 1, New UShort() {&HF864})
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, caption)
            Return False
        End Try
    End Function

#Region "Adjustment window"

    ''' <summary>The controller's product code (PILC), serial number and firmware version.</summary>
    Public Class TPilc
        ''' <summary>The 20-character code as read from 30071, space padded.</summary>
        Public m_pilcstr As String = ""
        ''' <summary>The 10-character serial number as read from 30091.</summary>
        Public m_serinostr As String = ""
        ''' <summary>One character per position of m_pilcstr (MOD_PILC_LEN entries).</summary>
        Public m_pilc() As String = ToSingleStr("", MOD_PILC_LEN)
        ''' <summary>One character per position of m_serinostr (MOD_SERNO_LEN entries).</summary>
        Public m_serino() As String = ToSingleStr("", MOD_SERNO_LEN)
        ''' <summary>Position 3 as a number; 4 when it is not a digit.</summary>
        Public m_Model As Integer
        ''' <summary>2 when position 5 is T, S or V (communication), otherwise 1.</summary>
        Public m_Type As Integer
        ''' <summary>Firmware version, four characters from 30017.</summary>
        Public m_ver As String = ""

        Public Sub pilcToSingleStr()
            m_pilc = ToSingleStr(m_pilcstr, MOD_PILC_LEN)
        End Sub

        Public Sub serinoToSingleStr()
            m_serino = ToSingleStr(m_serinostr, MOD_SERNO_LEN)
        End Sub

        ''' <summary>True when the character at position pos is one of codes.</summary>
        Public Function IsCode(ByVal pos As Integer, ByVal codes As String) As Boolean
            Return m_pilc(pos).Trim() <> "" AndAlso codes.Contains(m_pilc(pos))
        End Function

        ''' <summary>Pads or cuts the text to mLen characters and returns them one per entry.</summary>
        Private Shared Function ToSingleStr(ByVal str As String, ByVal mLen As Integer) As String()
            Dim s As String = (str & Space(mLen)).Substring(0, mLen)
            Dim ret(mLen - 1) As String
            For i As Integer = 0 To mLen - 1
                ret(i) = s.Substring(i, 1)
            Next
            Return ret
        End Function
    End Class

    Public g_Pilc As New TPilc
    Public m_AdjMainForm As AdjmainForm
    ''' <summary>Row of m_AdjTable for the open adjust form: 0-5 AdjCForm, 6 RSV, 7 CT, 8 PFB.</summary>
    Public AdjIndex As Integer
    ''' <summary>O1C, O1V, O2C, O2V, O2TC, O2TV, RSV, CT, PFB (AdjmainForm.AdjmainForm_Load).</summary>
    Public AdjButtons() As Button
    ''' <summary>O1R, O1S, O1C, O1V, O2R, O2S, O2C, O2V, O2TC, O2TV, RSV, CT, PFB, Di, Do13, Do45.</summary>
    Public TestButtons() As Button
    ''' <summary>False while a close of an adjust or test form must still run its Break/End path.</summary>
    Public mCloseFlag As Boolean
    ''' <summary>Output 1/2 range, AOT and SV as read before an adjustment; &amp;HFFFF = not read.</summary>
    Public mC1R As UShort = &HFFFF
    Public mC2R As UShort = &HFFFF
    Public mAOT As UShort = &HFFFF
    Public mSV As UShort = &HFFFF
    ''' <summary>Output 1 range (output 2 range is the next register), SV and AOT: the Adress of
    ''' those rows in the Data resource.</summary>
    Public Const mCR_ADR As Integer = 40311
    Public Const mSV_ADR As Integer = 40301
    Public Const mAOT_ADR As Integer = 40315

    ''' <summary>Command word of the adjust/test command block; the step code, the adjust data and
    ''' a second data word follow it (49502-49504).</summary>
    Private Const CMD_ADR As Integer = 49501

    ''' <summary>
    ''' AdjmainForm's MessageOutPut for the adjust forms: mFlag 1 only logs, 2 logs and shows an
    ''' error box, 3 and 4 also put the text in lbl, 5 logs and sets lbl without a box, any other
    ''' value sets lbl and shows an information box. caption is the box title.
    ''' </summary>
    Public Sub MessageOutPut(ByVal lbl As ToolStripStatusLabel, ByVal caption As String, ByVal msg As String, ByVal mFlag As Integer)
        Select Case mFlag
            Case 1
                LogWrite(msg)
            Case 2
                LogWrite(msg)
                MsgBox(msg, vbOKOnly Or MsgBoxStyle.Critical, caption)
            Case 3, 4
                LogWrite(msg)
                lbl.Text = msg
                MsgBox(msg, vbOKOnly Or MsgBoxStyle.Critical, caption)
            Case 5
                LogWrite(msg)
                lbl.Text = msg
            Case Else
                lbl.Text = msg
                MsgBox(msg, vbOKOnly Or MsgBoxStyle.Information, caption)
        End Select
    End Sub

    ''' <summary>Opens the loader's port when it is closed (Initialization closes it, and Fix and
    ''' the adjust/test forms never connect).</summary>
    Private Function PortOpen() As Boolean
        If m_mainForm.SerialPort1.IsOpen Then Return True
        Return m_mainForm.Connect()
    End Function

    ''' <summary>Writes count words of data from register addr (function 16) through mainForm.</summary>
    Public Function WriteModBusValue(ByVal stNo As Integer, ByVal addr As Integer, ByVal count As Integer, ByVal data() As UShort) As Boolean
        If Not PortOpen() Then Return False
        Return m_mainForm.SndCommand(stNo, addr, count, data)
    End Function

    ''' <summary>Reads count holding registers from addr into data (function 03).</summary>
    Public Function ReadModBusValue(ByVal stNo As Integer, ByVal addr As Integer, ByVal count As Integer, ByVal data() As UShort) As Boolean
        Return ReadRegisters(FUNCTION_CODE_03, stNo, addr, count, data)
    End Function

    ''' <summary>Reads count input registers from addr into data (function 04).</summary>
    Public Function Read04HModBusValue(ByVal stNo As Integer, ByVal addr As Integer, ByVal count As Integer, ByVal data() As UShort) As Boolean
        Return ReadRegisters(FUNCTION_CODE_04, stNo, addr, count, data)
    End Function

    Private Function ReadRegisters(ByVal funCode As Byte, ByVal stNo As Integer, ByVal addr As Integer, ByVal count As Integer, ByVal data() As UShort) As Boolean
        If Not PortOpen() Then Return False
        If Not m_mainForm.RcvCommand(funCode, stNo, addr, count) Then Return False
        Array.Copy(m_sendMBC.ReadWordData, data, count)
        Return True
    End Function

    ''' <summary>
    ''' Polls register addr until the controller has finished the command written there (it
    ''' reads 0). False on a failed read, or after about mTimerMaximum x 100 ms but at least 5 s.
    ''' </summary>
    Public Function WaitCMDEnd(ByVal addr As Integer) As Boolean
        Dim data(0) As UShort
        Dim limit As Date = Now.AddMilliseconds(Math.Max(mTimerMaximum * 100, 5000))
        Do
            If Not ReadModBusValue(1, addr, 1, data) Then Return False
            If data(0) = 0 Then Return True
            SleepWait(100)
        Loop While Now < limit
        Return False
    End Function

    Public Sub SleepWait(ByVal ms As Integer)
        Others.Sleep(ms)
    End Sub

    ''' <summary>
    ''' Puts the controller into an adjust/test mode: kind, data and data2 go to 49502-49504, then
    ''' cmd to 49501, and the command is waited for. The mode lasts until SendTestCommandClear.
    ''' </summary>
    Public Function SendTestCommand(ByVal cmd As Integer, ByVal kind As Integer, ByVal data As Integer, ByVal data2 As Integer, ByVal caption As String) As Boolean
        Try
            If Not WriteModBusValue(1, CMD_ADR + 1, 3, New UShort() {kind, data, data2}) Then Return False
            If Not WriteModBusValue(1, CMD_ADR, 1, New UShort() {cmd}) Then Return False
            Return WaitCMDEnd(CMD_ADR)
        Catch ex As Exception
            MessageOutPut(m_AdjMainForm.CommunicationResult, caption, ex.Message, MessageOutNum)
            Return False
        End Try
    End Function

    ''' <summary>Ends the controller's adjust/test mode: zeros to the command block 49501-49504.</summary>
    Public Function SendTestCommandClear(ByVal caption As String) As Boolean
        Try
            Return WriteModBusValue(1, CMD_ADR, 4, New UShort() {0, 0, 0, 0})
        Catch ex As Exception
            MessageOutPut(m_AdjMainForm.CommunicationResult, caption, ex.Message, MessageOutNum)
            Return False
        End Try
    End Function

    ''' <summary>Sets valCol to newVal in every row of t whose keyCol reads keyVal.</summary>
    Public Sub dbTableConvert(ByVal t As DataTable, ByVal keyCol As String, ByVal keyVal As String, ByVal valCol As String, ByVal newVal As String)
        For Each row As DataRow In t.Rows
            If row(keyCol).ToString() = keyVal Then row(valCol) = newVal
        Next
    End Sub

    ''' <summary>
    ''' Copies the initial values of m_InitTable that fit the PILC into the PCValue of the
    ''' m_dataTable rows with the same No. A row applies when it names no PILC position (POS), or
    ''' when the character at POS is one of its CODE characters; a later row wins.
    ''' </summary>
    Public Sub SetInitParaByPilc(ByVal pilc As TPilc)
        For Each init As DataRow In m_InitTable.Rows
            If IsDBNull(init("POS")) OrElse pilc.IsCode(CInt(init("POS")), init("CODE").ToString()) Then
                dbTableConvert(m_dataTable, "No", init("NO").ToString(), "PCValue", init("CValue").ToString())
            End If
        Next
    End Sub

    ''' <summary>
    ''' Enables the adjust buttons of what the PILC says is fitted: current (C) and voltage (V)
    ''' outputs 1 (position 6) and 2 (position 7), output 2 as transfer output when the option
    ''' (position 12) is 2, RSV (option 1), CT (3), PFB (4). True when any is enabled.
    ''' </summary>
    Public Function SetAdjButton() As Boolean
        Dim p As TPilc = g_Pilc
        Dim transfer As Boolean = p.IsCode(12, "2")
        Dim fitted() As Boolean = {p.IsCode(6, "C"), p.IsCode(6, "V"), p.IsCode(7, "C") And Not transfer, p.IsCode(7, "V") And Not transfer,
                                   p.IsCode(7, "C") And transfer, p.IsCode(7, "V") And transfer, p.IsCode(12, "1"), p.IsCode(12, "3"), p.IsCode(12, "4")}
        For i As Integer = 0 To AdjButtons.Length - 1
            AdjButtons(i).Enabled = fitted(i)
        Next
        Return fitted.Contains(True)
    End Function

    ''' <summary>
    ''' Enables the test buttons the same way, relay (R) and SSR (S) outputs too; the digital
    ''' inputs always; Do1-3 and Do4-5 when positions 9 and 11 give a count.
    ''' </summary>
    Public Sub SetTestButton()
        Dim p As TPilc = g_Pilc
        Dim transfer As Boolean = p.IsCode(12, "2")
        Dim fitted() As Boolean = {p.IsCode(6, "R"), p.IsCode(6, "S"), p.IsCode(6, "C"), p.IsCode(6, "V"),
                                   p.IsCode(7, "R"), p.IsCode(7, "S"), p.IsCode(7, "C") And Not transfer, p.IsCode(7, "V") And Not transfer,
                                   p.IsCode(7, "C") And transfer, p.IsCode(7, "V") And transfer, p.IsCode(12, "1"), p.IsCode(12, "3"), p.IsCode(12, "4"),
                                   True, p.IsCode(9, "123"), p.IsCode(11, "12")}
        For i As Integer = 0 To TestButtons.Length - 1
            TestButtons(i).Enabled = fitted(i)
        Next
    End Sub

    ''' <summary>
    ''' Lights step picture idx (Blue) and clears the others (Wheat). A negative idx lights the
    ''' first step; an idx past the last step lights none.
    ''' </summary>
    Public Sub SetPicturePos(ByVal idx As Integer, ByVal pics() As PictureBox)
        If idx < 0 Then idx = 0
        For i As Integer = 0 To pics.Length - 1
            pics(i).BackColor = If(i = idx, Color.Blue, Color.Wheat)
        Next
    End Sub

#End Region

#Region "Test tab"

    ''' <summary>Row of m_TestTable for the open test: the button's position in TestButtons
    ''' (0 O1 relay … 9 O2 transfer voltage, 10 RSV, 11 CT, 12 PFB, 13 Di, 14 Do1-3, 15 Do4-5).</summary>
    Public TestIndex As Integer
    ''' <summary>Background of the judge labels of the test forms.</summary>
    Public ReadOnly BGCOLOR_INP As Color = Color.White
    ''' <summary>Output cycle (s) the output tests set at TCADR so the output follows at once.</summary>
    Public Const TEST_TC As UShort = 1

    ''' <summary>Relay and SSR outputs (0, 1, 4, 5).</summary>
    Public Sub TestRSO12Click(ByVal n As Integer)
        TestIndex = n
        mCloseFlag = False
        Dim TestFrm As New TestRLForm()
        TestFrm.Show()
    End Sub

    ''' <summary>Current, voltage and transfer outputs (2, 3, 6 to 9).</summary>
    Public Sub TestCO12Click(ByVal n As Integer)
        TestIndex = n
        mCloseFlag = False
        Dim TestFrm As New TestCVForm()
        TestFrm.Show()
    End Sub

    ''' <summary>Remote SV input (10), on TestCVForm.</summary>
    Public Sub TestRSVClick(ByVal n As Integer)
        TestCO12Click(n)
    End Sub

    ''' <summary>CT (11) and PFB (12) inputs, on TestCVForm.</summary>
    Public Sub TestPFBCTClick(ByVal n As Integer)
        TestCO12Click(n)
    End Sub

    ''' <summary>Do1-3 (14) and Do4-5 (15).</summary>
    Public Sub TestDOClick(ByVal n As Integer)
        TestIndex = n
        mCloseFlag = False
        Dim TestFrm As New TestDoForm()
        TestFrm.Show()
    End Sub

    ''' <summary>Di test (13): asks the operator to close each input of m_DiTable in turn, then
    ''' shows the OK/NG of each.</summary>
    Public Sub TestDIClick(ByVal n As Integer)
        TestIndex = n
        mCloseFlag = False
        Dim mTitle As String = ChgDBItemToString(m_TestTable.Rows(n).Item("ATITLE"))
        DiCheck(mTitle, Function(msg) MsgBox(msg, MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, mTitle) = MsgBoxResult.Ok, _
                Sub(msg) MsgBox(msg, MsgBoxStyle.Information, mTitle))
    End Sub

    ''' <summary>
    ''' The Di check beneath TestDIClick: starts the Di test mode (ACMD/AKIND of row TestIndex),
    ''' then for each row of m_DiTable asks through <paramref name="ask"/> (False stops), reads the
    ''' input-state register DIADR and judges OK when bit DIBIT is set; reports one "name : OK/NG"
    ''' line per input asked (or the failure) through <paramref name="report"/>, then clears test mode.
    ''' </summary>
    Public Sub DiCheck(ByVal caption As String, ByVal ask As Func(Of String, Boolean), ByVal report As Action(Of String))
        Dim mRow As DataRow = m_TestTable.Rows(TestIndex)
        Dim ReadWordData(0) As UShort
        Dim mReport As String = ""
        Try
            If Not SendTestCommand(ChgDBItemToInt(mRow.Item("ACMD")), ChgDBItemToInt(mRow.Item("AKIND")), 0, 0, caption) Then
                mReport = "Failed to start Di testing mode."
            Else
                For Each mDi As DataRow In m_DiTable.Rows
                    Dim mName As String = ChgDBItemToString(mDi.Item("DINAME"))
                    If Not ask("Close " & mName & " (others open) and press OK.") Then Exit For
                    Dim mJudge As String = "NG"
                    If ReadModBusValue(1, ChgDBItemToInt(mDi.Item("DIADR")), 1, ReadWordData) AndAlso _
                        (ReadWordData(0) And ChgDBItemToInt(mDi.Item("DIBIT"))) <> 0 Then mJudge = "OK"
                    mReport = mReport & mName & " : " & mJudge & vbCrLf
                Next
            End If
            If mReport <> "" Then report(mReport)
        Catch ex As Exception
            MessageOutPut(m_AdjMainForm.CommunicationResult, caption, ex.Message, 3)
        Finally
            mCloseFlag = True
            SendTestCommandClear(caption)
        End Try
    End Sub

    ''' <summary>
    ''' OUT button of TestRLForm/TestCVForm. The first press in a window (mInit still -1) keeps
    ''' the value at tcAdr in mTC and sets the short TEST_TC there, and writes tdData to tdAdr;
    ''' every press then sends the test command with the level (0, 2 = 50 %, 4 = 100 %).
    ''' An address of 0 means none.
    ''' </summary>
    Public Sub SendTestCVStart(ByVal cmd As Integer, ByVal kind As Integer, ByVal level As Integer, ByVal data2 As Integer, ByVal tcAdr As UShort, ByRef mInit As Integer, ByRef mTC As Long, ByVal caption As String, ByVal tdAdr As UShort, ByVal tdData As UShort)
        Dim sendWordData(0) As UShort
        Try
            If mInit = -1 Then
                If tcAdr <> 0 Then
                    If Not ReadModBusValue(1, tcAdr, 1, sendWordData) Then Exit Sub
                    mTC = sendWordData(0)
                    sendWordData(0) = TEST_TC
                    If Not WriteModBusValue(1, tcAdr, 1, sendWordData) Then Exit Sub
                End If
                If tdAdr <> 0 Then
                    sendWordData(0) = tdData
                    If Not WriteModBusValue(1, tdAdr, 1, sendWordData) Then Exit Sub
                End If
                mInit = 1
            End If
            SendTestCommand(cmd, kind, level, data2, caption)
        Catch ex As Exception
            MessageOutPut(m_AdjMainForm.CommunicationResult, caption, ex.Message, 3)
        End Try
    End Sub

    ''' <summary>End of an output test: clears test mode and puts back at tcAdr what
    ''' SendTestCVStart kept in mTC. Never throws.</summary>
    Public Sub SendTestCVEnd(ByVal tcAdr As UShort, ByVal mInit As Integer, ByVal mTC As Long, ByVal caption As String)
        Try
            SendTestCommandClear(caption)
            If mInit <> -1 AndAlso tcAdr <> 0 AndAlso mTC <> -1 Then
                WriteModBusValue(1, tcAdr, 1, New UShort() {CUShort(mTC)})
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Marks step idx of a test form (Blue), the others Wheat; -1 or out of range marks none.</summary>
    Public Sub SetPicBackColor(ByVal idx As Integer, ByVal pics() As PictureBox)
        For i As Integer = 0 To pics.Length - 1
            pics(i).BackColor = If(i = idx, Color.Blue, Color.Wheat)
        Next
    End Sub

    ''' <summary>Number of Do outputs the PILC gives at pilcPos: 9 = Do1-3 (0 to 3), 11 = Do4-5
    ''' (0 to 2); anything else counts 0.</summary>
    Public Function GetDoNum(ByVal pilcPos As Integer) As Integer
        Dim mMax As Integer = If(pilcPos = 11, 2, 3)
        Dim mChr As String = g_Pilc.m_pilc(pilcPos)
        If mChr Is Nothing OrElse mChr.Length <> 1 OrElse Not Char.IsDigit(mChr(0)) Then Return 0
        Return If(CInt(mChr) > mMax, 0, CInt(mChr))
    End Function

#End Region

End Module
