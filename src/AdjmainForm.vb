' Main adjustment window for a controller reached over a serial port: it restores saved size and
' font, localizes the menus and fills the port list, then walks the user through upload,
' specification, initialization, adjustment and test steps. Upload reads the model string, serial
' number and version through m_mainForm into g_Pilc. Specification opens SpecForm. Initialization
' writes parameters chosen from g_Pilc and the version, then turns on the adjustment and test
' buttons. Adjustment and test buttons pass a fixed index, equal to their position in AdjButtons
' or TestButtons, to shared handlers and forms. mTimerMaximum is raised during communication and
' set back to 32 afterwards, and closing the form saves the port, size and status texts to
' My.Settings.
Imports System.IO.Ports
Imports System.Windows.Forms
Imports System.Configuration
Imports System.Globalization

Public Class AdjmainForm
    ''' <summary>
    ''' Order is fixed by the load handler: 0 upload, 1 specification, 2 initialization. Handlers
    ''' enable later steps by these indices.
    ''' </summary>
    Private SpecButtons As Button()
    ''' <summary>
    ''' Shared one-word send buffer. Each write sets only element 0 before the call, so a value left
    ''' by an earlier handler stays in the other elements.
    ''' </summary>
    Private sendWordData(DATA_ARRAY_MAX) As UShort
    ''' <summary>
    ''' Holds DATA_ARRAY_MAX + 1 words, because Visual Basic array bounds are inclusive. The upload
    ''' step fills it with the version words.
    ''' </summary>
    Private ReadWordData(DATA_ARRAY_MAX) As UShort '读温度调节器的数据
    ''' <summary>
    ''' Mode passed to MessageOutPut by the catch blocks of the specification steps. With the
    ''' default 3, errors are logged, shown in the status bar and shown in a critical message box.
    ''' </summary>
    Public MessageOutNum As Integer = 3
    ''' <summary>
    ''' InitializeComponent must run first, because both setup calls below use controls it creates.
    ''' </summary>
    Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在组件初始化后添加任何初始化代码。
        InitializeSettings()
        ResetControlValues()
    End Sub

    ''' <summary>
    ''' Applies the saved My.Settings.Font to the form and to each control named here one by one. A
    ''' control added to the designer keeps its own font unless it is added to this list.
    ''' </summary>
    Private Sub ResetControlValues()
        Try
            m_newFont = My.Settings.Font
            Font = m_newFont
            MenuStrip1.Font = m_newFont
            FileToolStripMenuItem.Font = m_newFont
            ExitToolStripMenuItem.Font = m_newFont
            CommunicationToolStripMenuItem.Font = m_newFont
            cmbPortName.Font = m_newFont
            HelpToolStripMenuItem.Font = m_newFont
            HelpToolStripMenuItem2.Font = m_newFont
            StatusStrip1.Font = m_newFont
            CommunicationResult.Font = m_newFont
            '
            TabControl1.Font = m_newFont
            grbUpLoad.Font = m_newFont
            BtnSpecUpLoad.Font = m_newFont
            grbSpec.Font = m_newFont
            Specification.Font = m_newFont
            grbInit.Font = m_newFont
            BtnSpecInit.Font = m_newFont
            grbAdjOut1.Font = m_newFont
            BtnAdjO1C.Font = m_newFont
            BtnAdjO1V.Font = m_newFont
            grbAdjOut2.Font = m_newFont
            BtnAdjO2C.Font = m_newFont
            BtnAdjO2V.Font = m_newFont
            BtnAdjO2TC.Font = m_newFont
            BtnAdjO2TV.Font = m_newFont
            grbAdjInput.Font = m_newFont
            BtnAdjMultiInput.Font = m_newFont
            grbAdjOption.Font = m_newFont
            BtnAdjRSV.Font = m_newFont
            BtnAdjCT.Font = m_newFont
            BtnAdjPFB.Font = m_newFont
            grbAdjFix.Font = m_newFont
            btnAdjFix.Font = m_newFont
            grbTestO1.Font = m_newFont
            btnTestO1R.Font = m_newFont
            btnTestO1S.Font = m_newFont
            btnTestO1C.Font = m_newFont
            btnTestO1V.Font = m_newFont
            grbTestOPt.Font = m_newFont
            btnTestRSV.Font = m_newFont
            btnTestCT.Font = m_newFont
            btnTestPFB.Font = m_newFont
            grbTestDi.Font = m_newFont
            btnTestDi.Font = m_newFont
            grbTestO2.Font = m_newFont
            btnTestO2R.Font = m_newFont
            btnTestO2S.Font = m_newFont
            btnTestO2C.Font = m_newFont
            btnTestO2V.Font = m_newFont
            btnTestO2TC.Font = m_newFont
            btnTestO2TV.Font = m_newFont
            grbTestDo.Font = m_newFont
            btnTestDo13.Font = m_newFont
            btnTestDo45.Font = m_newFont
            Icon = My.Resources.PXFLoader
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the saved window size only when the stored width is above zero, so a stored width
    ''' of 0 keeps the designer size. The height is taken as stored whenever the width passes.
    ''' </summary>
    Private Sub InitializeSettings()
        Try
            If My.Settings.formW > 0 Then
                Width = My.Settings.formW
                Height = My.Settings.formH
            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub

    ''' <summary>
    ''' Declining the confirmation cancels the close. Agreeing closes m_mainForm first, and
    ''' FormClosed then saves the settings.
    ''' </summary>
    Private Sub AdjmainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If MessageBox.Show(GetXMLMessage("CloseConfirmMessage"), Text, MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.Yes Then
            e.Cancel = True
            Exit Sub
        End If
        m_mainForm.Close()
    End Sub

    'ロジック
    Private Sub AdjmainForm_Load(ByVal sender As System.Object, _
                 ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Try
            ' Index positions in AdjButtons and TestButtons match the numbers the click handlers
            ' pass to CVAdj and the Test handlers. For example, BtnAdjRSV is position 6 and sets
            ' AdjIndex 6.
            SpecButtons = New Button() {BtnSpecUpLoad, BtnSpec, BtnSpecInit}
            AdjButtons = New Button() {BtnAdjO1C, BtnAdjO1V, BtnAdjO2C, BtnAdjO2V, BtnAdjO2TC, BtnAdjO2TV, BtnAdjRSV, BtnAdjCT, BtnAdjPFB} 'ADJ
            TestButtons = New Button() {btnTestO1R, btnTestO1S, btnTestO1C, btnTestO1V, btnTestO2R, btnTestO2S, btnTestO2C, btnTestO2V, btnTestO2TC, btnTestO2TV, btnTestRSV, btnTestCT, btnTestPFB, btnTestDi, btnTestDo13, btnTestDo45}
            SetEnvironment()
            SetSerialPortName(1)
            m_sendMBC.portNo = cmbPortName.Text
            CommunicationResult.Text = ""
            ' The status fields are filled with blanks of the field lengths until an upload copies
            ' the real model string and serial number into them.
            PILCToolStripStatusLabel.Text = Space(MOD_PILC_LEN)
            SerNoToolStripStatusLabel.Text = Space(MOD_SERNO_LEN)
            ' The loop starts at 1, so only the upload button (index 0) stays enabled. Each step
            ' then enables the next one.
            For i = 1 To SpecButtons.Length - 1
                SpecButtons(i).Enabled = False
            Next

            For i = 0 To AdjButtons.Length - 1 'ADJ
                AdjButtons(i).Enabled = False
            Next

            For i = 0 To TestButtons.Length - 1 'Test
                TestButtons(i).Enabled = False
            Next
            TabControl1.SelectedIndex = 0
            ' 32 is the baseline value. Communication steps set it to 6 or 40 and restore 32 in
            ' their Finally blocks.
            mTimerMaximum = 32
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the list from SerialPort.GetPortNames each time. With mFlag 1 it then applies the
    ''' saved port name, or picks the first listed port when the saved name is empty. For example, a
    ''' saved empty name with ports COM3 and COM5 present selects COM3.
    ''' </summary>
    Private Sub SetSerialPortName(ByVal mFlag As Integer)
        Dim ports As String()
        Dim port As String
        Try
            ports = SerialPort.GetPortNames()
            ' A refresh keeps the port shown, which clearing the list would drop.
            Dim shown As String = cmbPortName.Text
            cmbPortName.Items.Clear()
            For Each port In ports
                cmbPortName.Items.Add(port)
            Next
            cmbPortName.Text = shown

            ' Only load (mFlag 1) restores the saved port. The click refresh (0) rebuilds the list
            ' and keeps the text.
            If mFlag = 1 Then
                ' Setting Text raises TextChanged, which also copies the name into
                ' m_sendMBC.portNo.
                cmbPortName.Text = My.Settings.SerialPort
                If cmbPortName.Text = "" Then
                    If cmbPortName.Items.Count > 0 Then
                        cmbPortName.SelectedIndex = 0
                    End If
                End If
            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub

    ''' <summary>
    ''' Baud rate and parity are always saved as 38400 and 0, whatever was used during the session.
    ''' The status texts and RECVSENDWORD_MAX are stored along with them.
    ''' </summary>
    Private Sub AdjmainForm_FormClosed(ByVal sender As System.Object, _
                 ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            m_mainForm.Close()
            Dim objMySettings As My.MySettings = My.Settings
            objMySettings.SerialPort = cmbPortName.Text
            objMySettings.formW = Width
            objMySettings.formH = Height
            objMySettings.Baudrate = 38400
            objMySettings.Parity = 0
            'PILCStatusLabel
            objMySettings.PILCToolStripStatusLabel = PILCToolStripStatusLabel.Text
            'Serial NoStatusLabel
            objMySettings.SerNoToolStripStatusLabel = SerNoToolStripStatusLabel.Text
            'MaxWD
            objMySettings.WDMax = RECVSENDWORD_MAX
            objMySettings.Save()
            objMySettings = Nothing
            mTimerMaximum = 32
        Catch ex As Exception

            MessageOutPut(ex.Message, 3)
        End Try
    End Sub


    
    '終了ボタンのイベント処理 
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Try
            'メインフォームを閉じる
            Close()
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub

    Private Sub SetEnvironment()
        Dim msg As String = ""
        Dim msgTip As String = ""
        Try
            Text = GetXMLMessage("FormTitle") + "  Ver:" + ver.ToString.Substring(0, ver.ToString.Length - 2)
            CommunicationResult.Text = ""
            msg = GetXMLItem("FileToolStripMenuItem", msgTip)
            FileToolStripMenuItem.Text = msg
            FileToolStripMenuItem.ToolTipText = msgTip
            msg = GetXMLItem("ExitToolStripMenuItem", msgTip)
            ExitToolStripMenuItem.Text = msg
            ExitToolStripMenuItem.ToolTipText = msgTip
            msg = GetXMLItem("CommunicationToolStripMenuItem", msgTip)
            CommunicationToolStripMenuItem.Text = msg
            CommunicationToolStripMenuItem.ToolTipText = msgTip
            msg = GetXMLItem("HelpToolStripMenuItem", msgTip)
            HelpToolStripMenuItem.Text = msg
            HelpToolStripMenuItem.ToolTipText = msgTip
            msg = GetXMLItem("HelpToolStripMenuItem2", msgTip)
            HelpToolStripMenuItem2.Text = msg
            HelpToolStripMenuItem2.ToolTipText = msgTip
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub

    ''' <summary>
    ''' Modes: 1 logs only. 2 logs and shows a critical box. 3 and 4 behave the same: they log, set
    ''' the status bar and show a critical box. 5 logs and sets the status bar with no box. 10 and
    ''' any other value show an information box and set the status bar without logging, and they
    ''' differ only in order.
    ''' </summary>
    Private Sub MessageOutPut(ByVal msg As String, ByVal mFlag As Integer)
        Try
            Select Case mFlag
                Case 1 'simple
                    LogWrite(msg)
                Case 2 'simple and messagebox
                    LogWrite(msg)
                    MsgBox(msg, vbOKOnly Or MsgBoxStyle.Critical, Text)
                Case 3 'simple and messagebox and statusbar
                    LogWrite(msg)
                    CommunicationResult.Text = msg
                    MsgBox(msg, vbOKOnly Or MsgBoxStyle.Critical, Text)
                Case 4 'simple and messagebox and statusbar
                    LogWrite(msg)
                    CommunicationResult.Text = msg
                    MsgBox(msg, vbOKOnly Or MsgBoxStyle.Critical, Text)
                Case 5 'simple and  statusbar
                    LogWrite(msg)
                    CommunicationResult.Text = msg
                Case 10
                    MsgBox(msg, vbOKOnly Or MsgBoxStyle.Information, Text)
                    CommunicationResult.Text = msg
                Case Else
                    CommunicationResult.Text = msg
                    MsgBox(msg, vbOKOnly Or MsgBoxStyle.Information, Text)
            End Select
        Catch ex As Exception
            ' Not through MessageOutPut again: the same output would fail again, without end.
            MsgBox(ex.Message, vbOKOnly Or MsgBoxStyle.Critical, Text)
        End Try
    End Sub

    Private Sub AdjmainForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The help form is modal, so Dispose runs only after the user closes it.
    ''' </summary>
    Private Sub HelpToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem2.Click
        Dim helpfrm As New HelpForm()
        Try
            helpfrm.ShowDialog()
            helpfrm.Dispose()
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub

    Private Sub ToolStripMenuItemLanguage_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim langfrm As New UserOptionsForm()
        Try
            langfrm.ShowDialog()
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub

    ''' <summary>
    ''' Only mode 2 is reset to 0 when the form first appears. Other values of m_ModeSelect are left
    ''' as they are.
    ''' </summary>
    Private Sub AdjmainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            If m_ModeSelect = 2 Then
                m_ModeSelect = 0
            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub
    ''' <summary>
    ''' SpecForm opens modeless and on top, so this window stays usable. The initialization button
    ''' is enabled in Finally as well, so it turns on even if opening the form throws.
    ''' </summary>
    Private Sub BtnSpec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSpec.Click
        Try
            Dim SpecFrm As New SpecForm()
            SpecFrm.TopMost = True
            SpecFrm.Show()
            SpecButtons(2).Enabled = True
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        Finally
            SpecButtons(2).Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Because Exit Sub inside Try still runs Finally, answering No to either question still
    ''' enables the specification button and restores mTimerMaximum to 32.
    ''' </summary>
    Private Sub BtnSpecUpLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSpecUpLoad.Click
        Dim i As Integer
        Dim ret As Boolean
        Dim mWaitingForm As New WaitingForm
        Try
            If MessageBox.Show("May we start from the first step?", Text, MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            If MessageBox.Show("Upload the data from temperature controller?", Text, MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            ' Each controller step below reports a failure through
            ' m_mainForm.CommunicationResult.Text in mode 5 (log and status bar, no box), then
            ' stops.
            mTimerMaximum = 6
            mWaitingForm.Show()
            ret = m_mainForm.Connect()
            If ret = False Then
                mWaitingForm.Close()
                MessageOutPut(m_mainForm.CommunicationResult.Text, 5)
                Exit Sub
            End If
            ' The same word &HF864 is sent to &H9E4D before other controller access in upload,
            ' initialization and fix.
            sendWordData(0) = &HF864
            ret = m_mainForm.SndCommand(1, &H9E4D, 1, sendWordData)
            If ret = False Then
                mWaitingForm.Close()
                MessageOutPut(m_mainForm.CommunicationResult.Text, 5)
                Exit Sub
            End If
            If ret = True Then
                ret = m_mainForm.VerSerial(1)
                If ret = False Then
                    mWaitingForm.Close()
                    MessageOutPut(m_mainForm.CommunicationResult.Text, 5)
                    Exit Sub
                End If
                Dim d As CompareInfo
                ' The model string and serial number are taken from m_mainForm's status labels
                ' after VerSerial succeeded. A string longer than 8 characters is shown with a
                ' hyphen after the eighth, so ABCDEFGHIJ shows as ABCDEFGH-IJ.
                Dim pilcStr As String = m_mainForm.PILCToolStripStatusLabel.Text
                If pilcStr.Trim.Length > 8 Then
                    PILCToolStripStatusLabel.Text = pilcStr.Substring(0, 8) + "-" + pilcStr.Substring(8)
                Else
                    PILCToolStripStatusLabel.Text = pilcStr
                End If
                g_Pilc.m_pilcstr = pilcStr
                SerNoToolStripStatusLabel.Text = m_mainForm.SerNoToolStripStatusLabel.Text
                g_Pilc.m_serinostr = SerNoToolStripStatusLabel.Text
                ' A model string without PXF is replaced by PXF plus 17 spaces (20 characters), so
                ' the conversion and indexing below still have a string to work on.
                If Not g_Pilc.m_pilcstr.Contains("PXF") Then
                    g_Pilc.m_pilcstr = "PXF" + Space(17)
                End If

                g_Pilc.pilcToSingleStr()
                g_Pilc.serinoToSingleStr()

                Try
                    ' The model comes from element 3 of m_pilc, read after the two conversion
                    ' calls. If that read throws, model 4 is used.
                    g_Pilc.m_Model = g_Pilc.m_pilc(3)
                Catch ex As Exception
                    g_Pilc.m_Model = 4
                End Try

                ' Type 2 is chosen when element 5 is found anywhere within the text T,S,V. Any
                ' other value gives type 1.
                If "T,S,V".Contains(g_Pilc.m_pilc(5)) Then
                    g_Pilc.m_Type = 2 '通信, 0 light
                Else
                    g_Pilc.m_Type = 1
                End If

                'Version
                ret = Read04HModBusValue(1, MOD_ADR_VER, MOD_VER_LEN, ReadWordData)
                If ret = False Then
                    mWaitingForm.Close()
                    MessageOutPut(m_mainForm.CommunicationResult.Text, 5)
                    Exit Sub
                End If
                g_Pilc.m_ver = ""
                ' Only the first four read words form the version, one character per word through
                ' Chr. For example, words 65, 66, 67 and 68 give ABCD.
                For i = 0 To 3
                    g_Pilc.m_ver = g_Pilc.m_ver & Chr(ReadWordData(i))
                Next
                VerToolStripStatusLabel.Text = g_Pilc.m_ver
                d = CompareInfo.GetCompareInfo("ja-JP")
                ' The comparison ignores case and uses ja-JP culture rules. A version ordered
                ' below COMP_VER has init rows 78 and 79 and the LEV1 to LEV3 data rows rewritten
                ' to the values given here.
                If d.Compare(g_Pilc.m_ver.ToUpper(), COMP_VER, CompareOptions.IgnoreCase) < 0 Then
                    dbTableConvert(m_InitTable, "NO", "78", "CValue", "6")
                    dbTableConvert(m_InitTable, "NO", "79", "CValue", "7")
                    dbTableConvert(m_dataTable, "AbbrName", "LEV1", "PCValue", "3")
                    dbTableConvert(m_dataTable, "AbbrName", "LEV2", "PCValue", "4")
                    dbTableConvert(m_dataTable, "AbbrName", "LEV3", "PCValue", "5")
                    dbTableConvert(m_dataTable, "AbbrName", "LEV1", "Value", "3")
                    dbTableConvert(m_dataTable, "AbbrName", "LEV2", "Value", "4")
                    dbTableConvert(m_dataTable, "AbbrName", "LEV3", "Value", "5")
                End If

                mWaitingForm.Close()
                MessageOutPut(GetXMLMessage("uploadMessage"), 10)
            End If
        Catch ex As Exception
            MessageOutPut(ex.Message, MessageOutNum)
        Finally
            ' Runs on every exit path, including the early returns, so the timer value and the
            ' specification button do not depend on the outcome.
            mTimerMaximum = 32
            mWaitingForm.Close()
            SpecButtons(1).Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' SpecInitButton runs even when the user declines or SpecInit fails, because SpecInit reports
    ''' its own failures and returns no result.
    ''' </summary>
    Private Sub BtnSpecInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSpecInit.Click
        If MessageBox.Show("Parameter Initialization?", Text, MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
            SpecInit()
        End If
        SpecInitButton()
    End Sub
    ''' <summary>
    ''' The fix button follows the result of SetAdjButton, multi-input adjustment stays disabled,
    ''' and the view switches to the second tab.
    ''' </summary>
    Public Sub SpecInitButton()
        btnAdjFix.Enabled = SetAdjButton()
        BtnAdjMultiInput.Enabled = False
        SetTestButton()
        TabControl1.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Order: reload the init grid for m_Language, apply g_Pilc, connect, read the version, choose
    ''' LEV values, send the lead word, send the data, then write &amp;H80 to &amp;HC15D. Any failed
    ''' step closes the waiting form, reports, and stops before later writes.
    ''' </summary>
    Public Sub SpecInit()
        Dim mWaitingForm As WaitingForm = Nothing
        Try
            Dim ret As Boolean
            Dim index As Integer
            Dim c As CompareInfo
            ' 40 holds for the whole initialization and is set back to 32 in Finally.
            mTimerMaximum = 40
            mWaitingForm = New WaitingForm
            mWaitingForm.Show()
            '初期化パラメータを読み込む
            m_mainForm.InitdataGridTable(m_Language)
            SetInitParaByPilc(g_Pilc)
            'Secの開始
            ret = m_mainForm.Connect()
            If ret = False Then
                mWaitingForm.Close()
                MessageOutPut(m_mainForm.CommunicationResult.Text, 5)
                Exit Sub
            End If
            ret = m_mainForm.ReadVer(1)
            If ret = False Then
                mWaitingForm.Close()
                MessageOutPut(m_mainForm.CommunicationResult.Text, 5)
                Exit Sub
            End If
            c = CompareInfo.GetCompareInfo("ja-JP")
            ' SoftVer is compared with COMP_VER the same way as in upload. Older versions get
            ' PCValue 3 to 7 and others get 110 to 114 for LEV1 to LEV5.
            If c.Compare(SoftVer.ToUpper(), COMP_VER, CompareOptions.IgnoreCase) < 0 Then
                index = CInt(m_AbbrNameHashtable.Item("LEV1"))
                m_dataTable.Rows(index).Item("PCValue") = 3
                index = CInt(m_AbbrNameHashtable.Item("LEV2"))
                m_dataTable.Rows(index).Item("PCValue") = 4
                index = CInt(m_AbbrNameHashtable.Item("LEV3"))
                m_dataTable.Rows(index).Item("PCValue") = 5
                index = CInt(m_AbbrNameHashtable.Item("LEV4"))
                ' In both branches model 4 sets LEV4 and LEV5 to 0 instead of the next value in
                ' the series.
                If g_Pilc.m_Model = 4 Then
                    m_dataTable.Rows(index).Item("PCValue") = 0
                Else
                    m_dataTable.Rows(index).Item("PCValue") = 6
                End If

                index = CInt(m_AbbrNameHashtable.Item("LEV5"))
                If g_Pilc.m_Model = 4 Then
                    m_dataTable.Rows(index).Item("PCValue") = 0
                Else
                    m_dataTable.Rows(index).Item("PCValue") = 7
                End If
            Else
                index = CInt(m_AbbrNameHashtable.Item("LEV1"))
                m_dataTable.Rows(index).Item("PCValue") = 110
                index = CInt(m_AbbrNameHashtable.Item("LEV2"))
                m_dataTable.Rows(index).Item("PCValue") = 111
                index = CInt(m_AbbrNameHashtable.Item("LEV3"))
                m_dataTable.Rows(index).Item("PCValue") = 112
                index = CInt(m_AbbrNameHashtable.Item("LEV4"))
                If g_Pilc.m_Model = 4 Then
                    m_dataTable.Rows(index).Item("PCValue") = 0
                Else
                    m_dataTable.Rows(index).Item("PCValue") = 113
                End If

                index = CInt(m_AbbrNameHashtable.Item("LEV5"))
                If g_Pilc.m_Model = 4 Then
                    m_dataTable.Rows(index).Item("PCValue") = 0
                Else
                    m_dataTable.Rows(index).Item("PCValue") = 114
                End If
            End If

            sendWordData(0) = &HF864
            ret = m_mainForm.SndCommand(1, &H9E4D, 1, sendWordData)
            If ret = False Then
                mWaitingForm.Close()
                MessageOutPut(m_mainForm.CommunicationResult.Text, 5)
                Exit Sub
            End If
           
            ret = m_mainForm.SndData(1, True) 'ひんばんに書く
            If ret = False Then
                mWaitingForm.Close()
                MessageOutPut(m_mainForm.CommunicationResult.Text, 5)
                Exit Sub
            End If
            sendWordData(0) = &H80 'System Control 初期設定実行
            ret = WriteModBusValue(1, &HC15D, 1, sendWordData)
            If ret = False Then
                mWaitingForm.Close()
                MessageOutPut(m_mainForm.CommunicationResult.Text, 5)
                Exit Sub
            End If
            ' The shared port of m_mainForm is closed here only on the success path.
            If m_mainForm.SerialPort1.IsOpen Then   '串口关闭
                m_mainForm.SerialPort1.Close()
            End If
            mWaitingForm.Close()
            MessageOutPut(GetXMLMessage("downloadMessage"), 10)
        Catch ex As Exception
            If mWaitingForm IsNot Nothing Then mWaitingForm.Close()
            MessageOutPut(ex.Message, MessageOutNum)
        Finally
            mTimerMaximum = 32
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilding on both click and drop-down lets ports attached since load appear without
    ''' restarting. The mFlag of 0 keeps the current text instead of the saved one.
    ''' </summary>
    Private Sub cmbPortName_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles cmbPortName.Click, cmbPortName.DropDown
        Try
            SetSerialPortName(0)
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub

    ''' <summary>
    ''' Both this handler and the TextChanged handler copy the text, so a picked name and a typed
    ''' name both reach m_sendMBC.portNo.
    ''' </summary>
    Private Sub cmbPortName_Select(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles cmbPortName.SelectedIndexChanged
        Try
            m_sendMBC.portNo = cmbPortName.Text
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub

    Private Sub cmbPortName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPortName.TextChanged
        Try
            m_sendMBC.portNo = cmbPortName.Text
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub

    '----------------------------------ADJ part start
    Private Sub CVAdj(ByVal no As Integer)
        ' AdjIndex is shared state, set before Show so that the value is in place when the
        ' modeless form loads. Several adjustment forms can be open at once, but only the last
        ' index set remains.
        Dim AdFrm As New AdjCForm()
        AdjIndex = no
        AdFrm.Show()
    End Sub
    'CO1
    Private Sub BtnAdjO1C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdjO1C.Click
        CVAdj(0)
    End Sub

    Private Sub BtnAdjO1V_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdjO1V.Click
        CVAdj(1)
    End Sub
    'CO2
    Private Sub BtnAdjO2C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdjO2C.Click
        CVAdj(2)
    End Sub

    Private Sub BtnAdjO2V_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdjO2V.Click
        CVAdj(3)
    End Sub
    'TO2
    Private Sub BtnAdjO2TC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdjO2TC.Click
        ' Row 4 of m_AdjTable is rewritten before opening, and its number equals the AdjIndex
        ' passed below. The 49129/49130 pair with kinds 0 and 1 is used only for model 4 whose
        ' elements 6, 11 and 12 are R, 0 and 2. All other cases use 49131/49132 with kinds 2 and
        ' 3. And evaluates every condition, so each element is read.
        Dim kk As Integer = 4
        'Control output2 setting
        If g_Pilc.m_Model = 4 And g_Pilc.m_pilc(6).Equals("R") And g_Pilc.m_pilc(11).Equals("0") And g_Pilc.m_pilc(12).Equals("2") Then
            m_AdjTable.Rows(kk).Item("AZADR") = "49129"
            m_AdjTable.Rows(kk).Item("APADR") = "49130"
            m_AdjTable.Rows(kk).Item("AKIND1") = "0"
            m_AdjTable.Rows(kk).Item("AKIND2") = "1"
        Else
            m_AdjTable.Rows(kk).Item("AZADR") = "49131"
            m_AdjTable.Rows(kk).Item("APADR") = "49132"
            m_AdjTable.Rows(kk).Item("AKIND1") = "2"
            m_AdjTable.Rows(kk).Item("AKIND2") = "3"
        End If
        CVAdj(4)
    End Sub

    ''' <summary>
    ''' Same rule as the TC handler, applied to row 5, with S instead of R in element 6.
    ''' </summary>
    Private Sub BtnAdjO2TV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdjO2TV.Click
        Dim kk As Integer = 5
        If g_Pilc.m_Model = 4 And g_Pilc.m_pilc(6).Equals("S") And g_Pilc.m_pilc(11).Equals("0") And g_Pilc.m_pilc(12).Equals("2") Then
            m_AdjTable.Rows(kk).Item("AZADR") = "49129"
            m_AdjTable.Rows(kk).Item("APADR") = "49130"
            m_AdjTable.Rows(kk).Item("AKIND1") = "0"
            m_AdjTable.Rows(kk).Item("AKIND2") = "1"
        Else
            m_AdjTable.Rows(kk).Item("AZADR") = "49131"
            m_AdjTable.Rows(kk).Item("APADR") = "49132"
            m_AdjTable.Rows(kk).Item("AKIND1") = "2"
            m_AdjTable.Rows(kk).Item("AKIND2") = "3"
        End If
        CVAdj(5)
    End Sub
    'RSV
    Private Sub BtnAdjRSV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdjRSV.Click
        ' RSV, CT and PFB use their own forms but still set AdjIndex to their AdjButtons positions
        ' 6, 7 and 8.
        Dim m_trsv As New AdjRSVForm()
        AdjIndex = 6
        m_trsv.Show()
    End Sub
    'CT
    Private Sub BtnAdjCT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdjCT.Click
        Dim m_tct As New AdjCTForm()
        AdjIndex = 7
        m_tct.Show()

    End Sub
    'PFB
    Private Sub BtnAdjPFB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdjPFB.Click
        Dim m_tpfb As New AdjPFBForm()
        AdjIndex = 8
        m_tpfb.Show()

    End Sub

    ''' <summary>
    ''' Each write runs only after the previous one returned True. A failure closes the waiting form
    ''' and shows the fixed abort text directly, so it is not logged.
    ''' </summary>
    Private Sub btnAdjFix_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdjFix.Click
        Dim mWaitingForm As WaitingForm = Nothing
        Try
            If MessageBox.Show("Do you want to Fix the init parameter?", Text, MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            mWaitingForm = New WaitingForm
            Dim ret As Boolean
            mWaitingForm.Show()
            sendWordData(0) = &HF864
            ret = WriteModBusValue(1, &H9E4D, 1, sendWordData)
            If ret = False Then
                mWaitingForm.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", vbOKOnly Or MsgBoxStyle.Information, Text)
                Exit Sub
            End If
            ' A fixed 300 ms pause separates the lead write from the first &HC15D write. Another
            ' 300 ms pause comes before the last &HC15D write.
            SleepWait(300)
            sendWordData(0) = &H40
            ret = WriteModBusValue(1, &HC15D, 1, sendWordData)
            If ret = False Then
                mWaitingForm.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", vbOKOnly Or MsgBoxStyle.Information, Text)
                Exit Sub
            End If
            ' The &H10 write to &HC15E is sent only after WaitCMDEnd on &HC15D returns True.
            ret = WaitCMDEnd(&HC15D)
            If ret = False Then
                mWaitingForm.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", vbOKOnly Or MsgBoxStyle.Information, Text)
                Exit Sub
            End If
            sendWordData(0) = &H10
            ret = WriteModBusValue(1, &HC15E, 1, sendWordData)
            If ret = False Then
                mWaitingForm.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", vbOKOnly Or MsgBoxStyle.Information, Text)
                Exit Sub
            End If
            SleepWait(300)
            sendWordData(0) = &HDE
            ret = WriteModBusValue(1, &HC15D, 1, sendWordData)
            If ret = False Then
                mWaitingForm.Close()
                MsgBox("Terminate adjustment.  Stop the program and confirm the communication connection.And to restore the original data of the controller, put off the main power of the controller and put it on again.", vbOKOnly Or MsgBoxStyle.Information, Text)
                Exit Sub
            End If
            mWaitingForm.Close()
            ' Mode 10 shows an information box and the status text without logging.
            MessageOutPut("Fix parameter completed.", 10)
        Catch ex As Exception
            If mWaitingForm IsNot Nothing Then mWaitingForm.Close()
            MessageOutPut(ex.Message, 3)
        End Try
    End Sub
    '----------------------------------ADJ part end

    '----------------------------------Test part Start
    Private Sub btnTestO1R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestO1R.Click
        ' Test indices equal the positions in TestButtons: 0 to 9 are the output tests, 10 is RSV,
        ' 11 is CT, 12 is PFB, 13 is digital input, and 14 and 15 are the two digital output
        ' groups.
        TestRSO12Click(0)
    End Sub
    Private Sub btnTestO1S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestO1S.Click
        TestRSO12Click(1)
    End Sub
    Private Sub btnTestO1C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestO1C.Click
        TestCO12Click(2)
    End Sub
    Private Sub btnTestO1V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestO1V.Click
        TestCO12Click(3)
    End Sub

    Private Sub btnTestO2R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestO2R.Click
        TestRSO12Click(4)
    End Sub
    Private Sub btnTestO2S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestO2S.Click
        TestRSO12Click(5)
    End Sub

    Private Sub btnTestO2C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestO2C.Click
        TestCO12Click(6)
    End Sub

    Private Sub btnTestO2V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestO2V.Click
        TestCO12Click(7)
    End Sub

    Private Sub btnTestO2TC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestO2TC.Click
        TestCO12Click(8)
    End Sub

    Private Sub btnTestO2TV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestO2TV.Click
        TestCO12Click(9)
    End Sub

    Private Sub btnTestRSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestRSV.Click
        ' RSV has its own test handler, while CT and PFB share one and are told apart by index 11
        ' or 12.
        TestRSVClick(10)
    End Sub


    Private Sub btnTestCT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestCT.Click
        TestPFBCTClick(11)
    End Sub


    Private Sub btnTestPFB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestPFB.Click
        TestPFBCTClick(12)
    End Sub


    Private Sub btnTestDi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestDi.Click
        TestDIClick(13)
    End Sub

    Private Sub btnTestDo13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestDo13.Click
        ' Both digital output buttons share TestDOClick, and index 14 or 15 selects the group.
        TestDOClick(14)
    End Sub


    Private Sub btnTestDo45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestDo45.Click
        TestDOClick(15)
    End Sub


    '----------------------------------Test part End
End Class
