' Runs one controller digital-output test over a grid of up to 8 patterns by 3 Do channels, where
' each cell index is (Do - 1) * 8 + pattern. Load reads the test row and the eight m_DoTable rows
' into mParm and the expected-state arrays, then sizes the active grid from mDONum. A CHECK button
' sends its pattern's parameter to the controller, and the operator records the LED and output
' state they see with radio buttons in that cell. Judge compares those choices with the expected
' states and shows OK or NG. Closing the form, by End or otherwise, clears test mode once, guarded
' by mCloseFlag.
Partial Public Class TestDoForm
    Inherits System.Windows.Forms.Form

    Private Sub TestDoForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim mIndex As Integer
        Dim i As Integer
        Dim j As Integer
        Dim mStr As String
        Dim myCtl As Object

        ' The order of boxes inside each array, not their numbers, fixes the mapping: the first
        ' eight are Do1 patterns 0 to 7, the next eight Do2, and the last eight Do3.
        mLEDGroupBox = New GroupBox() _
            {GroupBox1, GroupBox2, GroupBox3, GroupBox4, _
            GroupBox5, GroupBox6, GroupBox7, GroupBox8, _
            GroupBox32, GroupBox31, GroupBox30, GroupBox29, _
            GroupBox28, GroupBox27, GroupBox26, GroupBox25, _
            GroupBox48, GroupBox47, GroupBox46, GroupBox45, _
            GroupBox44, GroupBox43, GroupBox42, GroupBox41}
        mOUTGroupBox = New GroupBox() _
            {GroupBox16, GroupBox15, GroupBox14, GroupBox13, _
             GroupBox12, GroupBox11, GroupBox10, GroupBox9, _
             GroupBox24, GroupBox23, GroupBox22, GroupBox21, _
             GroupBox20, GroupBox19, GroupBox18, GroupBox17, _
             GroupBox40, GroupBox39, GroupBox38, GroupBox37, _
             GroupBox36, GroupBox35, GroupBox34, GroupBox33}
        mRUTGroupBox = New GroupBox() _
            {GroupBox64, GroupBox63, GroupBox62, GroupBox61, _
             GroupBox60, GroupBox59, GroupBox58, GroupBox57, _
             GroupBox72, GroupBox71, GroupBox70, GroupBox69, _
             GroupBox68, GroupBox67, GroupBox66, GroupBox65, _
             GroupBox80, GroupBox79, GroupBox78, GroupBox77, _
             GroupBox76, GroupBox75, GroupBox74, GroupBox73}

        ' Button n + 1 sends mParm(n), so this order must match the m_DoTable row order.
        mCheckButton = New Button() _
            {Button1, Button2, Button3, Button4, _
             Button5, Button6, Button7, Button8}

        mTitGroupBox = New GroupBox() _
            {GroupBox104, GroupBox103, GroupBox102, GroupBox101, _
             GroupBox100, GroupBox99, GroupBox98, GroupBox97}

        ' The command and kind come from the test row; CHECK n sends pattern n of m_DoTable, whose
        ' LEDj/OUTj columns are the expected states (1 On/Short, 0 Off/Open) of Do j for cell
        ' (j - 1) * 8 + n - 1.
        mCMD = ChgDBItemToInt(m_TestTable.Rows(TestIndex).Item("ACMD"))
        mKind = ChgDBItemToUShort(m_TestTable.Rows(TestIndex).Item("AKIND"))
        ' There are 8 patterns and 24 cells (3 Do times 8 patterns), so indexes run 0 to 7 and 0
        ' to 23.
        ReDim mParm(7), mLEDJudge(23), mOUTJudge(23)
        For i = 0 To 7
            mParm(i) = ChgDBItemToUShort(m_DoTable.Rows(i).Item("PARM"))
            For j = 0 To 2
                ' For example, row i = 2 and column LED2 (j = 1) go to index 1 * 8 + 2 = 10, which
                ' is the cell for Do2, pattern 2.
                mLEDJudge((j * 8) + i) = ChgDBItemToInt(m_DoTable.Rows(i).Item("LED" & (j + 1)))
                mOUTJudge((j * 8) + i) = ChgDBItemToInt(m_DoTable.Rows(i).Item("OUT" & (j + 1)))
            Next
        Next

        ' Test row 15 checks Do4 to Do6 on the same grid: it renames the labels, forces kind 2,
        ' and takes the channel count from GetDoNum(11) instead of GetDoNum(9).
        If TestIndex = 15 Then
            lblDO1.Text = "Do4"
            lblDO2.Text = "Do5"
            lblDO3.Text = "Do6"
            LabelDO1.Text = "Do4"
            LabelDO2.Text = "Do5"
            LabelDO3.Text = "Do6"
            mKind = 2
            mDONum = GetDoNum(11)
        Else
            mDONum = GetDoNum(9)

        End If

        ' Result labels stay hidden until Judge fills them, so no old OK or NG is seen before the
        ' operator's input.
        For i = 0 To 7
            For j = 0 To 2
                mIndex = (j * 8) + i
                For Each myCtl In mRUTGroupBox(mIndex).Controls
                    myCtl.visible = False
                Next
            Next

        Next

        ' Pattern count grows with channel count: 1 gives 2, 2 gives 4, 3 gives 8; any other
        ' mDONum leaves mNN at its current value.
        Select Case mDONum
            Case 1
                mNN = 2
            Case 2
                mNN = 4
            Case 3
                mNN = 8
            Case Else
        End Select

        ' A cell is live only inside both limits. For example, mDONum = 2 gives mNN = 4, so
        ' patterns 0 to 3 of Do1 and Do2 are enabled, which is 8 of the 24 cells.
        For i = 0 To 7
            For j = 0 To 2
                mIndex = (j * 8) + i
                If i < mNN And j < mDONum Then
                    mLEDGroupBox(mIndex).Enabled = True
                    mOUTGroupBox(mIndex).Enabled = True
                    mRUTGroupBox(mIndex).Enabled = True
                Else
                    mLEDGroupBox(mIndex).Enabled = False
                    mOUTGroupBox(mIndex).Enabled = False
                    mRUTGroupBox(mIndex).Enabled = False
                End If
            Next
        Next

        ' Only the first mNN CHECK buttons and pattern titles can be used, matching the live
        ' columns of the grid.
        For i = 0 To 7
            If i < mNN Then
                mCheckButton(i).Enabled = True
                mTitGroupBox(i).Enabled = True
            Else
                mCheckButton(i).Enabled = False
                mTitGroupBox(i).Enabled = False
            End If

        Next

        Me.Text = m_TestTable.Rows(TestIndex).Item("ATITLE")
        TitLabel.Text = Me.Text
        mStr = "Press ""CHECK"" and set LED display and output result." & vbCrLf
        mStr = mStr & "And press ""Judge""." & vbCrLf
        LabelMsg.Text = mStr

        mTimerMaximum = 32

    End Sub

    ''' <summary>
    ''' Sends the clear command behind a waiting dialog, and the form closes whether or not the
    ''' clear succeeds.
    ''' </summary>
    Private Sub EndBtn_Click(sender As Object, e As EventArgs) Handles BtnEnd.Click
        ' Set before Me.Close so the FormClosed handler does not start a second clear.
        mCloseFlag = True

        Dim mResult As Boolean
        Dim WaitingDlg As New WaitingForm

        WaitingDlg.Show()
        mResult = SendTestCommandClear(Me.Text)
        If mResult = False Then
            WaitingDlg.Close()
            MsgBox("Failed to reset alarm testing mode." & vbCrLf & _
                   "To reset alarm testing mode, put off the power of the controller and put it on again.", MsgBoxStyle.Information, Me.Text)
            Me.Close()
            Exit Sub
        End If
        WaitingDlg.Close()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Sends the selected pattern's parameter with the row's command and kind; a failure only shows
    ''' a message and leaves the form open for another try.
    ''' </summary>
    Private Sub BtnCheck_Click(mIndex As Integer)
        Dim mResult As Boolean
        Dim WaitingDlg As New WaitingForm

        WaitingDlg.Show()
        mResult = SendTestCommand(mCMD, mKind, mParm(mIndex), 0, Me.Text)
        If mResult = False Then
            WaitingDlg.Close()
            MsgBox("Failed to reset alarm testing mode." & vbCrLf & _
                   "To reset alarm testing mode, put off the power of the controller and put it on again.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        WaitingDlg.Close()

    End Sub

    ''' <summary>
    ''' Only live cells are revealed and judged; disabled cells keep their result labels hidden.
    ''' </summary>
    Private Sub BtnJudge_Click(sender As Object, e As EventArgs) Handles BtnJudge.Click
        Dim i As Integer
        Dim j As Integer
        Dim mIndex As Integer
        Dim myCtl As Object

        For i = 0 To 7
            For j = 0 To 2
                mIndex = (j * 8) + i
                If i < mNN And j < mDONum Then
                    For Each myCtl In mRUTGroupBox(mIndex).Controls
                        myCtl.visible = True
                    Next
                    Call setJudge(mIndex)
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Reads the operator's LED and output choices for cell m, then writes the verdicts into that
    ''' cell's result controls.
    ''' </summary>
    Private Sub setJudge(ByVal m As Integer)
        Dim mv1, mv2 As Integer

        Call getOption(m, mv1, mv2)
        Call setOption(m, mv1, mv2)

    End Sub

    ''' <summary>
    ''' Each value is -1 when no matching radio button is checked, so an unanswered cell is NG
    ''' whenever its expected value is 0 or 1.
    ''' </summary>
    Private Sub getOption(ByVal m As Integer, ByRef mv1 As Integer, ByRef mv2 As Integer)
        Dim LedCtrl As Object
        Dim OutCtrl As Object

        mv1 = -1
        For Each LedCtrl In mLEDGroupBox(m).Controls
            ' Matching is by substring of the caption, so the captions must keep the words On,
            ' Off, Short and Open.
            If LedCtrl.Text.contains("On") And LedCtrl.checked = True Then
                mv1 = 1
            ElseIf LedCtrl.Text.contains("Off") And LedCtrl.checked = True Then
                mv1 = 0
            End If
        Next

        mv2 = -1
        For Each OutCtrl In mOUTGroupBox(m).Controls
            If OutCtrl.Text.contains("Short") And OutCtrl.checked = True Then
                mv2 = 1
            ElseIf OutCtrl.Text.contains("Open") And OutCtrl.checked = True Then
                mv2 = 0
            End If
        Next

    End Sub

    ''' <summary>
    ''' Result controls that have a Tag show the LED verdict, and untagged ones show the output
    ''' verdict. For example, mLEDJudge(m) = 1 with On checked gives mv1 = 1, which shows a blue OK.
    ''' </summary>
    Private Sub setOption(ByVal m As Integer, ByRef mv1 As Integer, ByRef mv2 As Integer)

        For Each RutCtrl As Object In mRUTGroupBox(m).Controls
            If IsNothing(RutCtrl.Tag) = False Then
                If mLEDJudge(m) = mv1 Then
                    RutCtrl.Text = "OK"
                    RutCtrl.ForeColor = Color.Blue
                Else
                    RutCtrl.Text = "NG"
                    RutCtrl.ForeColor = Color.Red
                End If
            Else
                If mOUTJudge(m) = mv2 Then
                    RutCtrl.Text = "OK"
                    RutCtrl.ForeColor = Color.Blue
                Else
                    RutCtrl.Text = "NG"
                    RutCtrl.ForeColor = Color.Red
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Buttons 1 to 8 map to pattern indexes 0 to 7 in mParm.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        BtnCheck_Click(0)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        BtnCheck_Click(1)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        BtnCheck_Click(2)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        BtnCheck_Click(3)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        BtnCheck_Click(4)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        BtnCheck_Click(5)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        BtnCheck_Click(6)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        BtnCheck_Click(7)
    End Sub

    ''' <summary>
    ''' Closing by any route other than End still runs the clear sequence through EndBtn_Click, and
    ''' exceptions from it are ignored so the close completes.
    ''' </summary>
    Private Sub TestDoForm_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

            If mCloseFlag = False Then
                EndBtn_Click(sender, e)
            End If

            mTimerMaximum = 32

        Catch ex As Exception
        End Try
    End Sub

End Class
