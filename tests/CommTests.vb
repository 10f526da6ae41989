''' <summary>The loader's communication jobs against the device stand-in (stubs/).</summary>
Public Class CommTests

    Private Shared Function Row(abbr As String) As DataRow
        ' The hash table gives the row index for an abbreviation.
        Return m_dataTable.Rows(CInt(m_AbbrNameHashtable(abbr)))
    End Function

    ''' <summary>One register of a station, read through the loader's own request.</summary>
    Private Shared Function DeviceWord(f As mainForm, station As Integer, address As Integer) As UShort
        ' Each read opens the port and asks for one word with function 03; the Finally closes the
        ' port even when an assert fails, so the next Connect can open it.
        Assert.True(f.Connect())
        Try
            Assert.True(f.RcvCommand(3, station, address, 1))
            Return m_sendMBC.ReadWordData(0)
        Finally
            f.SerialPort1.Close()
        End Try
    End Function

    Private Shared Sub WriteDevice(f As mainForm, station As Integer, address As Integer, value As UShort)
        Assert.True(f.Connect())
        Assert.True(f.SndCommand(station, address, 1, {value}))
        f.SerialPort1.Close()
    End Sub

    <Fact>
    Public Sub UploadAfterDownloadReadsBackWhatWasWritten()
        RestartDevice()
        Dim f = OpenLoader()
        SelectStationItem = "1"
        ' 40900 is preset to 5 so that restoring it after the download can be seen.
        WriteDevice(f, 1, 40900, 5)
        Row("PVOF")("PCValue") = -500
        Using New BoxAnswerer(DialogResult.Yes)
            Click(f, "DownLoad_Click")
        End Using
        ' SCC was set for the transfer, 40900 cleared and then given back its value.
        Assert.Equal(1US, DeviceWord(f, 1, 40908))
        Assert.Equal(5US, DeviceWord(f, 1, 40900))
        ' -500 sent as an unsigned 16-bit word is 65536 - 500 = 65036.
        Assert.Equal(65036US, DeviceWord(f, 1, 40346))

        Row("PVOF")("PCValue") = 0
        Using New BoxAnswerer(DialogResult.Yes)
            Click(f, "UpLoad_Click")
        End Using
        Assert.Equal(-500L, CLng(Row("PVOF")("PCValue")))
        ' PVOF is shown with one decimal place, so -500 reads -50.0.
        Assert.Equal("-50.0", f.DataGridView1.Item("Value", CInt(m_AbbrNameHashtable("PVOF"))).Value)
        Assert.Equal("PXF4ATC0030200", f.PILCToolStripStatusLabel.Text.Trim())
        Assert.Equal("SN00000001", f.SerNoToolStripStatusLabel.Text)
        ' &H9E4D is 40525, the register that the Fix sequence writes F864 into.
        Assert.Equal(&HF864US, DeviceWord(f, 1, &H9E4D))
    End Sub

    <Fact>
    Public Sub CompareMarksTheRegisterChangedOnTheDevice()
        RestartDevice()
        Dim f = OpenLoader()
        SelectStationItem = "1"
        Assert.True(f.Connect())
        ' All parameters are downloaded, then 40343 is changed on the device behind the loader.
        Assert.True(f.SndData(1, False))
        f.SerialPort1.Close()
        WriteDevice(f, 1, 40343, 3)
        Using New BoxAnswerer(DialogResult.Yes)
            Click(f, "ToolStripMenuItemCompare_Click")
        End Using
        Dim pvd = CInt(m_AbbrNameHashtable("PVd"))
        Assert.Equal(f.m_BKColor(COMPARE_BK_COLOR), f.DataGridView1.Item("Name", pvd).Style.BackColor)
        ' The tooltip gives the device's value, 3.
        Assert.Equal("3", f.DataGridView1.Item("Name", pvd).ToolTipText)
        Click(f, "ToolStripMenuItemCList_Click")
        ' Of the parameters just downloaded only the changed one differs; the version rows
        ' (3xxxx, never downloaded) differ from the file's defaults as well.
        Dim listed = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Visible).Select(Function(r) r.Index)
        ' Only rows at 40000 and above are compared, because the 3xxxx rows differ anyway.
        Assert.Equal({pvd}, listed.Where(Function(i) CLng(m_dataTable.Rows(i)("Adress")) >= 40000).ToArray())
    End Sub

    <Fact>
    Public Sub StationChosenInStationSelectIsTheOneTheUploadReads()
        RestartDevice("--stations", "1,2")
        Dim f = OpenLoader()
        ' Only station 2 gets 77, so reading it back shows which station the upload used.
        WriteDevice(f, 2, 40347, 77)
        Dim choose As New StationSelect()
        choose.Show()
        choose.ComboBoxStation.Text = "2"
        Click(choose, "Ok_Button_Click")
        Assert.Equal("2", SelectStationItem)
        Using New BoxAnswerer(DialogResult.Yes)
            Click(f, "UpLoad_Click")
        End Using
        ' Station 1 is restored for the tests that follow.
        SelectStationItem = "1"
        Assert.Equal(77L, CLng(Row("tF")("PCValue")))
    End Sub

    <Fact>
    Public Sub MultiStationDownloadMarksAnsweringStationsOkAndASilentOneNg()
        RestartDevice("--stations", "1,2")
        Dim f = OpenLoader()
        Row("tF")("PCValue") = 88
        Dim multi As New MultiStation(f)
        multi.Show()
        ' Each SEL box is ticked by a mouse click on it, and the focus then moves to Download, so
        ' the count comes from the window's own validation of the ticks.
        Dim g = multi.DataGridView1
        ' Station 3 is not configured on the device, which then sends no reply, so its row must
        ' end NG.
        For Each station In {1, 2, 3}
            ' The centre of the SEL cell in row station - 1 is where the click lands.
            Dim box = g.GetCellDisplayRectangle(0, station - 1, False)
            Dim press As New MouseEventArgs(MouseButtons.Left, 1, box.X + box.Width \ 2, box.Y + box.Height \ 2, 0)
            CallPrivate(g, "OnMouseDown", press)
            CallPrivate(g, "OnMouseUp", press)
            CallPrivate(g, "OnMouseClick", press)
        Next
        multi.ActiveControl = multi.BtnDownLoad
        Assert.Equal("3", multi.SelectStationNum.Text)
        Using New BoxAnswerer(DialogResult.Yes)
            Click(multi, "BtnDownLoad_Click")
        End Using
        Dim result = Function(i As Integer) CStr(multi.DataGridView1.Item("RAL", i).Value)
        Assert.Equal({"OK", "OK", "NG"}, {result(0), result(1), result(2)})
        Assert.Equal(GetXMLMessage("errorDataAnswer"), multi.DataGridView1.Item("CMT", 2).Value)
        Assert.Equal("1", multi.SendStationNGNum.Text)
        Assert.Equal(MessageOutKind.OutPutOnly, MessageOutNum)
        multi.Close()
        ' Station 2 must hold the 88 that was downloaded.
        Assert.Equal(88US, DeviceWord(f, 2, 40347))
    End Sub

    <Fact>
    Public Sub PortListBaudParityAndCommunicationReset()
        Dim f = OpenLoader()
        ' Opening the list refreshes it (Mono's ToolStripComboBox raises no Click).
        f.cmbPortName.Items.Clear()
        CallPrivate(f.cmbPortName, "OnDropDown", EventArgs.Empty)
        Assert.Contains(DevicePort, f.cmbPortName.Items.Cast(Of String)())
        f.cmbPortName.SelectedItem = DevicePort
        Assert.Equal(DevicePort, m_sendMBC.portNo)

        Click(f, "ToolStripMenuItemBR19200_Click")
        Click(f, "ToolStripMenuItemPTOdd_Click")
        Assert.Equal({False, True, False, False}, {f.ToolStripMenuItemBR9600.Checked, f.ToolStripMenuItemBR19200.Checked, f.ToolStripMenuItemBR38400.Checked, f.ToolStripMenuItemBR115k.Checked})
        Assert.Equal({True, False}, {f.ToolStripMenuItemPTOdd.Checked, f.ToolStripMenuItemPTNone.Checked})
        SelectStationItem = "7"
        Click(f, "ToolStripButtonCommSet_Click")
        ' Communication reset returns to 38400 baud, no parity and station 1.
        Assert.Equal({True, True, "1"}, {f.ToolStripMenuItemBR38400.Checked, f.ToolStripMenuItemPTNone.Checked, SelectStationItem})
    End Sub

    <Fact>
    Public Sub LoaderOpenedToUploadReadsTheDeviceAsItIsShown()
        RestartDevice("--pilc", "PXF5RCV0030300")
        Dim f = OpenLoader()
        SelectStationItem = "1"
        WriteDevice(f, 1, 40347, 42)
        ' Mode 2 makes Shown upload from the device and then reset the mode to 0.
        m_ModeSelect = 2
        CallPrivate(f, "mainForm_Shown", f, EventArgs.Empty)
        Assert.Equal(0, m_ModeSelect)
        Assert.Equal(42L, CLng(Row("tF")("PCValue")))
        Assert.Equal("PXF5RCV0030300", f.PILCToolStripStatusLabel.Text.Trim())
    End Sub

    <Fact>
    Public Sub SilentStationIsRetriedAndAnExceptionReplyEndsAtOnce()
        ' 40500-40510 becomes a hole, which the device answers with exception 02.
        RestartDevice("--hole", "40500-40510")
        Dim f = OpenLoader()
        Assert.True(f.Connect())
        Try
            Dim watch = Stopwatch.StartNew()
            ' Station 3 never answers, so the request takes more than three times 400 ms before it
            ' fails.
            Assert.False(f.RcvCommand(3, 3, 40341, 1))
            Assert.Equal(GetXMLMessage("errorDataAnswer"), f.CommunicationResult.Text)
            Assert.True(watch.ElapsedMilliseconds > 3 * 400)
            watch.Restart()
            ' An exception reply ends the request at once, in under 400 ms, with ErrorNo 11 and
            ' Modbus code 2.
            Assert.False(f.RcvCommand(3, 1, 40505, 1))
            Assert.True(watch.ElapsedMilliseconds < 400)
            Assert.Equal({11, 2}, {CInt(m_sendMBC.ErrorNo), CInt(m_sendMBC.ModbusErrNo)})
            Assert.Equal(GetXMLMessage("errorCODE2"), f.CommunicationResult.Text)
        Finally
            f.SerialPort1.Close()
        End Try
    End Sub

End Class
