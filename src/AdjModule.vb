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

End Module
