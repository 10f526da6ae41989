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
    ' TODO(test): everything in this region is a signature placeholder to be written for real.

    Public TestIndex As Integer
    Public ReadOnly BGCOLOR_INP As Color = Color.White ' TODO(test)

    Public Sub TestRSO12Click(ByVal n As Integer)
        Throw New NotImplementedException() ' TODO(test)
    End Sub
    Public Sub TestCO12Click(ByVal n As Integer)
        Throw New NotImplementedException() ' TODO(test)
    End Sub
    Public Sub TestRSVClick(ByVal n As Integer)
        Throw New NotImplementedException() ' TODO(test)
    End Sub
    Public Sub TestPFBCTClick(ByVal n As Integer)
        Throw New NotImplementedException() ' TODO(test)
    End Sub
    Public Sub TestDIClick(ByVal n As Integer)
        Throw New NotImplementedException() ' TODO(test)
    End Sub
    Public Sub TestDOClick(ByVal n As Integer)
        Throw New NotImplementedException() ' TODO(test)
    End Sub
    Public Sub SendTestCVStart(ByVal cmd As Integer, ByVal kind As Integer, ByVal level As Integer, ByVal p4 As Integer, ByVal tcAdr As UShort, ByRef mInit As Integer, ByRef mTC As Long, ByVal caption As String, ByVal tdAdr As UShort, ByVal tdData As UShort)
        Throw New NotImplementedException() ' TODO(test)
    End Sub
    Public Sub SendTestCVEnd(ByVal tcAdr As UShort, ByVal mInit As Integer, ByVal mTC As Long, ByVal caption As String)
        Throw New NotImplementedException() ' TODO(test)
    End Sub
    Public Sub SetPicBackColor(ByVal idx As Integer, ByVal pics() As PictureBox)
        Throw New NotImplementedException() ' TODO(test)
    End Sub
    Public Function GetDoNum(ByVal pilcPos As Integer) As Integer
        Throw New NotImplementedException() ' TODO(test)
    End Function

#End Region

End Module
