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

#Region "Adjustment window (issue: adjustment)"
    ' TODO(adj): everything in this region is a signature placeholder to be written for real.

    ''' <summary>The controller's product code (PILC), serial number and firmware version.</summary>
    Public Class TPilc
        Public m_pilcstr As String = ""
        Public m_serinostr As String = ""
        Public m_pilc(19) As String
        Public m_Model As Integer
        Public m_Type As Integer
        Public m_ver As String = ""
        Public Sub pilcToSingleStr()
            Throw New NotImplementedException() ' TODO(adj)
        End Sub
        Public Sub serinoToSingleStr()
            Throw New NotImplementedException() ' TODO(adj)
        End Sub
    End Class

    Public g_Pilc As New TPilc
    Public m_AdjMainForm As AdjmainForm
    Public AdjIndex As Integer
    Public AdjButtons() As Button
    Public TestButtons() As Button
    Public mCloseFlag As Boolean
    Public mC1R As UShort = &HFFFF
    Public mC2R As UShort = &HFFFF
    Public mAOT As UShort = &HFFFF
    Public mSV As UShort = &HFFFF
    Public Const mCR_ADR As Integer = 0 ' TODO(adj): address of the output 1 range row in Data
    Public Const mSV_ADR As Integer = 0 ' TODO(adj)
    Public Const mAOT_ADR As Integer = 0 ' TODO(adj)

    Public Sub MessageOutPut(ByVal lbl As ToolStripStatusLabel, ByVal caption As String, ByVal msg As String, ByVal mFlag As Integer)
        Throw New NotImplementedException() ' TODO(adj)
    End Sub
    Public Function WriteModBusValue(ByVal stNo As Integer, ByVal addr As Integer, ByVal count As Integer, ByVal data() As UShort) As Boolean
        Throw New NotImplementedException() ' TODO(adj)
    End Function
    Public Function ReadModBusValue(ByVal stNo As Integer, ByVal addr As Integer, ByVal count As Integer, ByVal data() As UShort) As Boolean
        Throw New NotImplementedException() ' TODO(adj)
    End Function
    Public Function Read04HModBusValue(ByVal stNo As Integer, ByVal addr As Integer, ByVal count As Integer, ByVal data() As UShort) As Boolean
        Throw New NotImplementedException() ' TODO(adj)
    End Function
    Public Function WaitCMDEnd(ByVal addr As Integer) As Boolean
        Throw New NotImplementedException() ' TODO(adj)
    End Function
    Public Sub SleepWait(ByVal ms As Integer)
        Throw New NotImplementedException() ' TODO(adj)
    End Sub
    Public Function SendTestCommand(ByVal cmd As Integer, ByVal kind As Integer, ByVal data As Integer, ByVal data2 As Integer, ByVal caption As String) As Boolean
        Throw New NotImplementedException() ' TODO(adj)
    End Function
    Public Function SendTestCommandClear(ByVal caption As String) As Boolean
        Throw New NotImplementedException() ' TODO(adj)
    End Function
    Public Sub dbTableConvert(ByVal t As DataTable, ByVal keyCol As String, ByVal keyVal As String, ByVal valCol As String, ByVal newVal As String)
        Throw New NotImplementedException() ' TODO(adj)
    End Sub
    Public Sub SetInitParaByPilc(ByVal pilc As TPilc)
        Throw New NotImplementedException() ' TODO(adj)
    End Sub
    Public Function SetAdjButton() As Boolean
        Throw New NotImplementedException() ' TODO(adj)
    End Function
    Public Sub SetTestButton()
        Throw New NotImplementedException() ' TODO(adj)
    End Sub
    Public Sub SetPicturePos(ByVal idx As Integer, ByVal pics() As PictureBox)
        Throw New NotImplementedException() ' TODO(adj)
    End Sub

#End Region

#Region "Test tab (issue: test tab)"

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
    Public Sub SendTestCVStart(ByVal cmd As Integer, ByVal kind As Integer, ByVal level As Integer, ByVal p4 As Integer, ByVal tcAdr As UShort, ByRef mInit As Integer, ByRef mTC As Long, ByVal caption As String, ByVal tdAdr As UShort, ByVal tdData As UShort)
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
            SendTestCommand(cmd, kind, level, p4, caption)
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
