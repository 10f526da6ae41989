' Runs a three-step output check for the row of m_TestTable selected by TestIndex. On load it
' fills captions and a help message from the row's title and unit columns. Each of the three step
' buttons calls TestBtnClick with 1, 2 or 3, which reads the row's command, kind and address
' columns and passes them with a step index to SendTestCVStart. The user types the measured
' values, and the Judge button parses them and compares each with its 0%, 50% or 100% target
' within the row's tolerance. Ending, whether by button or by closing the window, calls
' SendTestCVEnd, and mCloseFlag keeps the close handler from repeating it.
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Security.Permissions
Public Class TestCVForm
    Dim m_tFont As Font
    Dim pIndex As Int32 = -1
    Dim sendWordData(DATA_ARRAY_MAX) As UInt16
    Dim ReadWordData(DATA_ARRAY_MAX) As UInt16
    Dim mPicture() As PictureBox, mEditBox() As TextBox
    ''' <summary>
    ''' mInit and mTC start at -1 and are handed, with the form caption, to both SendTestCVStart and
    ''' SendTestCVEnd.
    ''' </summary>
    Dim mInit As Int32 = -1
    Dim mTC As Int64 = -1

    <UIPermission(SecurityAction.Demand, Window:=UIPermissionWindow.AllWindows)> _
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' Enter without Ctrl or Alt moves focus like Tab, and Shift+Enter moves backward, so
        ' values can be typed box to box; all other keys keep default handling.
        If (keyData And Keys.KeyCode) = Keys.Return AndAlso _
            (keyData And (Keys.Control Or Keys.Alt)) = 0 Then
            ProcessTabKey((keyData And Keys.Shift) <> Keys.Shift)
            Return True
        Else
            Return MyBase.ProcessDialogKey(keyData)
        End If
    End Function

    ''' <summary>
    ''' InitializeComponent must run first, because ResetControlValues sets fonts on the
    ''' designer-created controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Added 2014/11/09 For Release Version
        InitializeSettings()
        ResetControlValues()
    End Sub

    Private Sub ResetControlValues()
        ' Each control is listed by hand, so a control added to the form keeps its designer font
        ' unless a line is added here.
        Me.Icon = My.Resources.PXFLoader
        Me.Font = Others.m_newFont
        L1.Font = Others.m_newFont
        L2.Font = Others.m_newFont
        L3.Font = Others.m_newFont
        L4.Font = Others.m_newFont
        L5.Font = Others.m_newFont
        L6.Font = Others.m_newFont
        Label8.Font = Others.m_newFont
        Label9.Font = Others.m_newFont
        Label10.Font = Others.m_newFont
        GroupBox0.Font = Others.m_newFont
        GroupBox50.Font = Others.m_newFont
        GroupBox100.Font = Others.m_newFont
        O0.Font = Others.m_newFont
        O50.Font = Others.m_newFont
        O100.Font = Others.m_newFont
        U0.Font = Others.m_newFont
        U50.Font = Others.m_newFont
        U100.Font = Others.m_newFont
        J0.Font = Others.m_newFont
        J50.Font = Others.m_newFont
        J100.Font = Others.m_newFont
        Btn0.Font = Others.m_newFont
        Btn50.Font = Others.m_newFont
        Btn100.Font = Others.m_newFont
        BtnEnd.Font = Others.m_newFont
        BtnJudge.Font = Others.m_newFont
        LabelMsg.Font = Others.m_newFont
        TitLabel.Font = Others.m_newFont
    End Sub

    ' Added 2014/11/09 For Release Version
    Private Sub InitializeSettings()
        m_tFont = My.Settings.Font
    End Sub

    Private Sub TestCVForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mHelpMsg As String
        Dim mTitle, mUnit As String

        ' TestIndex must name an existing row; the ATITLE column becomes both the window caption
        ' and the title label.
        Me.Text = m_TestTable.Rows(TestIndex).Item("ATITLE")
        TitLabel.Text = Me.Text

        ' The array order matters: TestBtnClick uses mIndex - 1 to pick the picture and the entry
        ' box, so button 1 maps to slot 0.
        mPicture = New PictureBox() {PictureBox1, PictureBox2, PictureBox3, PictureBox4}
        mEditBox = New TextBox() {O0, O50, O100}

        mTitle = Others.ChgDBItemToString(m_TestTable.Rows(TestIndex).Item("TITEM"))
        mUnit = Others.ChgDBItemToString(m_TestTable.Rows(TestIndex).Item("UNIT"))

        mHelpMsg = "Press ""OUT%"",measure the " & mTitle
        mHelpMsg = mHelpMsg & " output and write the " & mTitle & " [" & mUnit & "]"
        mHelpMsg = mHelpMsg & " to " & mTitle
        mHelpMsg = mHelpMsg & " box." & vbCrLf
        mHelpMsg = mHelpMsg & "When you finish all three output check,press ""Judge""." & vbCrLf
        LabelMsg.Text = mHelpMsg

        GroupBox0.Text = mTitle : GroupBox50.Text = mTitle : GroupBox100.Text = mTitle
        U0.Text = mUnit : U50.Text = mUnit : U100.Text = mUnit

        SetPicBackColor(-1, mPicture)
        ' These four values are reset to &HFFFF each time the form loads, before any step runs.
        mC1R = &HFFFF : mC2R = &HFFFF : mAOT = &HFFFF : mSV = &HFFFF
        J0.BackColor = BGCOLOR_INP : J50.BackColor = BGCOLOR_INP : J100.BackColor = BGCOLOR_INP
        Me.ActiveControl = Btn0
        mTimerMaximum = 32
    End Sub

    Private Sub Btn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn0.Click
        TestBtnClick(1)
    End Sub

    Private Sub EndBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEnd.Click
        Dim wtAds As UInt16
        ' The flag is set before Close, so the FormClosed handler sees it and does not call this
        ' method a second time.
        mCloseFlag = True
        wtAds = Others.ChgDBItemToUShort(m_TestTable.Rows(TestIndex).Item("TCADR")) 'CA120515
        Call SendTestCVEnd(wtAds, mInit, mTC, Me.Text) 'CA120515
        Me.Close()
    End Sub

    Private Sub Btn50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn50.Click
        TestBtnClick(2)
    End Sub

    Private Sub Btn100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn100.Click
        TestBtnClick(3)
    End Sub

    Private Sub TestBtnClick(ByVal mIndex As Int32)
        ' mIndex is 1 to 3, giving picture slots 0 to 2; Judge uses slot 3 and Load uses -1.
        SetPicBackColor(mIndex - 1, mPicture)
        Dim wAct, wAKind As Int32
        Dim wRIndex As Int32
        Dim SH, SL As Double
        Dim wtAds, wtChADR As UInt16
        Dim mReverseRwData As UInt16
        wAct = Others.ChgDBItemToInt(m_TestTable.Rows(TestIndex).Item("ACMD"))
        wAKind = Others.ChgDBItemToInt(m_TestTable.Rows(TestIndex).Item("AKIND"))
        wtAds = Others.ChgDBItemToUShort(m_TestTable.Rows(TestIndex).Item("TCADR")) 'CA120515
        wtChADR = Others.ChgDBItemToUShort(m_TestTable.Rows(TestIndex).Item("TDADR"))
        SL = Others.ChgDBItemToDouble(m_TestTable.Rows(TestIndex).Item("SL"))
        SH = Others.ChgDBItemToDouble(m_TestTable.Rows(TestIndex).Item("SH"))

        ' Step 1 gives index 0, step 2 gives 2 and step 3 gives 4; any other value falls back to
        ' 0.
        Select Case mIndex
            Case 2
                wRIndex = 2
            Case 3
                wRIndex = 4
            Case Else
                wRIndex = 0
        End Select
        Call SendTestCVStart(wAct, wAKind, wRIndex, 0, wtAds, mInit, mTC, Me.Text, wtChADR, mReverseRwData)
        Me.ActiveControl = mEditBox(mIndex - 1)
    End Sub

    Private Sub BtnJudge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnJudge.Click
        SetPicBackColor(3, mPicture)

        Dim mSL, mSH, wACC, ValZero, ValFifty, ValHunted As Double
        mSL = Others.ChgDBItemToDouble(m_TestTable.Rows(TestIndex).Item("SL"))
        mSH = Others.ChgDBItemToDouble(m_TestTable.Rows(TestIndex).Item("SH"))
        wACC = Others.ChgDBItemToDouble(m_TestTable.Rows(TestIndex).Item("ACC"))
        ' Text that CDbl cannot parse, including an empty box, counts as 0 and is judged as a
        ' reading of 0.
        Try
            ValZero = CDbl(O0.Text)
        Catch ex As Exception
            ValZero = 0
        End Try
        Try
            ValFifty = CDbl(O50.Text)
        Catch ex As Exception
            ValFifty = 0
        End Try
        Try
            ValHunted = CDbl(O100.Text)
        Catch ex As Exception
            ValHunted = 0
        End Try

        Judge(mSL, mSH, wACC, ValZero, 0, J0)
        Judge(mSL, mSH, wACC, ValFifty, 50, J50)
        Judge(mSL, mSH, wACC, ValHunted, 100, J100)
    End Sub

    Public Sub Judge(ByVal mSL As Double, ByVal mSH As Double, _
                     ByVal mACC As Double, ByVal mValue As Double, _
                     ByVal mFlag As Int32, ByVal mLabel As Label)
        Dim mOffset, mTarget As Double
        ' For SL=4 and SH=20, the 0% target is 4, the 50% target is 16*0.5+4 = 12 and the 100%
        ' target is 20; a flag other than 50 or 100 uses SL.
        mOffset = Math.Abs(mSH - mSL)
        Select Case mFlag
            Case 50 : mTarget = mOffset * 0.5 + mSL
            Case 100 : mTarget = mSH
            Case Else : mTarget = mSL
        End Select

        ' Comparing in Decimal keeps a reading that sits exactly on the tolerance edge from
        ' failing through a tiny Double remainder; for example, 12.5 against 12 with ACC 0.5
        ' passes. Target 12 with ACC 0.5 passes anything from 11.5 to 12.5.
        If Math.Abs(CDec(mValue) - CDec(mTarget)) <= CDec(mACC) Then
            mLabel.Text = "OK" : mLabel.ForeColor = Color.Blue
        Else
            mLabel.Text = "NG" : mLabel.ForeColor = Color.Red
        End If
    End Sub

    Private Sub TestCVForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' When the window is closed by other means than the End button, this runs the same end
            ' sequence; any exception is swallowed so the close still finishes, which can skip the
            ' reset of mTimerMaximum.
            If Not mCloseFlag Then EndBtn_Click(sender, e)
            mTimerMaximum = 32
        Catch ex As Exception
        End Try
    End Sub

End Class
