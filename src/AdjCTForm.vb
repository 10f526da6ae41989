''' <summary>
''' Runs a two-step ZERO then SPAN adjustment of one controller input over Modbus, driven by
''' repeated OK presses. After the first press, each press sends the clear test command, writes the
''' step's code to register 49502 and 1 to 49501, then waits on 49501 through WaitCMDEnd. pIndex
''' holds the current step and drives both the code sent and where SetPicturePos puts the marker
''' among the two picture boxes. The overridable AdjustTexts and StepCodes supply the input name,
''' instructions and codes. Cancelling, or closing before the end, sends the clear command, and
''' mCloseFlag keeps it from being sent twice.
''' </summary>
Public Class AdjCTForm
    Inherits Form

#Region " Detect keypress target "
    ' following function is introduced in order that this form handles
    ' Keypress Event whichever control is focused.
    <System.Security.Permissions.UIPermission(System.Security.Permissions.SecurityAction.Demand, Window:=System.Security.Permissions.UIPermissionWindow.AllWindows)> _
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter without Alt or Ctrl acts like Tab, whichever control has focus: plain Enter moves
        ' focus forward, Shift+Enter moves it back, and True marks the key as handled. Every other
        ' key goes to the base handling.
        Dim alt As Boolean
        Dim ctrl As Boolean
        Dim shift As Boolean
        ' Masking with Keys.KeyCode strips the modifier bits, so Shift+Enter still matches here.
        If (keyData And Keys.KeyCode) = Keys.Enter Then
            alt = (keyData And Keys.Alt) <> 0
            ctrl = (keyData And Keys.Control) <> 0
            shift = (keyData And Keys.Shift) <> 0
            If Not alt AndAlso Not ctrl Then
                Me.ProcessTabKey(Not shift)
                Return True
            End If
        End If


        Return MyBase.ProcessDialogKey(keyData)

    End Function
#End Region

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitializeSettings()
        ' Runs after InitializeSettings, so the font setting is read before any font is applied.
        ResetControlValues()
    End Sub

    Private Sub ResetControlValues()
        ' Gives the form, every label and both buttons the same m_newFont.
        Me.Icon = My.Resources.PXFLoader
        Me.Font = m_newFont
        Me.LblStep1.Font = m_newFont
        Me.LblStep1Msg.Font = m_newFont
        Me.LblStep2.Font = m_newFont
        Me.LblStep2Msg.Font = m_newFont
        Me.Ok_Button.Font = m_newFont
        Me.Break_Button.Font = m_newFont
        Me.TitLabel.Font = m_newFont
    End Sub
    Private Sub InitializeSettings()
        m_tFont = My.Settings.Font
    End Sub


    Private m_tFont As System.Drawing.Font
    ''' <summary>
    ''' Starts at -1, before the first OK press. Value 0 is the ZERO step and 1 is the SPAN step,
    ''' and it indexes both StepCodes and the marker position.
    ''' </summary>
    Private pIndex As Integer = -1
    ''' <summary>
    ''' Only element 0 is filled before each WriteModBusValue call, which writes one word.
    ''' </summary>
    Private sendWordData(DATA_ARRAY_MAX) As UInt16
    Private ReadWordData(DATA_ARRAY_MAX) As UInt16
    ''' <summary>
    ''' The two step markers, in step order, built on load.
    ''' </summary>
    Private mPicture() As PictureBox

    ''' <summary>The input this form adjusts and its ZERO and SPAN instructions (AdjPFBForm gives its own).</summary>
    Protected Overridable Function AdjustTexts() As String()
        ' Element 0 is the input name, 1 the ZERO instruction and 2 the SPAN instruction. Load and
        ' the completion message read them by these positions.
        Return {"CT", "Input 3mA to measuring value input terminal and press OK.", "Input 120mA to measuring value input terminal and press OK."}
    End Function

    ''' <summary>The step codes written to 49502 for ZERO and SPAN.</summary>
    Protected Overridable Function StepCodes() As Integer()
        Return {40, 41}
    End Function

    Private Sub AdjCTForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The window and heading title come from the ATITLE column of the m_AdjTable row at
        ' AdjIndex.
        Me.Text = CStr(m_AdjTable.Rows(AdjIndex)("ATITLE") + " adjustment")
        Me.TitLabel.Text = Me.Text
        Dim strMsg As String
        Dim strIn As String
        mPicture = New PictureBox(1) {PictureBox1, PictureBox2}
        ' Model 4 reads the terminal name from column AMSG11, and any other model from AMSG12.
        If g_Pilc.m_Model = 4 Then
            strIn = "AMSG11"
        Else
            strIn = "AMSG12"
        End If
        strIn = CStr(m_AdjTable.Rows(AdjIndex)(strIn))
        Dim texts() As String = AdjustTexts()
        strMsg = texts(0) + " input ZERO adjustment." + ControlChars.CrLf
        strMsg += texts(1) + ControlChars.CrLf
        strMsg += "Input terminal " + strIn + ControlChars.CrLf
        LblStep1Msg.Text = strMsg

        strMsg = texts(0) + " input SPAN adjustment." + ControlChars.CrLf
        strMsg += texts(2) + ControlChars.CrLf
        strMsg += "Input terminal " + strIn + ControlChars.CrLf
        LblStep2Msg.Text = strMsg
        PictureBox1.BackColor = Color.Wheat
        PictureBox2.BackColor = Color.Wheat

        Me.ActiveControl = Ok_Button
        ' Stays at 320 while this form is open. FormClosed sets it back to 32.
        mTimerMaximum = 320
    End Sub

    Private Sub Ok_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok_Button.Click
        Dim res As Boolean
        Dim wrd As UInt16
        Dim mEndFlag As Boolean = False
        Dim mSendData() As Integer = StepCodes()
        Dim waitingDlg As WaitingForm = Nothing

        Try
            ' The first press only places the marker at its start and relabels the button. Nothing
            ' is sent to the controller until the next press.
            If pIndex < 0 Then
                SetPicturePos(pIndex, mPicture)
                Ok_Button.Text = "OK"
                pIndex += 1
                Return
            End If
            mEndFlag = False
            mCloseFlag = False
            ' The value 1 is written to 49501 after the step code has gone to 49502, and
            ' WaitCMDEnd then watches that same register.
            wrd = 1

            waitingDlg = New WaitingForm
            waitingDlg.Show()
            ' Each failure branch below closes the waiting dialog and returns before pIndex
            ' changes, so the next OK press retries the same step from the clear command.
            res = SendTestCommandClear(Me.Text)
            If Not res Then
                waitingDlg.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection." + _
                       "And to restore the original data of the controller, put off the main power of the controller and put it on again.", _
                        MsgBoxStyle.Information, Me.Text)
                If mEndFlag Then Me.Close()
                Return
            End If

            ' pIndex 0 sends the zero step's code (40 for CT), pIndex 1 the span step's (41).
            sendWordData(0) = CUShort(mSendData(pIndex))
            res = WriteModBusValue(1, 49502, 1, sendWordData)
            If Not res Then
                waitingDlg.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection." + _
                       "And to restore the original data of the controller, put off the main power of the controller and put it on again.", _
                        MsgBoxStyle.Information, Me.Text)
                Return
            End If

            sendWordData(0) = wrd
            res = WriteModBusValue(1, 49501, 1, sendWordData)
            If Not res Then
                waitingDlg.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection." + _
                       "And to restore the original data of the controller, put off the main power of the controller and put it on again.", _
                        MsgBoxStyle.Information, Me.Text)
                Return
            End If

            If Not WaitCMDEnd(49501) Then
                waitingDlg.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection." + _
                       "And to restore the original data of the controller, put off the main power of the controller and put it on again.", _
                        MsgBoxStyle.Information, Me.Text)
                Return
            End If
            waitingDlg.Close()
            ' Example for CT: press 2 sends 40 and moves pIndex to 1. Press 3 sends 41, pIndex
            ' becomes 2 and is clamped to 1, so the marker stays on the last box and mEndFlag
            ' finishes the adjustment.
            pIndex += 1
            If pIndex > 1 Then
                pIndex = 1
                mEndFlag = True
            End If
            SetPicturePos(pIndex, mPicture)

            If mEndFlag Then
                MessageBox.Show(AdjustTexts()(0) + " adjustment completed.", Me.Text, MessageBoxButtons.OK)
                ' Set before Close so FormClosed does not send the clear command a second time.
                mCloseFlag = True
                Me.Close()
            End If
        Catch ex As Exception
            ' Any exception from the Modbus calls closes the dialog and is reported through
            ' MessageOutPut. pIndex stays where it was.
            If waitingDlg IsNot Nothing Then waitingDlg.Close()
            MessageOutPut(m_AdjMainForm.CommunicationResult, Me.Text, ex.Message, 3)
        End Try
    End Sub

    Private Sub Break_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Break_Button.Click
        Dim waitingDlg As WaitingForm = Nothing
        Try
            'sending resetting from here.
            mCloseFlag = True
            Dim res As Boolean

            waitingDlg = New WaitingForm
            waitingDlg.Show()
            res = SendTestCommandClear(Me.Text)
            If Not res Then
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection." + _
                       "And to restore the original data of the controller, put off the main power of the controller and put it on again.", _
                        MsgBoxStyle.Information, Me.Text)
            End If
            ' The form closes whether or not the clear command succeeded.
            waitingDlg.Close()
            Me.Close()
        Catch ex As Exception
            If waitingDlg IsNot Nothing Then waitingDlg.Close()
            MessageOutPut(m_AdjMainForm.CommunicationResult, Me.Text, ex.Message, 3)
        End Try
    End Sub

    Private Sub AdjCTForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' When the form closes before completion and without Cancel, mCloseFlag is still
            ' False, so the Cancel path runs to send the clear command.
            If Not mCloseFlag Then
                Break_Button_Click(sender, e)
            End If
            ' Exceptions from this cleanup are discarded, so they do not interrupt the close.
            mTimerMaximum = 32
        Catch ex As Exception

        End Try
    End Sub
End Class
