''' <summary>
''' Walks the operator through a two-step ZERO then SPAN adjustment of one output channel on a
''' controller over Modbus, driven by row AdjIndex of m_AdjTable. Each OK click advances pIndex from
''' -1 through 0 (ZERO) and 1 (SPAN) to 2, where completion is reported and the form closes. On the
''' way it saves the controller registers it will change, sends a test command built from the row's
''' ACMD and AKIND columns with the stored zero or span value, and lets Adjust write a new value to
''' register 49503. Break, or closing before completion, clears the test command and writes the
''' saved registers back. The fields mC1R, mC2R, mAOT and mSV use 65535 to mean "not yet read",
''' which decides both whether they are captured and whether they are restored.
''' </summary>
Public Class AdjCForm

    ''' <summary>
    ''' Font loaded from My.Settings in InitializeSettings.
    ''' </summary>
    Dim m_tFont As Font
    ''' <summary>
    ''' Current step: -1 before the first OK, 0 during ZERO, 1 during SPAN, and above 1 once the
    ''' final OK finishes the adjustment.
    ''' </summary>
    Dim pIndex As Integer = -1
    ''' <summary>
    ''' Shared outgoing Modbus buffer; each write sends only as many leading words as its count
    ''' argument, so earlier contents beyond that are ignored.
    ''' </summary>
    Dim sendWordData(DATA_ARRAY_MAX) As UInt16
    ''' <summary>
    ''' Shared incoming Modbus buffer; only the first words named by the last read's count are
    ''' meaningful, and each read overwrites them.
    ''' </summary>
    Dim ReadWordData(DATA_ARRAY_MAX) As UInt16

    <System.Security.Permissions.UIPermission(System.Security.Permissions.SecurityAction.Demand, Window:=System.Security.Permissions.UIPermissionWindow.AllWindows)> _
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim result As Boolean
        If ((keyData And System.Windows.Forms.Keys.KeyCode) = System.Windows.Forms.Keys.Enter) Then
            If ((keyData And (System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt)) = System.Windows.Forms.Keys.None) Then
                ' Moves focus forward for plain Enter and backward for Shift+Enter, because the
                ' argument is True only when Shift is not held.
                Me.ProcessTabKey(((keyData And System.Windows.Forms.Keys.Shift) <> System.Windows.Forms.Keys.Shift))
                result = True
            Else
                result = MyBase.ProcessDialogKey(keyData)
            End If
        Else
            result = MyBase.ProcessDialogKey(keyData)
        End If
        Return result
    End Function
    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        ' Settings are loaded before fonts are applied so control styling happens after the
        ' designer has created the controls.
        InitializeSettings()
        ResetControlValues()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    ''' <summary>
    ''' Sets the form icon and gives the form and every label, spin box and button the same font,
    ''' m_newFont.
    ''' </summary>
    Private Sub ResetControlValues()
        Icon = My.Resources.PXFLoader

        Me.Font = m_newFont

        LblStep1.Font = m_newFont
        LblStep1Msg.Font = m_newFont
        LblZERO.Font = m_newFont
        LblStep1Init.Font = m_newFont
        NUpDownStep1.Font = m_newFont

        LblStep2.Font = m_newFont
        LblStep2Msg.Font = m_newFont
        LblSPAN.Font = m_newFont
        LblStep2Init.Font = m_newFont
        NUpDownStep2.Font = m_newFont

        BtnStart.Font = m_newFont
        Ok_Button.Font = m_newFont
        Break_Button.Font = m_newFont
        TitLabel.Font = m_newFont

    End Sub
    Private Sub InitializeSettings()
        ' These next lines use the generated settings properties as documented at
        ' at http://msdn2.microsoft.com/en-us/library/8eyb47k0(vs.80).aspx
        m_tFont = My.Settings.Font
    End Sub

    ''' <summary>
    ''' Builds both step instructions from the current m_AdjTable row and resets the saved-register
    ''' sentinels so a fresh adjustment captures new originals.
    ''' </summary>
    Private Sub AdjCForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim tmpMsg As String
        Dim tmpColumn As String
        ' Adjust stays disabled until the first OK click has read the current values and started
        ' the test command.
        BtnStart.Enabled = False
        Me.Text = m_AdjTable.Rows(AdjIndex).Item("ATITLE") + " adjustment"
        TitLabel.Text = Me.Text

        tmpMsg = m_AdjTable.Rows(AdjIndex).Item("ATITLE") + " ZERO adjustment." + vbCrLf
        ' Model 4 takes the message columns ending in 1, every other model those ending in 2; the
        ' same choice is repeated for the SPAN text.
        If g_Pilc.m_Model = 4 Then
            tmpColumn = "AMSG11"
        Else
            tmpColumn = "AMSG12"
        End If
        ' The same column value fills both blanks, so the meter type and the terminal name come
        ' from one cell.
        tmpMsg = tmpMsg + "Connect " + m_AdjTable.Rows(AdjIndex).Item(tmpColumn) + " meter to " + m_AdjTable.Rows(AdjIndex).Item(tmpColumn) + "  output terminal," + vbCrLf
        If g_Pilc.m_Model = 4 Then
            tmpColumn = "AMSG21"
        Else
            tmpColumn = "AMSG22"
        End If
        tmpMsg = tmpMsg + m_AdjTable.Rows(AdjIndex).Item(tmpColumn) + " as load. " + vbCrLf
        tmpMsg = tmpMsg + "Then press[OK] and [Adjust]. " + vbCrLf
        tmpMsg = tmpMsg + "If there are some error,change ""ZERO value"" using" + vbCrLf
        tmpMsg = tmpMsg + "[up] and/or [down]key and/or write parameter to Box directly" + vbCrLf
        tmpMsg = tmpMsg + "and press [Adjust]. Then output changes. " + vbCrLf
        tmpMsg = tmpMsg + "If output is OK, press[OK]." + vbCrLf
        tmpMsg = tmpMsg + m_AdjTable.Rows(AdjIndex).Item("AMSG31")
        LblStep1Msg.Text = tmpMsg

        tmpMsg = m_AdjTable.Rows(AdjIndex).Item("ATITLE") + " SPAN adjustment." + vbCrLf
        If g_Pilc.m_Model = 4 Then
            tmpColumn = "AMSG11"
        Else
            tmpColumn = "AMSG12"
        End If
        tmpMsg = tmpMsg + "Connect " + m_AdjTable.Rows(AdjIndex).Item(tmpColumn) + " meter to " + m_AdjTable.Rows(AdjIndex).Item(tmpColumn) + "  output terminal," + vbCrLf
        If g_Pilc.m_Model = 4 Then
            tmpColumn = "AMSG21"
        Else
            tmpColumn = "AMSG22"
        End If
        tmpMsg = tmpMsg + m_AdjTable.Rows(AdjIndex).Item(tmpColumn) + " as load. Then press[Adjust]. " + vbCrLf
        tmpMsg = tmpMsg + "If there are some error,change ""SPAN value"" using" + vbCrLf
        tmpMsg = tmpMsg + "[up] and/or [down]key and/or write parameter to Box directly" + vbCrLf
        tmpMsg = tmpMsg + "and press [Adjust]. Then output changes. " + vbCrLf
        tmpMsg = tmpMsg + "If output is OK, press[Break]. Finally, press[FIX]." + vbCrLf
        tmpMsg = tmpMsg + m_AdjTable.Rows(AdjIndex).Item("AMSG32")
        LblStep2Msg.Text = tmpMsg

        ' Wheat marks an inactive step; Ok_Button_Click turns the active step's box blue.
        PictureBox1.BackColor = Color.Wheat
        PictureBox2.BackColor = Color.Wheat
        Me.ActiveControl = Ok_Button

        ' 65535 marks each saved register as not yet read; Ok_Button_Click reads a register only
        ' while it still holds this value, and Break_Button_Click restores only values that differ
        ' from it.
        mC1R = 65535
        mC2R = 65535
        mAOT = 65535
        mSV = 65535
        ' Set to 32 here and again when the form closes.
        mTimerMaximum = 32
    End Sub

    ''' <summary>
    ''' Writes the value from the active step's spin box to register 49503 on unit 1, so the
    ''' operator can try values repeatedly before pressing OK or Break.
    ''' </summary>
    Private Sub BtnStart_Click(sender As System.Object, e As System.EventArgs) Handles BtnStart.Click
        Dim m_WForm As WaitingForm = Nothing
        Try
            Dim tmpResult As Boolean
            m_WForm = New WaitingForm()
            m_WForm.Show()
            ' pIndex 0 means ZERO, so the step 1 box is used; any other value, normally 1, uses
            ' the step 2 box.
            If pIndex = 0 Then
                ' The Decimal spin value is narrowed to UInt16; a value outside 0 to 65535 raises
                ' an exception that the Catch reports through MessageOutPut.
                sendWordData(0) = NUpDownStep1.Value
            Else
                sendWordData(0) = NUpDownStep2.Value
            End If
            tmpResult = WriteModBusValue(1, 49503, 1, sendWordData)

            If tmpResult = False Then
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", MsgBoxStyle.Information, Me.Text)

            End If
            m_WForm.Close()
        Catch ex As Exception
            If m_WForm IsNot Nothing Then m_WForm.Close()
            Call MessageOutPut(m_AdjMainForm.CommunicationResult, Me.Text, ex.Message, 3)
        End Try
    End Sub

    ''' <summary>
    ''' Advances one step per click: reads and saves originals on the first pass, sends the test
    ''' command for ZERO or SPAN, and on the third click clears the test command and closes.
    ''' </summary>
    Private Sub Ok_Button_Click(sender As System.Object, e As System.EventArgs) Handles Ok_Button.Click

        Dim tmpAddr As UInt16
        Dim m_WForm As WaitingForm = Nothing
        Try
            ' Cleared so that closing the form from here on triggers the restore in
            ' AdjCForm_FormClosed, unless a later branch sets it again.
            mCloseFlag = False
            pIndex = pIndex + 1
            BtnStart.Enabled = True
            If pIndex <= 0 Then
                PictureBox1.BackColor = Color.Blue
                PictureBox2.BackColor = Color.Wheat
            Else
                PictureBox1.BackColor = Color.Wheat
                PictureBox2.BackColor = Color.Blue
            End If

            Dim tmpResult As Boolean
            Dim tmpCmd, tmpKind, tmpData As UInt16
            m_WForm = New WaitingForm()
            m_WForm.Show()

            ' Both originals are read in one two-word read only once per form load, so later
            ' clicks keep the first captured values for Break to restore.
            If mC1R = 65535 And mC2R = 65535 Then
                tmpResult = ReadModBusValue(1, mCR_ADR, 2, ReadWordData)
                If tmpResult = False Then
                    m_WForm.Close()
                    MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.Terminate adjustment.  Stop the program and confirm the communication connection.", MsgBoxStyle.Information, Me.Text)

                    Exit Sub
                End If

                mC1R = ReadWordData(0)
                mC2R = ReadWordData(1)
                ' Even AdjIndex values write 5 and odd ones write 3; with the address choice
                ' below, AdjIndex 3 writes 3 to mCR_ADR + 1 and AdjIndex 0 writes 5 to mCR_ADR.
                ' Any other AdjIndex leaves sendWordData(0) unchanged and tmpAddr at zero.
                Select Case AdjIndex
                    Case 0, 2, 4
                        sendWordData(0) = 5
                    Case 1, 3, 5
                        sendWordData(0) = 3
                End Select
                Select Case AdjIndex
                    Case 0, 1
                        tmpAddr = mCR_ADR
                    Case 2, 3, 4, 5
                        tmpAddr = mCR_ADR + 1
                End Select
                tmpResult = WriteModBusValue(1, tmpAddr, 1, sendWordData)
                If tmpResult = False Then
                    m_WForm.Close()
                    MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.Terminate adjustment.  Stop the program and confirm the communication connection.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If

            ''''turn off AOT''''''
            If AdjIndex = 4 Or AdjIndex = 5 Then
                If mSV = 65535 Then
                    tmpResult = ReadModBusValue(1, mSV_ADR, 1, ReadWordData)
                    If tmpResult = False Then
                        m_WForm.Close()
                        MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.Terminate adjustment.  Stop the program and confirm the communication connection.", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                    mSV = ReadWordData(0)
                End If

                If mAOT = 65535 Then
                    tmpResult = ReadModBusValue(1, mAOT_ADR, 1, ReadWordData)
                    If tmpResult = False Then
                        m_WForm.Close()
                        MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.Terminate adjustment.  Stop the program and confirm the communication connection.", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                    mAOT = ReadWordData(0)
                End If
                sendWordData(0) = 1
                tmpResult = WriteModBusValue(1, mAOT_ADR, 1, sendWordData)
                If tmpResult = False Then
                    m_WForm.Close()
                    MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.Terminate adjustment.  Stop the program and confirm the communication connection.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If

            ' Clears any earlier test command before a new one is sent or the adjustment finishes.
            tmpResult = SendTestCommandClear(Me.Text)
            If tmpResult = False Then
                m_WForm.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", MsgBoxStyle.Information, Me.Text)
                ' Closing here with mCloseFlag still False makes AdjCForm_FormClosed run the Break
                ' restore.
                If pIndex > 1 Then Me.Close()
                Exit Sub
            End If

            ' The third OK click (pIndex 2) ends the adjustment; mCloseFlag is set first so
            ' closing does not restore the originals.
            If pIndex > 1 Then
                m_WForm.Close()
                MessageBox.Show("" + m_AdjTable.Rows(AdjIndex).Item("ATITLE") + " adjustment completed.", Me.Text, MessageBoxButtons.OK)
                mCloseFlag = True
                Me.Close()
                Exit Sub
            End If
            tmpAddr = m_AdjTable.Rows(AdjIndex).Item("AZADR")

            ' Reads two words at the row's AZADR: word 0 is shown for ZERO and word 1 for SPAN.
            tmpResult = ReadModBusValue(1, tmpAddr, 2, ReadWordData)
            If tmpResult = False Then
                m_WForm.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.Terminate adjustment.  Stop the program and confirm the communication connection.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            SleepWait(300)
            If pIndex <= 0 Then
                LblStep1Init.Text = ReadWordData(0).ToString
                ' Setting Value outside the spin box's range throws, which the Catch reports.
                NUpDownStep1.Value = ReadWordData(0)
            Else
                LblStep2Init.Text = ReadWordData(1).ToString
                NUpDownStep2.Value = ReadWordData(1)
            End If

            tmpCmd = ChgDBItemToUShort(m_AdjTable.Rows(AdjIndex).Item("ACMD"))
            If pIndex = 0 Then
                tmpKind = ChgDBItemToUShort(m_AdjTable.Rows(AdjIndex).Item("AKIND1"))
            Else
                tmpKind = ChgDBItemToUShort(m_AdjTable.Rows(AdjIndex).Item("AKIND2"))
            End If
            ' pIndex selects the matching word, so ZERO sends word 0 and SPAN sends word 1 as the
            ' test data.
            tmpData = ReadWordData(pIndex)

            tmpResult = SendTestCommand(tmpCmd, tmpKind, tmpData, 0, Me.Text)
            If tmpResult = False Then
                m_WForm.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.Terminate adjustment.  Stop the program and confirm the communication connection.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ''''turn on AOT''''''
            If AdjIndex = 4 Or AdjIndex = 5 Then
                ' Rows 4 and 5 write 0 to SV during ZERO and 10000 during SPAN.
                sendWordData(0) = 0
                If pIndex >= 1 Then sendWordData(0) = 10000
                tmpResult = WriteModBusValue(1, mSV_ADR, 1, sendWordData)
                If tmpResult = False Then
                    ' This failure shows the message but does not leave, so the waiting form is
                    ' still closed below.
                    MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", MsgBoxStyle.Information, Me.Text)
                End If
            End If
            m_WForm.Close()

        Catch ex As Exception
            If m_WForm IsNot Nothing Then m_WForm.Close()
            Call MessageOutPut(m_AdjMainForm.CommunicationResult, Me.Text, ex.Message, 3)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the test command, writes back every saved register that was read, and closes the
    ''' form; also called from AdjCForm_FormClosed when the adjustment was not finished.
    ''' </summary>
    Private Sub Break_Button_Click(sender As System.Object, e As System.EventArgs) Handles Break_Button.Click
        Dim m_WForm As WaitingForm = Nothing
        Try
            ' Set first so the Me.Close below does not make AdjCForm_FormClosed call this handler
            ' a second time.
            mCloseFlag = True
            Dim tmpResult As Boolean
            m_WForm = New WaitingForm()
            m_WForm.Show()
            tmpResult = SendTestCommandClear(Me.Text)
            If tmpResult = False Then
                m_WForm.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If


            ' Either saved value differing from 65535 means the two-word read ran, so both words
            ' are written back together.
            If mC1R <> 65535 Or mC2R <> 65535 Then
                sendWordData(0) = mC1R
                sendWordData(1) = mC2R
                tmpResult = WriteModBusValue(1, mCR_ADR, 2, sendWordData)
                If tmpResult = False Then
                    m_WForm.Close()
                    MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If
            If AdjIndex = 4 Or AdjIndex = 5 Then
                ' AOT and SV are restored separately because each is read only when first needed.
                If mAOT <> 65535 Then
                    sendWordData(0) = mAOT
                    tmpResult = WriteModBusValue(1, mAOT_ADR, 1, sendWordData)
                    If tmpResult = False Then
                        m_WForm.Close()
                        MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                End If

                If mSV <> 65535 Then
                    sendWordData(0) = mSV
                    tmpResult = WriteModBusValue(1, mSV_ADR, 1, sendWordData)
                    If tmpResult = False Then
                        m_WForm.Close()
                        MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                End If
            End If
            m_WForm.Close()
            Me.Close()
        Catch ex As Exception
            If m_WForm IsNot Nothing Then m_WForm.Close()
            Call MessageOutPut(m_AdjMainForm.CommunicationResult, Me.Text, ex.Message, 3)
        End Try
    End Sub

    ''' <summary>
    ''' When the form closes without completion or Break, runs the Break restore so the controller
    ''' gets its original values back; any exception is discarded so closing continues.
    ''' </summary>
    Private Sub AdjCForm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            If mCloseFlag = False Then
                Call Break_Button_Click(sender, e)
            End If
            mTimerMaximum = 32
        Catch ex As Exception

        End Try

    End Sub
End Class
