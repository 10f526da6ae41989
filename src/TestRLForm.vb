' A dialog for manually checking one output at 0% and 100%. On load it reads the title, labels and
' settings from the current row of the test table. The 0% and 100% buttons each send a test-start
' command to the row's address, with output data 0 or 4. The operator then records the observed
' LED and contact states with radio buttons, and Judge marks each level OK or NG. The test-end
' command goes out through EndBtn_Click, whether the operator uses End or closes the window. The
' shared close flag keeps a close started by End from calling it a second time.
Imports PXFAdjLoader.Others
Imports PXFAdjLoader.AdjModule

Public Class TestRLForm
    Private m_tFont As Font
    Private pIndex As Integer = -1

    Dim sendWordData(DATA_ARRAY_MAX) As UShort
    Dim ReadWordData(DATA_ARRAY_MAX) As UShort

    Private mPicture() As PictureBox

    Dim mInit As Integer = -1
    Dim mTC As Long = -1

    <System.Security.Permissions.UIPermission(System.Security.Permissions.SecurityAction.Demand, Window:=System.Security.Permissions.UIPermissionWindow.AllWindows)> _
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter without Ctrl or Alt moves focus like Tab. Shift+Enter moves backward, because
        ' ProcessTabKey receives False when Shift is held.
        If (keyData And Keys.KeyCode) = Keys.Enter Then
            If (keyData And (Keys.Control Or Keys.Alt)) = Keys.None Then
                Me.ProcessTabKey(Not (keyData And Keys.Shift) = Keys.Shift)
                Return True
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        InitializeSettings()
        ' This must follow InitializeComponent, because ResetControlValues assigns fonts to the
        ' controls that call creates.
        ResetControlValues()
    End Sub


    ' The form variables/properties below.
    Private Sub ResetControlValues()

        '--- resources of the MainForm has reset.
        Me.Icon = My.Resources.PXFLoader

        '--- settings for my parameters.
        Me.Font = m_newFont
        L1.Font = m_newFont
        L3.Font = m_newFont
        L4.Font = m_newFont
        L6.Font = m_newFont
        Label8.Font = m_newFont
        Label10.Font = m_newFont
        grpCO0.Font = m_newFont
        grpCO100.Font = m_newFont
        grpLEDO0.Font = m_newFont
        grpLEDO100.Font = m_newFont
        rbLEDOFFO0.Font = m_newFont
        rbLEDONO0.Font = m_newFont
        rbCOPENO0.Font = m_newFont
        rbCSHORTO0.Font = m_newFont
        rbLEDOFFO100.Font = m_newFont
        rbLEDONO100.Font = m_newFont
        rbCOPENO100.Font = m_newFont
        rbCSHORTO100.Font = m_newFont
        J0.Font = m_newFont
        J100.Font = m_newFont
        Btn0.Font = m_newFont
        Btn100.Font = m_newFont
        BtnEnd.Font = m_newFont
        BtnJudge.Font = m_newFont
        LabelMsg.Font = m_newFont
        TitLabel.Font = m_newFont
    End Sub

    ' The form variables/properties below.
    Private Sub InitializeSettings()
        '--- make the settings data.
        m_tFont = My.Settings.Font
    End Sub

    Private Sub TestRLForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        Me.Text = m_TestTable.Rows(AdjModule.TestIndex).Item("ATITLE") 'Test Title
        TitLabel.Text = Me.Text
        '
        grpLEDO0.Font = m_newFont
        grpLEDO100.Font = m_newFont
        ' For test indexes 1 and 5 the contact options are relabelled as voltage ranges. The Judge
        ' logic does not change, so "<= 0.3V" is the OK choice at 0% and "10.7-13.2V" is the OK
        ' choice at 100%.
        If AdjModule.TestIndex = 1 Or AdjModule.TestIndex = 5 Then
            grpCO0.Text = "Voltage"
            grpCO100.Text = "Voltage"
            rbCOPENO0.Text = "<= 0.3V"
            rbCSHORTO0.Text = "others"
            rbCOPENO100.Text = "others"
            rbCSHORTO100.Text = "10.7-13.2V"
        End If

        ' SetPicBackColor receives this array with step -1 on load, 0 from the 0% button, 1 from
        ' the 100% button and 2 from Judge.
        mPicture = New PictureBox() {PictureBox1, PictureBox3, PictureBox4}

        Dim LBLText As String
        Dim workITEM As String
        Dim workUNIT As String
        '
        workITEM = ChgDBItemToString(m_TestTable.Rows(AdjModule.TestIndex).Item("TITEM"))
        workUNIT = ChgDBItemToString(m_TestTable.Rows(AdjModule.TestIndex).Item("UNIT"))

        '
        LBLText = "Select the output and after lapse of one cycle of calculation, set operation of LED and Contact." & vbCrLf
        LBLText = LBLText & "Set 0%, 100% and press ""Judge""." & vbCrLf

        LabelMsg.Text = LBLText

        AdjModule.SetPicBackColor(-1, mPicture)
        '
        J0.BackColor = BGCOLOR_INP
        J100.BackColor = BGCOLOR_INP

        Me.ActiveControl = Btn0

        ' mTimerMaximum is set to 32 here and set to 32 again when the form closes.
        mTimerMaximum = 32
        '
    End Sub 'TestRLForm_Load

    Private Sub Btn0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn0.Click
        '
        TestBtnClick(1)
    End Sub

    ''' <summary>
    ''' The flag is set before Close so that the FormClosed handler does not send the end command a
    ''' second time.
    ''' </summary>
    Private Sub EndBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEnd.Click
        '
        mCloseFlag = True
        '
        AdjModule.SendTestCVEnd(ChgDBItemToUShort(m_TestTable.Rows(AdjModule.TestIndex).Item("TCADR")), mInit, mTC, Me.Text)
        '
        Me.Close()
    End Sub

    Private Sub Btn100_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn100.Click
        '
        TestBtnClick(2)
    End Sub

    ''' <summary>
    ''' mIndex 1 stands for 0% and 2 for 100%. For example, Btn100 passes 2, which gives picture
    ''' step 1 and output data &amp;H4; any other value sends &amp;H0.
    ''' </summary>
    Private Sub TestBtnClick(ByVal mIndex As Integer)
        '
        AdjModule.SetPicBackColor((mIndex - 1), mPicture)
        '
        Dim mCMD As Integer = ChgDBItemToInt(m_TestTable.Rows(AdjModule.TestIndex).Item("ACMD"))
        Dim mKIND As Integer = ChgDBItemToInt(m_TestTable.Rows(AdjModule.TestIndex).Item("AKIND"))
        Dim mADDR As UShort = ChgDBItemToUShort(m_TestTable.Rows(AdjModule.TestIndex).Item("TCADR"))
        '
        Dim pDATA As Integer
        Select Case mIndex
            Case 2
                pDATA = &H4
            Case Else
                pDATA = &H0
        End Select
        '
        SendTestCVStart(mCMD, mKIND, pDATA, 0, mADDR, mInit, mTC, Me.Text, 0, 0)
        '
    End Sub

    Private Sub BtnJudge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnJudge.Click
        '
        AdjModule.SetPicBackColor(2, mPicture)
        '
        'LED
        '(0パーセント）
        '選択〇：LEDON
        'rbLEDOFFO0, rbCOPENO0
        'rbLEDONO0, rbCSHORTO0
        'rbLEDOFFO100, rbCOPENO100
        'rbLEDONO100, rbCSHORTO100
        '
        If rbLEDOFFO0.Checked And rbCOPENO0.Checked Then
            J0.Text = "OK"
            J0.ForeColor = Color.Blue
        Else
            J0.Text = "NG"
            J0.ForeColor = Color.Red
        End If
        '
        If rbLEDONO100.Checked And rbCSHORTO100.Checked Then
            J100.Text = "OK"
            J100.ForeColor = Color.Blue
        Else
            J100.Text = "NG"
            J100.ForeColor = Color.Red
        End If
    End Sub

    Private Sub TestRLForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            ' When the window is closed without the End button, the flag is still False, so
            ' EndBtn_Click runs here to send the end command. Any exception from that path is
            ' swallowed, so closing still completes.
            If Not AdjModule.mCloseFlag Then
                Call EndBtn_Click(sender, e)
            End If
            mTimerMaximum = 32
        Catch ex As Exception
        End Try
    End Sub

End Class
