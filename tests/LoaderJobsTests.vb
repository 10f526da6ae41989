Imports System.Reflection

''' <summary>The loader window's jobs that need no controller, through the program's own code.</summary>
Public Class LoaderJobsTests

    ''' <summary>
    ''' The program's settings object; every read returns the shared Default instance, so a change
    ''' made here is seen by the open loader and by the Reload and Save calls in the options test.
    ''' </summary>
    Private Shared ReadOnly Property Settings As Global.PXFAdjLoader.My.MySettings
        Get
            Return Global.PXFAdjLoader.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' Looks up a row's abbreviation in the table that the open loader filled. The grid row and the
    ''' data-table row share this index, so Row, Cell and the row checks all rest on it. For an
    ''' abbreviation missing from the table the lookup gives Nothing, and CInt turns that into 0,
    ''' the first row.
    ''' </summary>
    Private Shared Function Idx(abbr As String) As Integer
        Return CInt(m_AbbrNameHashtable(abbr))
    End Function

    ''' <summary>
    ''' The data-table row behind a grid row. Its PCValue, Min, Max and Formula columns are what the
    ''' loader's jobs change, so the tests read and set them here directly.
    ''' </summary>
    Private Shared Function Row(abbr As String) As DataRow
        Return m_dataTable.Rows(Idx(abbr))
    End Function

    ''' <summary>
    ''' Defaults to the Value column; other tests pass Unit or Mask to reach the other cells of the
    ''' same row.
    ''' </summary>
    Private Shared Function Cell(f As mainForm, abbr As String, Optional column As String = "Value") As DataGridViewCell
        Return f.DataGridView1.Item(column, Idx(abbr))
    End Function

    ''' <summary>
    ''' The raw device value, which the tests compare instead of the shown text: SV shown as 30.0 is
    ''' held as 300.
    ''' </summary>
    Private Shared Function PC(abbr As String) As Long
        Return CLng(Row(abbr)("PCValue"))
    End Function

    ''' <summary>The loader with every row shown.</summary>
    Private Shared Function OpenAll() As mainForm
        ' OpenLoader closes the previous loader and clears its tables first, so each test starts
        ' from the resource values.
        Dim f = OpenLoader()
        ' The All list makes every row visible, which the row counts and the Shown checks depend
        ' on.
        Click(f, "ToolStripMenuItemAllList_Click")
        Return f
    End Function

    ''' <summary>Types (or picks, in a list cell) a value in a row's Value cell and leaves it.</summary>
    Private Shared Sub Enter(f As mainForm, abbr As String, text As String)
        Dim g = f.DataGridView1
        ' The edit must run on the row's Value cell, so that cell is made current before the edit
        ' starts.
        g.CurrentCell = Cell(f, abbr)
        g.BeginEdit(True)
        ' A list cell edits through a ComboBox, so the entry is picked as an item rather than
        ' typed.
        If TypeOf g.EditingControl Is ComboBox Then
            CType(g.EditingControl, ComboBox).SelectedItem = text
        Else
            g.EditingControl.Text = text
        End If
        ' The commit is what makes the loader check and convert the entry; after it, PCValue holds
        ' the new raw value or, on a refused entry, the old one.
        g.EndEdit()
        ' If the commit leaves the cell still editing, the edit is cancelled so that the next
        ' Enter starts from a cell that is not in edit mode.
        If g.IsCurrentCellInEditMode Then g.CancelEdit()
        ' Lets queued messages run so the grid's follow-up work is finished before the test reads
        ' any result.
        Application.DoEvents()
    End Sub

    Private Shared Function Shown(f As mainForm) As String()
        ' The lists hide rows rather than remove them, so the visible rows, in grid order, are
        ' what a list holds.
        Return f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Visible).Select(Function(r) CStr(r.Cells("AbbrName").Value)).ToArray()
    End Function

    Private Shared Function TempFile(ext As String) As String
        ' A new name on each call keeps the test files from clashing; the extension is what the
        ' import or save under test expects.
        Return IO.Path.Combine(IO.Path.GetTempPath(), "loaderjobs-" & Guid.NewGuid().ToString("N") & ext)
    End Function

    <Fact>
    Public Sub ListsShowUpdatedAndErrorRowsAndTheCurrentRowIsDescribed()
        Dim f = OpenAll()
        ' The full table has 52 rows, all shown after OpenAll.
        Assert.Equal(52, Shown(f).Length)
        Enter(f, "SV", "30")
        Enter(f, "LEV3", "1")
        ' Written straight into the table, this raw value skips the entry checks, so after
        ' recalculation tF becomes the one error row, while SV and LEV3 are the two updated rows.
        Row("tF")("PCValue") = 9500
        ' Recalculation and GridValueCompare redo the shown values and the counts that the status
        ' bar reports: 2 updated, 1 error.
        f.Recalculation(2)
        f.GridValueCompare()
        Assert.Equal({"2", "1"}, {f.StatusStripUpdate.Text.Trim(), f.StatusStripError.Text.Trim()})
        Click(f, "ToolStripMenuItemUpdateList_Click")
        Assert.Equal({"SV", "LEV3"}, Shown(f))

        ' Return after an edit moves down the list, Down at its end stays, and Up goes back, with the
        ' list's rows kept in view.
        Dim g = f.DataGridView1
        ' The rows of the current list that the grid has on screen; the grid is refreshed before
        ' each use so that this matches the current position.
        Dim displayed = Function() Shown(f).Where(Function(a) g.Rows(Idx(a)).Displayed).ToArray()
        g.Focus()
        g.BeginEdit(True)
        g.EditingControl.Text = "40"
        ' Enter in the editing box commits 40 and moves to LEV3, the next row of the list.
        Press(g.EditingControl, Keys.Enter)
        Assert.Equal({"40", "LEV3"}, {CStr(Cell(f, "SV").Value), CStr(g.CurrentRow.Cells("AbbrName").Value)})
        g.Refresh()
        Assert.Equal({"SV", "LEV3"}, displayed())
        ' LEV3 is the last row of the list, so Down leaves the current row where it is.
        Press(g, Keys.Down)
        Assert.Equal(Idx("LEV3"), g.CurrentCellAddress.Y)
        Press(g, Keys.Up)
        g.Refresh()
        Assert.Equal(Idx("SV"), g.CurrentCellAddress.Y)
        Assert.Equal({"SV", "LEV3"}, displayed())

        Click(f, "ToolStripMenuItemErrorList_Click")
        ' The error list holds only tF; the combined list that follows puts the error row before
        ' the updated rows.
        Assert.Equal({"tF"}, Shown(f))
        Click(f, "ToolStripMenuItemUAndEList_Click")
        Assert.Equal({"tF", "SV", "LEV3"}, Shown(f))
        Click(f, "ToolStripMenuItemAllList_Click")
        Assert.Equal(52, Shown(f).Length)

        ' Making PVF current fills the text box with the select-description message followed by
        ' the row's abbreviation and its description.
        f.DataGridView1.CurrentCell = Cell(f, "PVF")
        Assert.StartsWith(GetXMLMessage("SelectDiscription"), f.RichTextBox1.Text)
        Assert.EndsWith("  PVF: " & CStr(Row("PVF")("Discription")), f.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub NumericEntryIsRangeCheckedAndTheSvLimitsFollowSvlAndSvh()
        Dim f = OpenAll()
        ' Each triple holds an abbreviation, the entered text and the message key expected. Each
        ' refused entry must leave the raw value as it was and show that message in the result
        ' box.
        For Each refused In {({"SV", "200", "errorInput3"}), ({"SV", "x", "errorInput2"}), ({"SVH", "-5", "errorSvhSvL"}), ({"PVF", "-1", "errorPvTPvb"})}
            Dim before = PC(refused(0))
            Enter(f, refused(0), refused(1))
            Assert.Equal(before, PC(refused(0)))
            Assert.Equal(GetXMLMessage(refused(2)), f.CommunicationResult.Text)
        Next
        ' After all four refusals SV still shows its start value.
        Assert.Equal("25.0", Cell(f, "SV").Value)

        ' SVL 10 sets SV's limits to 100 and 1500 raw. SV 5 is 50 raw, below the new Min, so SV
        ' keeps 250; 30 gives 300 and is accepted.
        Enter(f, "SVL", "10")
        Assert.Equal({100L, 1500L}, {CLng(Row("SV")("Min")), CLng(Row("SV")("Max"))})
        Enter(f, "SV", "5")
        Assert.Equal(250L, PC("SV"))
        Enter(f, "SV", "30")
        Assert.Equal(300L, PC("SV"))
        Assert.Equal("30.0", Cell(f, "SV").Value)
        ' The updated colour marks a value that differs from the loaded one.
        Assert.Equal(f.m_CharColor(UPDATE_ITEM_COLOR), Cell(f, "SV").Style.ForeColor)
        ' Back at 25, the loaded value, the colour returns to normal: the colour follows the
        ' comparison, not the fact that an edit happened.
        Enter(f, "SV", "25")
        Assert.Equal(f.m_CharColor(NORMAL_ITEM_COLOR), Cell(f, "SV").Style.ForeColor)
    End Sub

    <Fact>
    Public Sub ListEntriesRescaleTheRangeSetAlarmLimitsAndUnits()
        Dim f = OpenAll()
        ' Choosing 0 in PVd's list rescales PVF from raw 1500, shown 150.0, to raw 150, shown 150:
        ' the shown range stays and the decimal goes.
        Enter(f, "PVd", "0")
        Assert.Equal({0L, 150L}, {PC("PVd"), PC("PVF")})
        Assert.Equal("150", Cell(f, "PVF").Value)
        Assert.Equal(f.m_CharColor(UPDATE_ITEM_COLOR), Cell(f, "PVd").Style.ForeColor)

        ' A1tP 5 puts formula 2 and the range -10000 to 10000 on alarm 1's limit rows, while alarm
        ' 2 keeps formula 1.
        Enter(f, "A1tP", "5")
        Assert.Equal({2L, -10000L, 10000L}, {CLng(Row("AL1 A1-L")("Formula")), CLng(Row("AL1 A1-L")("Min")), CLng(Row("A1-H")("Max"))})
        Assert.Equal(1L, CLng(Row("AL2 A2-L")("Formula")))

        ' The unit list stores the item's index, 1 for °F, and writes the unit into the Unit
        ' column of the range rows such as PVb.
        Enter(f, "PVU", "°F")
        Assert.Equal(1L, PC("PVU"))
        Assert.Equal("°F", Cell(f, "PVb", "Unit").Value)
    End Sub

    <Fact>
    Public Sub BinaryHexAndTimeEntriesAndTheMaskBitCheckBox()
        Dim f = OpenAll()
        ' OPT takes binary digits: 1010 is stored as 10 and shown back as 1010, while 12 holds a
        ' digit that is not binary and is refused.
        Enter(f, "OPT", "1010")
        Assert.Equal({10L, "1010"}, {PC("OPT"), Cell(f, "OPT").Value})
        Enter(f, "OPT", "12")
        Assert.Equal(GetXMLMessage("errorInput2"), f.CommunicationResult.Text)
        ' dSP1 takes hex: ff is stored as 255 and shown padded to four digits, 00FF.
        Enter(f, "dSP1", "ff")
        Assert.Equal({255L, "00FF"}, {PC("dSP1"), Cell(f, "dSP1").Value})
        ' The part after the point counts in sixties: 2.05 gives 2*60+5 = 125. In 1.75 that part
        ' is 75, above 59, so the entry is refused and 125 stays.
        Enter(f, "tIM1", "2.05")
        Assert.Equal(125L, PC("tIM1"))
        Enter(f, "tIM1", "1.75")
        Assert.Equal(125L, PC("tIM1"))

        ' Bit n of dSP1 is set while the mask box of its row (P 0, i 1, d 2) is clear; a tick flips it.
        Enter(f, "dSP1", "0002")
        ' With dSP1 at 0002 only bit 1 is set, so i's box is clear while P's and d's are ticked.
        Assert.Equal({True, False, True}, {CBool(Cell(f, "P", "Mask").Value), CBool(Cell(f, "i", "Mask").Value), CBool(Cell(f, "d", "Mask").Value)})
        ' Raises the grid's content-click on a Mask cell as a user's click does; DoEvents lets the
        ' loader's handling finish before the checks.
        Dim tick = Sub(abbr As String)
                       f.DataGridView1.CurrentCell = Cell(f, abbr, "Mask")
                       CallPrivate(f.DataGridView1, "OnCellContentClick", New DataGridViewCellEventArgs(0, Idx(abbr)))
                       Application.DoEvents()
                   End Sub
        ' P's box was ticked, so the tick clears it and sets bit 0: 2 becomes 3.
        tick("P")
        Assert.Equal({3L, "0003"}, {PC("dSP1"), Cell(f, "dSP1").Value})
        Assert.False(CBool(Cell(f, "P", "Mask").Value))
        ' i's box was clear, so the tick sets it and clears bit 1: 3 becomes 1.
        tick("i")
        Assert.Equal(1L, PC("dSP1"))
        Assert.True(CBool(Cell(f, "i", "Mask").Value))
    End Sub

    <Fact>
    Public Sub InputCheckRangeAndPairRules()
        Dim f = OpenLoader()
        ' InputCheck reads the limits from the form's m_tParameter, so the lambda copies the row's
        ' Min, Max, InpMin and InpMax into it before each call.
        Dim check = Function(abbr As String, value As Double, pcValue As Long) As Integer
                        With Row(abbr)
                            f.m_tParameter.Min = CLng(.Item("Min")) : f.m_tParameter.Max = CLng(.Item("Max"))
                            f.m_tParameter.InpMin = CDbl(.Item("InpMin")) : f.m_tParameter.InpMax = CDbl(.Item("InpMax"))
                        End With
                        Return CInt(CallPrivate(f, "InputCheck", Idx(abbr), value, pcValue))
                    End Function
        Assert.Equal(0, check("SV", 30, 300))
        ' -1 marks a value out of range, whether on the entered value (150.1) or on the raw value
        ' (1501).
        Assert.Equal(-1, check("SV", 150.1, 1501))
        Assert.Equal(-1, check("SV", 30, 1501))
        ' -2 is the PVF/PVb pair rule: PVF 0 and PVb 150 each fail against the other's loaded
        ' value.
        Assert.Equal(-2, check("PVF", 0, 0))
        Assert.Equal(-2, check("PVb", 150, 1500))
        ' With PVb at -1999 raw, PVF 8001 passes and 8002 fails, so the pair's gap may reach 10000
        ' raw (8001+1999) but not 10001.
        Row("PVb")("PCValue") = -1999
        Assert.Equal(-2, check("PVF", 800.2, 8002))
        Assert.Equal(0, check("PVF", 800.1, 8001))
        ' -3 is the SVH/SVL pair rule.
        Assert.Equal(-3, check("SVH", 0, 0))
        Assert.Equal(-3, check("SVL", 150, 1500))
        ' InputCheck reads Formula from the row itself, not from m_tParameter; with Formula 5, tF
        ' passes 99999 raw.
        Row("tF")("Formula") = 5
        Assert.Equal(0, check("tF", 0, 99999))
    End Sub

    <Fact>
    Public Sub ComboItemsAreNumberedByChildPositionInTheirMajorRange()
        OpenLoader()
        ' Items carry a two-digit number and a colon before the text, numbered from 00.
        Assert.Equal("00: 0.0 to 150.0 °C / 32.0 to 302.0 °F", getXMLComboItem(1, 0))
        Assert.StartsWith("37: ", getXMLComboItem(1, 37))
        Assert.StartsWith("45: ", getXMLComboItem(1, 45))
        ' Numbers past the last item, 45 here, give an empty string, while an unknown group ID
        ' throws.
        Assert.Equal("", getXMLComboItem(1, 46))
        Assert.Throws(Of NullReferenceException)(Function() getXMLComboItem(99, 0))

        ' The shared combo document is swapped for a small one and put back in Finally, so the
        ' later tests see the real items.
        Dim kept = xmlComboboxDoc
        Try
            xmlComboboxDoc = New Xml.XmlDocument()
            ' 13 lies outside 10 to 12, so the second range answers; position 13-11 = 2 has no
            ' child there, which gives an empty string.
            xmlComboboxDoc.LoadXml("<G><ComboboxGroup ID=""7""><Major StartNo=""10"" EndNo=""12""><Details Name=""a""/><!-- c --><Details Name=""c""/></Major><Major StartNo=""11"" EndNo=""20""><Details Name=""x""/><Details Name=""y""/></Major></ComboboxGroup></G>")
            ' The first range holding the number wins, and a comment takes a position too.
            Assert.Equal({"a", "", "c", ""}, Enumerable.Range(10, 4).Select(Function(n) getXMLComboItem(7, n)).ToArray())
        Finally
            xmlComboboxDoc = kept
        End Try
    End Sub

    <Fact>
    Public Sub ComboboxSelectFormPreselectsAndAppliesTheChoiceOrNothingOnCancel()
        Dim f = OpenAll()
        Dim r = Idx("PVt")
        ' PVt's Value cell is a button cell, and the selection form works on that cell and its
        ' row.
        Dim btn = CType(Cell(f, "PVt"), DataGridViewButtonCell)
        Using form As New ComboboxSelectForm(btn, r)
            form.Show()
            ' 46 items, 00 to 45; with PVt at raw 0, item 0 is preselected.
            Assert.Equal(46, form.ItemListBox.Items.Count)
            Assert.Equal(0, form.ItemListBox.SelectedIndex)
            form.ItemListBox.SelectedIndex = 6
            Click(form, "Cancel_Button_Click")
        End Using
        ' Cancel drops the choice of item 6, so PVt stays at 0.
        Assert.Equal(0L, PC("PVt"))
        Row("PVt")("PCValue") = 40
        Using form As New ComboboxSelectForm(btn, r)
            form.Show()
            ' The raw value 40 preselects item 40.
            Assert.Equal("40: 2.00 to 10.00 V DC", form.ItemListBox.SelectedItem)
            form.ItemListBox.SelectedIndex = 6
            Click(form, "Ok_Button_Click")
        End Using
        ' OK stores the chosen index as the raw value, writes the item's text into the button, and
        ' resets the range rows PVb, PVF and PVd to -1999, 6000 and 1, so PVF shows 600.0.
        Assert.Equal(6L, PC("PVt"))
        Assert.Equal(getXMLComboItem(1, 6), btn.Value)
        Assert.Equal({-1999L, 6000L, 1L}, {PC("PVb"), PC("PVF"), PC("PVd")})
        Assert.Equal("600.0", Cell(f, "PVF").Value)
        Assert.Equal(f.m_CharColor(UPDATE_ITEM_COLOR), btn.Style.ForeColor)
    End Sub

    <Fact>
    Public Sub SavedPxfLoadsBackToTheSameValuesAndRowsInErrorStopTheSave()
        Dim f = OpenAll()
        Enter(f, "PVU", "°F")
        Enter(f, "OPT", "0110")
        Enter(f, "dSP1", "0005")
        ' SV is still being typed when Save is chosen: the save takes the typed value.
        f.DataGridView1.CurrentCell = Cell(f, "SV")
        f.DataGridView1.BeginEdit(True)
        f.DataGridView1.EditingControl.Text = "30"
        Dim path = TempFile(".pxf")
        ' The answerer says Yes to the confirmation and types the path into the save dialog.
        Using d As New DialogAnswerer(DialogResult.Yes, path)
            Click(f, "CSVSave_Click")
            ' A clean save raises only the confirmation box.
            Assert.Equal({GetXMLMessage("SaveConfirmMessage")}, d.Texts.ToArray())
        End Using
        ' Raw values and shown texts at save time are kept to compare with the loader after the
        ' file is read back.
        Dim saved = m_dataTable.Rows.Cast(Of DataRow)().Select(Function(x) CLng(x("PCValue"))).ToArray()
        Dim texts = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells("Value").Value)).ToArray()
        ' The file opens with the CONSTVER1 line and holds SV at 300, the value still being typed.
        Assert.StartsWith(CONSTVER1, IO.File.ReadAllLines(path)(0))
        Assert.Contains("SV,300", IO.File.ReadAllLines(path))

        ' A fresh loader starts again at SV 250, so the load visibly changes it.
        f = OpenAll()
        Assert.Equal(250L, PC("SV"))
        Using New DialogAnswerer(DialogResult.Yes, path)
            Click(f, "CSVLoad_Click")
        End Using
        Assert.Equal(saved, m_dataTable.Rows.Cast(Of DataRow)().Select(Function(x) CLng(x("PCValue"))).ToArray())
        Assert.Equal(texts, f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells("Value").Value)).ToArray())
        ' The loaded file's path becomes the loader's current file name.
        Assert.Equal(path, f.m_CSVFileName)

        ' Raw 2000 is beyond SV's range, so after recalculation SV is an error row.
        Row("SV")("PCValue") = 2000
        f.Recalculation(2)
        f.GridValueCompare()
        ' With the file removed first, its absence after the save shows that nothing was written.
        IO.File.Delete(path)
        Using d As New DialogAnswerer(DialogResult.Yes, path)
            Click(f, "CSVSave_Click")
            ' Two boxes: the confirmation, then the error box giving the errorInput4 message and
            ' the row SV.
            Assert.Equal(2, d.Texts.Count)
            Assert.Contains(GetXMLMessage("errorInput4") & vbCrLf & vbCrLf & "SV" & vbCrLf, d.Texts(1))
        End Using
        Assert.False(IO.File.Exists(path))
    End Sub

    <Fact>
    Public Sub PxrAndPxgFilesLandConvertedInTheGrid()
        Dim f = OpenAll()
        Dim pxr = TempFile(".pxr")
        ' Names may be quoted ("P"), and a file name differs from the row name for several rows
        ' (I, FILTER, RANGE_L, RANGE_H); UNKNOWN matches no row.
        IO.File.WriteAllLines(pxr, {"""P"",2.5", "I,30", "FILTER,3", "SV,40", "RANGE_L,-10", "RANGE_H,300", "UNKNOWN,1"})
        Using New DialogAnswerer(DialogResult.Yes, pxr)
            Click(f, "PXRToolStripMenuItem_Click")
        End Using
        Assert.Equal(GetXMLMessage("pxrMessage"), f.CommunicationResult.Text)
        Dim shown = Function(abbr As String) CStr(Cell(f, abbr).Value)
        ' Read in order: P 2.5 gives 25, SV 40 gives 400, RANGE_L -10 gives PVb -100 and RANGE_H
        ' 300 gives PVF 3000; FLo1 and FLo2 change too, though the file names neither.
        Assert.Equal({25L, 30L, 20L, 1050L, -50L, 400L, -100L, 3000L}, {"P", "i", "tF", "FLo1", "FLo2", "SV", "PVb", "PVF"}.Select(AddressOf PC).ToArray())
        Assert.Equal({"2.5", "2.0", "105.0", "40.0", "-10.0", "300.0"}, {"P", "tF", "FLo1", "SV", "PVb", "PVF"}.Select(shown).ToArray())

        Dim pxg = TempFile(".pxg")
        IO.File.WriteAllLines(pxg, {"GAIN,0", "TRIG,4", "FULL_L,-4", "SETV,12.5", "FREQ,30"})
        Using New DialogAnswerer(DialogResult.Yes, pxg)
            Click(f, "PXGToolStripMenuItem_Click")
        End Using
        ' GAIN 0 gives P 1 (shown 0.1), TRIG 4 gives CtRL 2, FULL_L -4 gives FLo1 -50 and SETV
        ' 12.5 gives SV 125.
        Assert.Equal({1L, 2L, 1L, -50L, 125L}, {"P", "CtRL", "SPEd", "FLo1", "SV"}.Select(AddressOf PC).ToArray())
        Assert.Equal({"0.1", "2", "12.5"}, {"P", "CtRL", "SV"}.Select(shown).ToArray())
        ' The same file again gives the same values (FREQ adds onto its start value, 0).
        Dim first = m_dataTable.Rows.Cast(Of DataRow)().Select(Function(x) CLng(x("PCValue"))).ToArray()
        Using New DialogAnswerer(DialogResult.Yes, pxg)
            Click(f, "PXGToolStripMenuItem_Click")
        End Using
        Assert.Equal(first, m_dataTable.Rows.Cast(Of DataRow)().Select(Function(x) CLng(x("PCValue"))).ToArray())
    End Sub

    <Fact>
    Public Sub ReportHasBlockHeadingsAndValuesSavesAsTextPrintsAndTakesAPrintFont()
        Dim f = OpenAll()
        Enter(f, "SV", "30")
        ' The report is built from the grid and the two status-bar texts.
        Dim rpt As New Report(f.DataGridView1, f.PILCToolStripStatusLabel.Text, f.SerNoToolStripStatusLabel.Text)
        rpt.Show()
        ' Carriage returns are dropped and the text split on line feeds, so the lines compare the
        ' same whatever line end the box uses.
        Dim lines = rpt.RichTextBox1.Text.Replace(vbCr, "").Split(CChar(vbLf))
        ' Block headings are indented by txtColumnWidth(0)-2 spaces.
        Assert.Contains(Space(txtColumnWidth(0) - 2) & "Control", lines)
        ' SV's line: number 12, abbreviation, value 30.0, unit and description, separated by
        ' spaces.
        Assert.Matches("^ +12 +SV +30\.0 +°C +Set value$", lines.First(Function(l) l.TrimStart().StartsWith("12 ")))

        Dim txt = TempFile(".txt")
        Using New DialogAnswerer(DialogResult.Yes, txt)
            Click(rpt, "CSVSave_Click")
        End Using
        Dim written = IO.File.ReadAllText(txt)
        Assert.Contains(vbCrLf & Space(txtColumnWidth(0) - 2) & "Alarm" & vbCrLf, written)
        ' No doubled CR, so each saved line ends in a single CRLF.
        Assert.DoesNotContain(vbCr & vbCr, written)

        ' A page of the print holds what fits between the margins; the next page goes on.
        Dim prt = GetType(Report)
        ' prtDoc_PrintPage reads its text and font from private fields that the print command
        ' sets, so both are set by reflection.
        prt.GetField("printingText", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(rpt, rpt.RichTextBox1.Text)
        prt.GetField("printFont", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(rpt, New Font(m_prtNewFont.Name, 8))
        Using bmp As New Bitmap(850, 1100), g = Graphics.FromImage(bmp)
            ' A margin area 300 high cannot hold the report at 8 points, so more pages follow;
            ' with 900 the print ends.
            Dim page = New Printing.PrintPageEventArgs(g, New Rectangle(100, 100, 650, 300), New Rectangle(0, 0, 850, 1100), New Printing.PageSettings())
            CallPrivate(rpt, "prtDoc_PrintPage", Nothing, page)
            Assert.True(page.HasMorePages)
            page = New Printing.PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), New Printing.PageSettings())
            CallPrivate(rpt, "prtDoc_PrintPage", Nothing, page)
            Assert.False(page.HasMorePages)
        End Using

        ' The font picked in prtFontForm counts only on OK.
        Dim before = m_prtNewFont
        Dim picked As New Font(FontFamily.GenericMonospace, 10)
        For Each button In {"Cancel_Button_Click", "Ok_Button_Click"}
            Dim pf As New prtFontForm(rpt.RichTextBox1)
            pf.Show()
            ' The picked font is put into m_tFont as the font dialog would leave it.
            GetType(prtFontForm).GetField("m_tFont", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(pf, picked)
            Click(pf, button)
            ' Cancel keeps the previous print font; OK makes the picked one the shared print font.
            Assert.Same(If(button.StartsWith("Ok"), picked, before), m_prtNewFont)
        Next
        Assert.Same(picked, rpt.RichTextBox1.Font)
        ' The previous print font is restored, in memory and in the settings, for the tests that
        ' follow.
        m_prtNewFont = before
        Settings.prtFont = before
        rpt.Close()
    End Sub

    <Fact>
    Public Sub OptionsAndExitSaveWhatTheNextStartReads()
        Dim f = OpenLoader()
        Dim keep = {Settings.Language, Settings.Font}
        Dim languages = {Settings.Language1, Settings.Language2, Settings.Language3}
        Try
            ' With the first slot empty the list starts at the second, which is preselected.
            Settings.Language1 = ""
            Settings.Language = languages(1)
            Dim shortList As New UserOptionsForm()
            shortList.Show()
            Assert.Equal(languages(1), shortList.ComboBoxLanguage.SelectedItem)
            shortList.Close()
            Settings.Language1 = languages(0)
            Dim opt As New UserOptionsForm()
            opt.Show()
            Assert.Equal(languages.Where(Function(l) l <> "").ToArray(), opt.ComboBoxLanguage.Items.Cast(Of String)().ToArray())
            ' Japanese is added to the list so that it can be picked.
            opt.ComboBoxLanguage.Items.Add("Japanese")
            opt.ComboBoxLanguage.SelectedItem = "Japanese"
            Dim picked As New Font(FontFamily.GenericSansSerif, 9)
            GetType(UserOptionsForm).GetField("m_tFont", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(opt, picked)
            Click(opt, "Ok_Button_Click")
            ' Width, baud rate and parity are changed before Exit, which writes the settings that
            ' a start reads back.
            f.Width = 900
            Click(f, "ToolStripMenuItemBR9600_Click")
            Click(f, "ToolStripMenuItemPTEven_Click")
            Click(f, "ExitToolStripMenuItem_Click")
            ' Mono writes a setting still at its default as empty; none is left so.
            Assert.DoesNotContain(Settings.PropertyValues.Cast(Of Configuration.SettingsPropertyValue)(), Function(p) p.UsingDefaultValue)
            ' Reload rereads the stored settings, so the checks see what was written, not what is
            ' in memory.
            Settings.Reload()
            Assert.Equal({"Japanese", picked.Name, "900"}, {Settings.Language, Settings.Font.Name, CStr(Settings.formW)})
            ' The port always opens at 38400 8N1, which the next start ticks alone.
            Assert.Equal({38400L, 0L}, {Settings.Baudrate, CLng(Settings.Parity)})
            ' The three language slots are saved unchanged.
            Assert.Equal(languages, {Settings.Language1, Settings.Language2, Settings.Language3})

            ' A start reads the texts from the chosen language's folder where it holds them.
            Dim folder = "Language-" & Guid.NewGuid().ToString("N")
            IO.Directory.CreateDirectory(folder)
            IO.File.WriteAllText(IO.Path.Combine(folder, "Itemes.XML"), "<Items><setting name=""FromFolder"" value=""1""/></Items>")
            ' A new MyApplication runs the start-up's loading of the item file for each language
            ' in turn.
            Dim app As New Global.PXFAdjLoader.My.MyApplication()
            For Each language In {folder, "English"}
                CallPrivate(app, "SetXMLFileName", language)
                CallPrivate(app, "loadXmlFile")
                ' Only the folder holds FromFolder; English loads its own file.
                Assert.Equal(language = folder, xmlItemsDoc.OuterXml.Contains("FromFolder"))
            Next
            IO.Directory.Delete(folder, True)
        Finally
            ' OpenLoader clears the tables only while m_mainForm is set, so they are cleared here
            ' along with it; the changed settings are put back and saved.
            m_mainForm = Nothing
            m_AdressHashtable.Clear()
            m_AbbrNameHashtable.Clear()
            Settings.Language1 = languages(0)
            Settings.Language = keep(0)
            Settings.Font = keep(1)
            Settings.Save()
        End Try
    End Sub

    <Fact>
    Public Sub HelpOpensTheLanguagesHelpPage()
        Dim f = OpenLoader()
        Dim bin = IO.Path.Combine(IO.Path.GetTempPath(), "loaderjobs-bin-" & Guid.NewGuid().ToString("N"))
        Dim log = IO.Path.Combine(bin, "args")
        IO.Directory.CreateDirectory(bin)
        ' A script named xdg-open, in a new folder put first on PATH, writes the arguments it gets
        ' to a file.
        IO.File.WriteAllText(IO.Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" > """ & log & """" & vbLf)
        Process.Start("chmod", "+x " & IO.Path.Combine(bin, "xdg-open")).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & path)
        Try
            Click(f, "HelpToolStripMenuItem1_Click")
            ' Waits up to 50 × 100 ms = 5 s for the script to write its file.
            For i = 1 To 50
                If IO.File.Exists(log) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Dim page = IO.File.ReadAllText(log).Trim()
            ' The help page is the relative path English/Help.mht, and that file exists.
            Assert.Equal(IO.Path.Combine("English", "Help.mht"), page)
            Assert.True(IO.File.Exists(page))
        Finally
            ' PATH is put back even when a check fails.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub

End Class

''' <summary>
''' The test's own hand on the program's message boxes and file dialogs: a box is answered with
''' the given result and its text kept; a file dialog gets the given file name and is confirmed.
''' </summary>
Public Class DialogAnswerer
    Implements IDisposable

    ''' <summary>
    ''' The message box texts in the order the boxes were answered.
    ''' </summary>
    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly m_result As DialogResult
    Private ReadOnly m_file As String
    ''' <summary>
    ''' A Forms timer ticks on the UI thread while a modal box or dialog runs its own message loop,
    ''' so it can answer them.
    ''' </summary>
    Private WithEvents m_timer As New Timer With {.Interval = 50}

    Public Sub New(result As DialogResult, file As String)
        m_result = result
        m_file = file
        m_timer.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles m_timer.Tick
        ' A copy of the open forms is walked, since answering a box closes it and changes the
        ' collection.
        For Each f As Form In New ArrayList(Application.OpenForms)
            If Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                ' The box's text is read from its private field before the box is answered.
                Texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                ' Setting DialogResult closes the modal box with that result.
                f.DialogResult = m_result
            ElseIf f.GetType().Name = "DialogForm" Then
                Dim controls = f.Controls.Cast(Of Control)()
                ' The file name box is the editable ComboBox; if it is not found, the dialog is
                ' tried again on the next tick.
                Dim name = controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                If name Is Nothing Then Continue For
                name.Text = m_file
                ' The Open or Save button confirms the typed name.
                controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stops the answering; boxes opened after this wait for a user.
        m_timer.Dispose()
    End Sub

End Class
