''' <summary>
''' A four-step wizard dialog that walks the user through zero and span adjustment of a controller's
''' remote SV input, applying 0V, 5V, 0V and 10V in turn. The load handler builds each step's
''' instructions from a row of the adjustment table. Each later OK click clears the test command,
''' writes the step's code and a command word to the controller with WriteModBusValue, waits for
''' completion, and then moves the step indicator on. pIndex carries the current step between
''' clicks, and mCloseFlag tells FormClosed whether a close still needs the break sequence.
''' </summary>
Public Class AdjRSVForm
    Private m_tFont As Font
    ''' <summary>
    ''' Starts at -1 so the first OK click only shows the step-1 indicator and relabels the button.
    ''' Values 0 to 3 then index both CMdCodeList and mPicture.
    ''' </summary>
    Private pIndex As Integer = -1
    ''' <summary>
    ''' Only element 0 is used, as a one-word buffer for each register write.
    ''' </summary>
    Private sendWordData(DATA_ARRAY_MAX) As UShort
    Private ReadWordData(DATA_ARRAY_MAX) As UShort

    ''' <summary>
    ''' Step indicators in the same order as the four step labels and the four command codes.
    ''' </summary>
    Private mPicture() As PictureBox
    <System.Security.Permissions.UIPermission(System.Security.Permissions.SecurityAction.Demand, Window:=System.Security.Permissions.UIPermissionWindow.AllWindows)> _
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        'Checks whether the key pressed is an ENTER and checks 
        'whether it's not been pressed with CTRL or ALT, 
        If (keyData And Keys.KeyCode) = Keys.Return AndAlso (keyData And (Keys.Control Or Keys.Alt)) = 0 Then
            'If so it tabs to the next control.
            ProcessTabKey((keyData And Keys.Shift) <> Keys.Shift)
            Return True
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Public Sub New()
        '
        ' The Me.InitializeComponent call is required for the Windows Form Designer.
        '
        Me.InitializeComponent()
        '
        ' Add any initialization after the InitializeComponent() call.
        '
        InitializeSettings()
        ResetControlValues()
    End Sub
    Private Sub ResetControlValues()
        Me.Icon = My.Resources.PXFLoader
        Me.Font = m_newFont
        LblStep1.Font = m_newFont
        LblStep1Msg.Font = m_newFont
        LblStep2.Font = m_newFont
        LblStep2Msg.Font = m_newFont
        LblStep3.Font = m_newFont
        LblStep3Msg.Font = m_newFont
        LblStep4.Font = m_newFont
        LblStep4Msg.Font = m_newFont
        Ok_Button.Font = m_newFont
        Break_Button.Font = m_newFont
        TitLabel.Font = m_newFont
    End Sub
    Private Sub InitializeSettings()
        m_tFont = My.Settings.Font
    End Sub

    Private Sub AdjRSVForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim s As String, str As String
        ' AdjIndex picks the row of m_AdjTable that describes this adjustment, and its ATITLE cell
        ' titles the window.
        Me.Text = m_AdjTable.Rows(AdjIndex).Item("ATITLE") + " adjustment"

        TitLabel.Text = Me.Text

        mPicture = {PictureBox1, PictureBox2, PictureBox3, PictureBox4}

        ' The model value chooses the column (AMSG11 or AMSG12) whose cell holds the terminal
        ' name, and that name is shown in all four step messages.
        If g_Pilc.m_Model = &H4 Then
            str = "AMSG11"
        Else
            str = "AMSG12"
        End If
        str = m_AdjTable.Rows(AdjIndex).Item(str)
        s = "Remote SV input ZERO adjustment." & vbCrLf
        s += "Input 0V to measuring value input terminal and press OK." & vbCrLf
        s += "Input terminal " & str & vbCrLf
        LblStep1Msg.Text = s

        s = "Remote SV input SPAN adjustment." & vbCrLf
        s += "Input 5V to measuring value input terminal and press OK." & vbCrLf
        s += "Input terminal " & str & vbCrLf
        LblStep2Msg.Text = s

        s = "Remote SV input ZERO adjustment." & vbCrLf
        s += "Input 0V to measuring value input terminal and press OK." & vbCrLf
        s += "Input terminal " & str & vbCrLf
        LblStep3Msg.Text = s

        s = "Remote SV input SPAN adjustment." & vbCrLf
        s += "Input 10V to measuring value input terminal and press OK." & vbCrLf
        s += "Input terminal " & str & vbCrLf
        LblStep4Msg.Text = s

        ' Every indicator starts Wheat, and SetPicturePos marks progress from here.
        PictureBox1.BackColor = Color.Wheat
        PictureBox2.BackColor = Color.Wheat
        PictureBox3.BackColor = Color.Wheat
        PictureBox4.BackColor = Color.Wheat

        Me.ActiveControl = Ok_Button
        ' The load handler sets this to 220 while the dialog is open. Break sets it to 6 and
        ' FormClosed sets it to 32.
        mTimerMaximum = 220
    End Sub

    Private Sub Ok_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ok_Button.Click
        Dim iRet As Boolean
        Dim wCMd As UShort
        Dim CMdCodeList() As Integer = {30, 31, 32, 33} ' RSVZERO1,RSVSPAN1,RSVZERO2,RSVSPAN2
        Dim isEnd As Boolean
        Dim nPosMax As Integer, SubForm As WaitingForm

        Try
            ' Cleared on each click so that any close before the final step succeeds counts as a
            ' break in FormClosed.
            mCloseFlag = False
            If pIndex < 0 Then
                SetPicturePos(pIndex, mPicture)
                Ok_Button.Text = "OK"
                pIndex += 1
                Exit Sub
            End If
            isEnd = False
            nPosMax = mPicture.Length - 1
            ' With four pictures, nPosMax is 3. Clicks two to five send codes 30, 31, 32 and 33,
            ' and the fifth click, at pIndex 3, is flagged as the last step.
            If pIndex >= nPosMax Then
                pIndex = nPosMax
                isEnd = True
            End If

            wCMd = 1
            SubForm = New WaitingForm
            SubForm.Show()
            ' A failure here on the last step closes the form. mCloseFlag is False, so FormClosed
            ' then runs the break sequence.
            iRet = SendTestCommandClear(Me.Text)
            If iRet = False Then
                SubForm.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
                If isEnd Then
                    Me.Close()
                End If
                Exit Sub
            End If
            SleepWait(200)
            ' The step code is written first and the command word second, and WaitCMDEnd then
            ' waits on the second address. From here on a failure leaves pIndex unchanged, so the
            ' next OK retries the same step.
            sendWordData(0) = CMdCodeList(pIndex)
            iRet = WriteModBusValue(1, &HC15E, 1, sendWordData)
            If iRet = False Then
                SubForm.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            sendWordData(0) = wCMd
            iRet = WriteModBusValue(1, &HC15D, 1, sendWordData) ' AJST.BUD
            If iRet = False Then
                SubForm.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            iRet = WaitCMDEnd(&HC15D)
            If iRet = False Then
                SubForm.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            SubForm.Close()
            ' The step only advances after the controller reports the command ended.
            pIndex += 1
            SetPicturePos(pIndex, mPicture)
            If isEnd Then
                MessageBox.Show("RSV adjustment completed.", Me.Text, MessageBoxButtons.OK)
                ' Set before Close so that FormClosed does not run the break sequence after a
                ' successful finish.
                mCloseFlag = True
                Me.Close()
                Exit Sub
            End If
        Catch ex As System.Exception
            ' SubForm is still Nothing if the exception came before the wait form was created.
            If SubForm IsNot Nothing Then SubForm.Close()
            MessageOutPut(m_AdjMainForm.CommunicationResult, Me.Text, ex.Message, 3)
        End Try
    End Sub

    Private Sub Break_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Break_Button.Click
        Dim SubForm As WaitingForm = Nothing
        Try
            mTimerMaximum = 6
            ' Set first so that the Close below does not make FormClosed call this handler again.
            mCloseFlag = True
            Dim iRet As Boolean
            SubForm = New WaitingForm
            SubForm.Show()
            iRet = SendTestCommandClear(Me.Text)
            ' Even when clearing fails, the dialog still closes after the message.
            If iRet = False Then
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            End If
            SubForm.Close()
            Me.Close()
        Catch ex As System.Exception
            If SubForm IsNot Nothing Then SubForm.Close()
            MessageOutPut(m_AdjMainForm.CommunicationResult, Me.Text, ex.Message, 3)
        End Try
    End Sub

    Private Sub AdjRSVForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Reached when the window is closed some other way, or after a failed last step. It
            ' sends the same clear command as the Break button.
            If mCloseFlag = False Then
                Break_Button_Click(sender, e)
            End If
            ' Any exception is swallowed, so a communication error cannot block the form from
            ' closing.
            mTimerMaximum = 32
        Catch ex As System.Exception
        End Try
    End Sub

End Class
