Imports System.Reflection

''' <summary>The device stand-in's log (test.sh starts it; RestartDevice gives it other presets).</summary>
Friend Module AdjDevice
    ''' <summary>
    ''' Read from disk on every call rather than kept open, so each mark and each LogSince see the
    ''' file exactly as it stands at that moment.
    ''' </summary>
    Private ReadOnly LogFile As String = If(Environment.GetEnvironmentVariable("PXFDEV_RUN"), "/tmp/pxfdev") & "/device.log"

    ''' <summary>Lines the device logged since the count mark.</summary>
    Public Function LogSince(mark As Integer) As String
        ' Skipping mark lines leaves only what was logged after LogMark was taken; the LF join
        ' lets callers search across lines with Contains or IndexOf.
        Return String.Join(vbLf, IO.File.ReadAllLines(LogFile).Skip(mark))
    End Function

    Public Function LogMark() As Integer
        ' A mark is the line count at this moment; take it just before an action and hand it to
        ' LogSince to isolate that action's device traffic.
        Return IO.File.ReadAllLines(LogFile).Length
    End Function

    ''' <summary>Holding registers read back through the program's own helper.</summary>
    Public Function Regs(addr As Integer, count As Integer) As UShort()
        Dim data(count - 1) As UShort
        ' Always station 1, with addresses in register notation such as 49501, which the device
        ' maps to wire address 9500 (Mod 10000 - 1); the assert fails the test if the read fails.
        Assert.True(ReadModBusValue(1, addr, count, data))
        Return data
    End Function
End Module

''' <summary>
''' The adjustment window as an operator runs it against the device stand-in: start, port, Data
''' UpLoad, Specification, Initialization, the adjustments, Fix, About and Exit.
''' </summary>
<Collection("UI")>
Public Class AdjustmentTests

    ' PILC presets (index 3 model, 5 type, 6/7 outputs 1/2, 9 Do1-3, 11 Do4-5, 12 option).
    ''' <summary>Model 9, communication, O1 current, O2 voltage, 3 Do1-3, 2 Do4-5, CT input.</summary>
    Private Const PilcCT As String = "PXF9ATCV03023" & "0000000"
    ''' <summary>Model 5, O1 relay, O2 transfer output (current), 1 Do1-3.</summary>
    Private Const PilcTC As String = "PXF5ANRC01002" & "0000000"
    ''' <summary>Model 5, O1 voltage, O2 SSR, remote SV input.</summary>
    Private Const PilcRSV As String = "PXF5ASVS00001" & "0000000"
    ''' <summary>Model 4, O1 SSR, O2 current, PFB input.</summary>
    Private Const PilcPFB As String = "PXF4ANSC00004" & "0000000"

    ''' <summary>
    ''' Runs action while every message box or modal dialog that comes up is answered with
    ''' answer; returns their texts.
    ''' </summary>
    Private Shared Function Answering(answer As DialogResult, action As Action) As List(Of String)
        Dim seen As New List(Of String)
        ' A WinForms Timer ticks on the UI thread, so it still fires while action sits inside a
        ' modal ShowDialog or message box loop; the interval sets how quickly each box is
        ' answered.
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick,
            Sub()
                ' ToList copies the list first, because answering a modal form closes it and
                ' changes OpenForms during the loop.
                For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                    ' Forms with a private msgbox_text field report that text; any other modal
                    ' form reports its title.
                    Dim text = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                    seen.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                    ' Setting DialogResult ends that form's ShowDialog with this answer, so
                    ' control returns to action.
                    f.DialogResult = answer
                Next
            End Sub
        t.Start()
        Try
            action()
        Finally
            ' Stopped and disposed even when action throws, so a failed assertion cannot leave the
            ' timer answering boxes in later tests.
            t.Stop()
            t.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Presses a button as the operator does, on its tab page.</summary>
    Private Shared Sub Press(b As Button)
        Dim c As Control = b
        Do While c IsNot Nothing
            ' Each enclosing TabPage, from the innermost outwards, becomes its TabControl's
            ' selected tab, because PerformClick only clicks a button that can be selected, which
            ' needs it to be visible.
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        Loop
        ' Lets the tab change take effect before the click; the later DoEvents runs what the click
        ' queued.
        Application.DoEvents()
        b.PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function OpenForm(Of T As Form)() As T
        Application.DoEvents()
        ' DoEvents lets a form just opened by a click finish showing; LastOrDefault gives the
        ' newest form of T, or Nothing when none is open.
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>FirstForm's adjustment choice (fresh: as a new run of the program).</summary>
    Private Shared Function OpenAdjustment(Optional fresh As Boolean = False) As AdjmainForm
        StartUp()
        ' Other tests open a loader or an unshown adjustment window of their own in its place.
        fresh = fresh OrElse m_mainForm Is Nothing OrElse m_mainForm.IsDisposed OrElse m_mainForm.Visible OrElse
                m_AdjMainForm Is Nothing OrElse m_AdjMainForm.IsDisposed OrElse Not m_AdjMainForm.Visible
        ' A new run happens when asked for, or when the loader is missing, disposed or visible, or
        ' when the adjustment window is missing, disposed or hidden.
        If fresh Then
            ' Any prompt raised by closing the old window is answered Yes.
            If m_AdjMainForm IsNot Nothing AndAlso m_AdjMainForm.Visible Then Answering(DialogResult.Yes, Sub() m_AdjMainForm.Close())
            ' A new run: one mainForm, whose Load fills the two hash tables again.
            If m_mainForm IsNot Nothing AndAlso Not m_mainForm.IsDisposed Then m_mainForm.Dispose()
            ' Emptied so the tables hold only what the new mainForm's Load puts in them.
            m_AdressHashtable.Clear()
            m_AbbrNameHashtable.Clear()
            ' As the program's start-up sets it.
            ver = GetType(AdjmainForm).Assembly.GetName().Version
            ' Choosing adjustment must raise no box or modal dialog; any that does is answered OK
            ' and then fails Assert.Empty.
            Assert.Empty(Answering(DialogResult.OK, Sub()
                                                       Dim first As New FirstForm()
                                                       first.Show()
                                                       first.BtnAdjust.PerformClick()
                                                       Application.DoEvents()
                                                   End Sub))
        End If
        ' The operator's port choice: the list is refreshed when it is opened.
        Dim f = m_AdjMainForm
        CallPrivate(f.cmbPortName, "OnDropDown", EventArgs.Empty)
        ' Clearing the selection first makes choosing DevicePort a change even when it was already
        ' selected.
        f.cmbPortName.SelectedIndex = -1
        f.cmbPortName.SelectedItem = DevicePort
        Return f
    End Function

    ''' <summary>Data UpLoad from a device with these presets, confirming both prompts.</summary>
    Private Shared Function UpLoad(pilc As String, Optional version As String = "F10 ") As List(Of String)
        ' The device restarts with this code, a four-character version (default "F10 ") and a
        ' serial number, all of which the upload reads back.
        RestartDevice("--pilc", pilc, "--version", version, "--serial", "SN12345678")
        Dim f = OpenAdjustment()
        ' Both prompts are answered Yes; the list ends with the completion box.
        Return Answering(DialogResult.Yes, Sub() Press(f.BtnSpecUpLoad))
    End Function

    ''' <summary>UpLoad, Specification and Initialization, as before any adjustment.</summary>
    Private Shared Function Initialize(pilc As String) As AdjmainForm
        Dim boxes = UpLoad(pilc)
        Assert.Equal(GetXMLMessage("uploadMessage"), boxes.Last())
        Dim f = m_AdjMainForm
        Press(f.BtnSpec)
        ' Specification must open a SpecForm; closing it leaves the main window ready for
        ' Initialization.
        OpenForm(Of SpecForm)().Close()
        Assert.Equal(GetXMLMessage("downloadMessage"), Answering(DialogResult.Yes, Sub() Press(f.BtnSpecInit)).Last())
        Return f
    End Function

    <Fact>
    Public Sub AdjustmentChoiceLoadsTheLoaderOutOfSightAndShowsTheAdjustmentWindow()
        Dim f = OpenAdjustment(True)
        ' The adjustment path leaves m_ModeSelect at 0.
        Assert.Equal(0, m_ModeSelect)
        Assert.False(m_mainForm.Visible)
        ' A filled grid shows the hidden loader's Load has run.
        Assert.True(m_mainForm.DataGridView1.RowCount > 0)
        Assert.True(f.Visible)
        Assert.Empty(Application.OpenForms.OfType(Of FirstForm)())
    End Sub

    <Fact>
    Public Sub PortChoiceFeedsTheModbusPort()
        RestartDevice()
        Dim f = OpenAdjustment()
        Assert.Contains(DevicePort, f.cmbPortName.Items.Cast(Of String)())
        Assert.Equal(DevicePort, m_sendMBC.portNo)
        ' Typed text reaches the Modbus port as well, not only a choice from the list.
        f.cmbPortName.Text = "/dev/ttyUSB0"
        Assert.Equal("/dev/ttyUSB0", m_sendMBC.portNo)
        f.cmbPortName.SelectedIndex = -1
        f.cmbPortName.SelectedItem = DevicePort
        Dim data(0) As UShort
        ' 30017 is input-bank wire address 16, read with function 04; SetText stores one character
        ' per register in the low byte, here "F".
        Assert.True(Read04HModBusValue(1, 30017, 1, data))
        Assert.Equal(AscW("F"), CInt(data(0)))
    End Sub

    <Fact>
    Public Sub UpLoadReadsCodeSerialVersionAndAdaptsTablesForOlderFirmware()
        ' "F09 " is an older firmware than the default "F10 ".
        Dim boxes = UpLoad(PilcCT, "F09 ")
        Dim f = m_AdjMainForm
        ' The first two boxes are the prompts; after them only the completion message may appear.
        Assert.Equal({GetXMLMessage("uploadMessage")}, boxes.Skip(2))
        ' The 20-character code is shown with a dash after its eighth character.
        Assert.Equal("PXF9ATCV-030230000000", f.PILCToolStripStatusLabel.Text)
        Assert.Equal("SN12345678", f.SerNoToolStripStatusLabel.Text)
        Assert.Equal("F09 ", g_Pilc.m_ver)
        ' Model is the digit at index 3; the character at index 5 gives type 2 here.
        Assert.Equal(9, g_Pilc.m_Model)
        Assert.Equal(2, g_Pilc.m_Type)
        ' With F09 firmware, init row NO 78 must read 6 and LEV1 must hold 3.
        Assert.Equal("6", m_InitTable.Select("NO = '78'")(0)("CValue"))
        Assert.Equal(3L, m_dataTable.Rows(CInt(m_AbbrNameHashtable("LEV1")))("PCValue"))
        Assert.True(f.BtnSpec.Enabled)
    End Sub

    <Fact>
    Public Sub CodeWithoutSeriesFallsBackToModel4AndType1()
        UpLoad("QWERTYUIOPASDFGHJKLZ")
        ' A code without the series becomes PXF and 17 spaces, with model 4 and type 1.
        Assert.Equal("PXF" & Space(17), g_Pilc.m_pilcstr)
        Assert.Equal(4, g_Pilc.m_Model)
        Assert.Equal(1, g_Pilc.m_Type)
    End Sub

    <Fact>
    Public Sub SpecificationShowsWhatEachPositionOfTheCodeMeans()
        UpLoad(PilcCT)
        Press(m_AdjMainForm.BtnSpec)
        Dim spec = OpenForm(Of SpecForm)()
        ' Maps the code position in column 0 to its meaning in column 3; ToDictionary throws if
        ' two rows share a position.
        Dim rows = spec.DataGridView1.Rows.Cast(Of DataGridViewRow)().ToDictionary(Function(r) CStr(r.Cells(0).Value), Function(r) CStr(r.Cells(3).Value))
        ' Read before Close, which disposes the form.
        Dim serNo = spec.LblSerNo.Text, version = spec.LblVer.Text
        spec.Close()
        Assert.Equal("Current 4-20 mA DC", rows("6"))
        Assert.Equal("CT input (heater break)", rows("12"))
        Assert.Equal("Model 9", rows("3"))
        Assert.Contains("SN12345678", serNo)
        Assert.Contains("F10", version)
        Assert.True(m_AdjMainForm.BtnSpecInit.Enabled)
    End Sub

    <Fact>
    Public Sub InitializationWritesThePilcParameterSetAndEnablesWhatIsFitted()
        Dim f = Initialize(PilcCT)
        ' The device was started afresh by the upload.
        Assert.Contains("command 0x0080 started", AdjDevice.LogSince(0))
        Assert.Equal(New UShort() {5, 3}, AdjDevice.Regs(mCR_ADR, 2))
        Assert.Equal(113US, AdjDevice.Regs(CInt(m_dataTable.Rows(CInt(m_AbbrNameHashtable("LEV4")))("Adress")), 1)(0))
        ' For the CT code only the first, fourth and eighth of the nine adjustment buttons are
        ' enabled.
        Assert.Equal({True, False, False, True, False, False, False, True, False}, AdjButtons.Select(Function(b) b.Enabled))
        Assert.True(f.btnAdjFix.Enabled)
        Assert.Equal(1, f.TabControl1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub PilcDecidesTheAdjustAndTestButtons()
        OpenAdjustment()
        ' The code is set directly and parsed again by pilcToSingleStr, with no upload.
        g_Pilc.m_pilcstr = PilcTC
        g_Pilc.pilcToSingleStr()
        Assert.True(SetAdjButton())
        SetTestButton()
        Assert.Equal({False, False, False, False, True, False, False, False, False}, AdjButtons.Select(Function(b) b.Enabled))
        Assert.Equal({0, 8, 13, 14}, Enumerable.Range(0, 16).Where(Function(i) TestButtons(i).Enabled))
        g_Pilc.m_pilcstr = PilcCT
        g_Pilc.pilcToSingleStr()
        SetTestButton()
        Assert.Equal({2, 7, 11, 13, 14, 15}, Enumerable.Range(0, 16).Where(Function(i) TestButtons(i).Enabled))
        g_Pilc.m_pilcstr = "PXF4ANRR00000" & "0000000"
        g_Pilc.pilcToSingleStr()
        Assert.False(SetAdjButton())
    End Sub

    <Fact>
    Public Sub TransferCurrentAdjustSavesAndRestoresOutputRangeAoTAndSv()
        Dim f = Initialize(PilcTC)
        ' Values other than the defaults are written first, so both the changes the adjustment
        ' makes and their later restoration can be seen.
        Assert.True(WriteModBusValue(1, mCR_ADR, 2, New UShort() {7, 9}))
        Assert.True(WriteModBusValue(1, mSV_ADR, 1, New UShort() {250}))
        Assert.True(WriteModBusValue(1, mAOT_ADR, 1, New UShort() {2}))
        Assert.True(WriteModBusValue(1, 49131, 2, New UShort() {1000, 9000}))
        Press(f.BtnAdjO2TC)
        Dim adj = OpenForm(Of AdjCForm)()
        Dim mark = AdjDevice.LogMark()
        Assert.Empty(Answering(DialogResult.OK, Sub() Press(adj.Ok_Button)))
        ' Command 1 starts with 49502 = 2 and 49503 = 0x03E8, which is 1000, the value put into
        ' 49131.
        Assert.Contains("command 0x0001 started (49502 = 0x0002, 49503 = 0x03E8", AdjDevice.LogSince(mark))
        Assert.Equal(New UShort() {7, 5}, AdjDevice.Regs(mCR_ADR, 2))
        Assert.Equal(0US, AdjDevice.Regs(mSV_ADR, 1)(0))
        Assert.Equal(1US, AdjDevice.Regs(mAOT_ADR, 1)(0))
        ' Start writes step 2 and the up-down value 1234 into 49502-49503.
        adj.NUpDownStep1.Value = 1234
        Press(adj.BtnStart)
        Assert.Equal(New UShort() {2, 1234}, AdjDevice.Regs(49502, 2))
        Assert.Empty(Answering(DialogResult.OK, Sub() Press(adj.Break_Button)))
        Assert.True(adj.IsDisposed)
        ' The device only sets 49501 back to 0 when a command ends; zeros in 49502-49504 and the
        ' restored 7, 9, 250 and 2 come from Break.
        Assert.Equal(New UShort() {0, 0, 0, 0}, AdjDevice.Regs(49501, 4))
        Assert.Equal(New UShort() {7, 9}, AdjDevice.Regs(mCR_ADR, 2))
        Assert.Equal(250US, AdjDevice.Regs(mSV_ADR, 1)(0))
        Assert.Equal(2US, AdjDevice.Regs(mAOT_ADR, 1)(0))
    End Sub

    ''' <summary>Presses OK until the step form closes; returns the device log and the boxes.</summary>
    Private Shared Function RunSteps(Of T As Form)(start As Button, ok As Func(Of T, Button)) As String
        Press(start)
        Dim adj = OpenForm(Of T)()
        Dim mark = AdjDevice.LogMark()
        Dim boxes = Answering(DialogResult.OK, Sub()
                                                   ' At most six OK presses, stopping once the form has
                                                   ' disposed itself; a form that never closes then
                                                   ' fails at the IsDisposed check.
                                                   For i = 1 To 6
                                                       If adj.IsDisposed Then Exit For
                                                       Press(ok(adj))
                                                   Next
                                               End Sub)
        Assert.True(adj.IsDisposed)
        ' Exactly one box over all steps, the completion message, which is appended so callers can
        ' use EndsWith.
        Assert.Single(boxes)
        Return AdjDevice.LogSince(mark) & vbLf & boxes(0)
    End Function

    Private Shared Sub AssertSteps(log As String, ParamArray codes() As Integer)
        Dim started = log.Split(CChar(vbLf)).Where(Function(l) l.Contains("command 0x0001 started")).ToList()
        ' Each started line is cut to its 14 characters from "49502"; code 30 must give "49502 =
        ' 0x001E", and the codes must match in order.
        Assert.Equal(codes.Select(Function(c) $"49502 = 0x{c:X4}"), started.Select(Function(l) l.Substring(l.IndexOf("49502"), 14)))
    End Sub

    <Fact>
    Public Sub RsvAdjustRunsItsFourSteps()
        Dim f = Initialize(PilcRSV)
        Dim log = RunSteps(Of AdjRSVForm)(f.BtnAdjRSV, Function(a) a.Ok_Button)
        AssertSteps(log, 30, 31, 32, 33)
        Assert.EndsWith("RSV adjustment completed.", log)
    End Sub

    <Fact>
    Public Sub CtAdjustRunsItsTwoSteps()
        Dim f = Initialize(PilcCT)
        Dim log = RunSteps(Of AdjCTForm)(f.BtnAdjCT, Function(a) a.Ok_Button)
        AssertSteps(log, 40, 41)
        Assert.EndsWith("CT adjustment completed.", log)
    End Sub

    <Fact>
    Public Sub PfbAdjustRunsItsTwoSteps()
        Dim f = Initialize(PilcPFB)
        Dim log = RunSteps(Of AdjPFBForm)(f.BtnAdjPFB, Function(a) a.Ok_Button)
        AssertSteps(log, 50, 51)
        Assert.EndsWith("PFB adjustment completed.", log)
    End Sub

    <Fact>
    Public Sub FixWritesItsSequence()
        Dim f = Initialize(PilcTC)
        Dim mark = AdjDevice.LogMark()
        Dim boxes = Answering(DialogResult.Yes, Sub() Press(f.btnAdjFix))
        Assert.Equal("Fix parameter completed.", boxes.Last())
        Dim log = AdjDevice.LogSince(mark)
        ' IndexOf finds the first occurrence of each step; none may be missing (-1), and the
        ' positions must ascend, so the log order is checked.
        Dim steps = {"FC16 40525 x1 <- F864", "command 0x0040 started", "FC16 49502 x1 <- 0010", "command 0x00DE started"}
        Dim at = steps.Select(Function(s) log.IndexOf(s)).ToList()
        Assert.DoesNotContain(-1, at)
        Assert.Equal(at.OrderBy(Function(i) i), at)
    End Sub

    <Fact>
    Public Sub WaitCmdEndGivesUpWhenTheCommandNeverEnds()
        RestartDevice()
        OpenAdjustment()
        ' The device only starts commands whose write covers 49501 (wire 9500), so 7 in 49510
        ' never returns to zero and WaitCMDEnd must give up within 5 to 9 s.
        Assert.True(WriteModBusValue(1, 49510, 1, New UShort() {7}))
        Dim sw = Stopwatch.StartNew()
        Assert.False(WaitCMDEnd(49510))
        Assert.InRange(sw.ElapsedMilliseconds, 5000, 9000)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Dim f = OpenAdjustment()
        Dim boxes = Answering(DialogResult.OK, Sub() f.HelpToolStripMenuItem2.PerformClick())
        Assert.Equal({GetXMLMessage("FormTitle")}, boxes)
    End Sub

    <Fact>
    Public Sub ExitAsksThenEndsTheRunAndSavesTheSettings()
        Dim f = OpenAdjustment()
        ' No keeps the window open; Yes then disposes it and the loader.
        Assert.Single(Answering(DialogResult.No, Sub() f.ExitToolStripMenuItem.PerformClick()))
        Assert.False(f.IsDisposed)
        Assert.Single(Answering(DialogResult.Yes, Sub() f.ExitToolStripMenuItem.PerformClick()))
        Assert.True(f.IsDisposed)
        Assert.True(m_mainForm.IsDisposed)
        ' Reload reads the stored settings, so DevicePort proves the port was saved on exit.
        Global.PXFAdjLoader.My.MySettings.Default.Reload()
        Assert.Equal(DevicePort, Global.PXFAdjLoader.My.MySettings.Default.SerialPort)
    End Sub

End Class
