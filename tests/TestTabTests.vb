''' <summary>
''' The Test tab as an operator runs it: AdjModule's Test*Click opens the test window of row
''' TestIndex of m_TestTable, its buttons drive the stand-in through the command block
''' 49501-49504 (kind at 49502, level or pattern at 49503).
''' </summary>
<Collection("UI")>
Public Class TestTabTests
    Implements IDisposable

    Public Sub New()
        If m_mainForm Is Nothing OrElse m_mainForm.IsDisposed Then OpenLoader()
        m_sendMBC.portNo = DevicePort
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes the port only when it is open, so the next constructor starts from a closed port
        ' whether or not the test touched it.
        If m_mainForm.SerialPort1.IsOpen Then m_mainForm.SerialPort1.Close()
    End Sub

    ''' <summary>
    ''' Reads count consecutive registers from unit 1 starting at addr and fails the test if the
    ''' read reports False. The default count of 1 gives a one-element array, so callers take (0).
    ''' </summary>
    Private Shared Function Reg(addr As Integer, Optional count As Integer = 1) As UShort()
        Dim data(count - 1) As UShort
        Assert.True(ReadModBusValue(1, addr, count, data))
        Return data
    End Function

    Private Shared Sub SetReg(addr As Integer, value As UShort)
        Assert.True(WriteModBusValue(1, addr, 1, New UShort() {value}))
    End Sub

    ''' <summary>
    ''' Last() returns the newest open form of type T and throws if there is none, which fails the
    ''' test when a Test*Click opened no window.
    ''' </summary>
    Private Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    <Fact>
    Public Sub RelayTestDrivesOutputJudgesAndEndRestoresCycle()
        ' Seeding 30 lets the test see 40307 switch to TEST_TC while the test runs and return to
        ' 30 on End.
        SetReg(40307, 30)
        TestRSO12Click(0)
        Dim f = Opened(Of TestRLForm)()
        f.Btn100.PerformClick()
        ' Row 0 with Btn100 writes kind 1 and pattern 4.
        Assert.Equal(New UShort() {1, 4}, Reg(49502, 2))
        Assert.Equal(TEST_TC, Reg(40307)(0))
        f.rbLEDOFFO0.Checked = True : f.rbCOPENO0.Checked = True
        f.rbLEDONO100.Checked = True : f.rbCOPENO100.Checked = True
        ' With these choices, LED off and contact open passes at 0, while LED on and contact open
        ' fails at 100.
        f.BtnJudge.PerformClick()
        Assert.Equal({"OK", "NG"}, {f.J0.Text, f.J100.Text})
        f.BtnEnd.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.Equal(New UShort() {0, 0}, Reg(49502, 2))
        Assert.Equal(30US, Reg(40307)(0))
    End Sub

    <Fact>
    Public Sub CurrentTestDrivesLevelsAndJudgesTypedValuesAgainstAcc()
        ' Btn50 writes pattern 2. Btn100 then changes only 49503, to 4.
        TestCO12Click(2)
        Dim f = Opened(Of TestCVForm)()
        f.Btn50.PerformClick()
        Assert.Equal(New UShort() {1, 2}, Reg(49502, 2))
        f.Btn100.PerformClick()
        Assert.Equal(4US, Reg(49503)(0))
        ' An empty entry is judged NG rather than skipped, as J100 shows.
        f.O0.Text = "3.9" : f.O50.Text = "12.2" : f.O100.Text = ""
        f.BtnJudge.PerformClick()
        Assert.Equal({"OK", "NG", "NG"}, {f.J0.Text, f.J50.Text, f.J100.Text})
        f.BtnEnd.PerformClick()
        Assert.Equal(New UShort() {0, 0}, Reg(49502, 2))
    End Sub

    <Fact>
    Public Sub DiCheckAsksEachInputJudgesItsBitAndReportsBeforeClearing()
        ' DiCheck takes no row argument, so the row is chosen through TestIndex.
        TestIndex = 13
        Dim asked As Integer = 0
        Dim report As String = Nothing
        ' Each prompt must name "Di" plus its 1-based count. Returning False at the fifth prompt
        ' stops after four inputs. Input n sets bit n-1 of 49505, so Di4 writes 8, and Di3 writes
        ' 0.
        DiCheck("Di", Function(msg)
                          asked += 1
                          Assert.Contains("Di" & asked, msg)
                          If asked = 5 Then Return False
                          ' The operator closes each input but leaves Di3 open.
                          SetReg(49505, If(asked = 3, 0, 1 << (asked - 1)))
                          Return True
                      End Function,
                Sub(msg)
                    report = msg
                    ' Kind still 1 and pattern 0 inside the report callback proves the report
                    ' comes before the clear.
                    Assert.Equal(New UShort() {1, 0}, Reg(49502, 2))
                End Sub)
        ' Each input gives one line ending in vbCrLf, and the declined fifth prompt adds none.
        Assert.Equal("Di1 : OK" & vbCrLf & "Di2 : OK" & vbCrLf & "Di3 : NG" & vbCrLf & "Di4 : OK" & vbCrLf, report)
        Assert.Equal(0US, Reg(49502)(0))
        Assert.True(mCloseFlag)
    End Sub

    <Fact>
    Public Sub DoCheckSendsItsPatternAndJudgeComparesTheAnswers()
        ' Position 9 at "2" means two outputs and four patterns, so Button4 is enabled.
        g_Pilc.m_pilc(9) = "2"
        TestDOClick(14)
        Dim f = Opened(Of TestDoForm)()
        f.Button4.PerformClick()
        ' Button4 sends pattern 3, one below the button number.
        Assert.Equal(New UShort() {1, 3}, Reg(49502, 2))
        ' Pattern 4 turns Do1 and Do2 on; the operator sees Do2's LED off.
        Pick(f.GroupBox4, "On") : Pick(f.GroupBox13, "Short")
        Pick(f.GroupBox29, "Off") : Pick(f.GroupBox21, "Short")
        f.BtnJudge.PerformClick()
        Assert.Equal({"OK", "OK"}, Verdicts(f.GroupBox61))
        ' For Do2 the LED verdict is NG while the output verdict stays OK.
        Assert.Equal({"NG", "OK"}, Verdicts(f.GroupBox69))
        f.BtnEnd.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.Equal(New UShort() {0, 0}, Reg(49502, 2))
    End Sub

    Private Shared Sub Pick(box As GroupBox, word As String)
        ' Single throws unless exactly one radio's text contains the word, so the word must be
        ' unique within its box.
        box.Controls.OfType(Of RadioButton)().Single(Function(r) r.Text.Contains(word)).Checked = True
    End Sub

    ''' <summary>LED verdict (the label tagged "LED") first, then the output verdict.</summary>
    Private Shared Function Verdicts(box As GroupBox) As String()
        Dim labels = box.Controls.OfType(Of Label)()
        ' A non-null Tag marks the LED label. Each box needs exactly one tagged label and one
        ' untagged label.
        Return {labels.Single(Function(l) l.Tag IsNot Nothing).Text, labels.Single(Function(l) l.Tag Is Nothing).Text}
    End Function

    <Fact>
    Public Sub TitleBarCloseEndsTestModeEvenAfterAnEarlierEnd()
        SetReg(40308, 20)
        ' Setting mCloseFlag shows that closing still ends test mode after it is already set.
        mCloseFlag = True
        TestRSO12Click(4)
        Dim rl = Opened(Of TestRLForm)()
        rl.Btn0.PerformClick()
        ' Btn0 on row 4 writes kind 2 and pattern 0.
        Assert.Equal(New UShort() {2, 0}, Reg(49502, 2))
        Assert.Equal(TEST_TC, Reg(40308)(0))
        ' Close() takes the title-bar path, not BtnEnd, yet 40308 returns to 20 and the kind is
        ' cleared.
        rl.Close()
        Assert.Equal(20US, Reg(40308)(0))
        Assert.Equal(0US, Reg(49502)(0))

        g_Pilc.m_pilc(9) = "1"
        TestDOClick(14)
        Dim dof = Opened(Of TestDoForm)()
        dof.Button2.PerformClick()
        Assert.Equal(New UShort() {1, 1}, Reg(49502, 2))
        dof.Close()
        Assert.Equal(New UShort() {0, 0}, Reg(49502, 2))
    End Sub

    <Fact>
    Public Sub EachTestButtonOpensTheFormOfItsRow()
        ' Each case holds the click handler, the row number and the expected form type. Rows 11
        ' and 12 share TestPFBCTClick.
        Dim cases = {({New Action(Of Integer)(AddressOf TestRSO12Click), 5, GetType(TestRLForm)}),
                     ({New Action(Of Integer)(AddressOf TestCO12Click), 9, GetType(TestCVForm)}),
                     ({New Action(Of Integer)(AddressOf TestRSVClick), 10, GetType(TestCVForm)}),
                     ({New Action(Of Integer)(AddressOf TestPFBCTClick), 11, GetType(TestCVForm)}),
                     ({New Action(Of Integer)(AddressOf TestPFBCTClick), 12, GetType(TestCVForm)}),
                     ({New Action(Of Integer)(AddressOf TestDOClick), 15, GetType(TestDoForm)})}
        g_Pilc.m_pilc(11) = "2"
        For Each c In cases
            Dim before = Application.OpenForms.Count
            ' Each call must add exactly one form, titled from the row's ATITLE, and leave
            ' TestIndex at that row.
            CType(c(0), Action(Of Integer))(c(1))
            Dim f = Application.OpenForms(Application.OpenForms.Count - 1)
            Assert.Equal(before + 1, Application.OpenForms.Count)
            Assert.IsType(c(2), f)
            Assert.Equal(m_TestTable.Rows(c(1)).Item("ATITLE"), f.Text)
            Assert.Equal(c(1), TestIndex)
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub DoCountFromPilcSetsThePatternCount()
        ' Each case gives the character and the expected GetDoNum results for positions 9 and 11.
        ' Position 11 turns "3" into 0, and non-digits give 0 at both positions.
        For Each c In {({"0", 0, 0}), ({"1", 1, 1}), ({"2", 2, 2}), ({"3", 3, 0}), ({"A", 0, 0}), ({" ", 0, 0})}
            g_Pilc.m_pilc(9) = c(0) : g_Pilc.m_pilc(11) = c(0)
            Assert.Equal(c(1), GetDoNum(9))
            Assert.Equal(c(2), GetDoNum(11))
        Next
        ' Do4-5 reads position 11; 1, 2 and 3 outputs give 2, 4 and 8 CHECK patterns.
        g_Pilc.m_pilc(11) = "0"
        For Each c In {({"1", 2}), ({"2", 4}), ({"3", 8})}
            g_Pilc.m_pilc(9) = c(0)
            TestDOClick(14)
            Dim f = Opened(Of TestDoForm)()
            ' Of the eight pattern buttons, 2^n are enabled for n outputs.
            Assert.Equal(c(1), {f.Button1, f.Button2, f.Button3, f.Button4, f.Button5, f.Button6, f.Button7, f.Button8}.Count(Function(b) b.Enabled))
            f.Close()
        Next
        ' On row 15 with position 11 at "0", Button1 is disabled and the first output label reads
        ' Do4.
        TestDOClick(15)
        Dim f45 = Opened(Of TestDoForm)()
        Assert.False(f45.Button1.Enabled)
        Assert.Equal("Do4", f45.lblDO1.Text)
        f45.Close()
    End Sub

End Class
