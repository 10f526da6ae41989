' Builds a fixed-width text report of a parameter grid, shows it in a rich text box, and lets the
' user save it as a text file, print it, change its font or close the form. The constructor stores
' the grid and two header values. On Load the form sets its captions, then CreateReport walks the
' grid rows alongside m_dataTable, groups them under block headings and puts the result in
' RichTextBox1. Saving and printing both use the rich text box's current text, not the grid.
' Fields are aligned by padding each one with spaces to a width counted in display columns, where
' a character that needs more than one byte in the EncodingCode encoding counts as two.
Imports System.IO
Imports System.Text

Public Class Report

    ''' <summary>
    ''' printingText and printingPosition carry the print job's state from one PrintPage call to the
    ''' next, so each page continues where the previous one stopped.
    ''' </summary>
    Private printingText As String              'to print
    Private printingPosition As Integer
    Private printFont As Font

    ''' <summary>
    ''' Default file name offered by the text save dialog, read from My.Settings when the form is
    ''' built.
    ''' </summary>
    Dim m_ReportFileName As String = ""

    '2007-09-27
    Dim m_gDataGridView As DataGridView
    Dim m_gPILC As String
    Dim m_gSerNo As String

    ''' <summary>
    ''' The grid and the PILC and SerNo values must be stored here, because Report_Load reads them
    ''' when the form is shown.
    ''' </summary>
    Public Sub New(ByVal gDataGridView As DataGridView, ByVal gPILC As String, ByVal gSerNo As String)

        ' Windows フォーム デザイナで必要です。
        InitializeComponent()

        InitializeSettings()
        ResetControlValues()

        m_gDataGridView = gDataGridView
        m_gPILC = gPILC
        m_gSerNo = gSerNo

    End Sub

    ''' <summary>
    ''' Applies m_newFont to the form and to every tool strip button.
    ''' </summary>
    Private Sub ResetControlValues()
        Me.Font = m_newFont
        Me.Icon = My.Resources.PXFLoader
        ToolStrip1.Font = m_newFont
        ToolStripButtonFont.Font = m_newFont
        CSVSave.Font = m_newFont
        Print.Font = m_newFont
        ToolStripButtonClose.Font = m_newFont
    End Sub

    Private Sub InitializeSettings()

        m_ReportFileName = My.Settings.ReportFileName

    End Sub

    'Message
    Private Sub SetEnvironment()
        Dim mItemString As String = ""
        Dim mToolTipString As String = ""

        Try
            Me.Text = GetXMLMessage("ReportFormTitle")

            mItemString = GetXMLItem("rptCSVSave", mToolTipString)
            CSVSave.Text = mItemString
            CSVSave.ToolTipText = mToolTipString

            mItemString = GetXMLItem("rptPrint", mToolTipString)
            Print.Text = mItemString
            Print.ToolTipText = mToolTipString

            mItemString = GetXMLItem("ToolStripButtonClose", mToolTipString)
            ToolStripButtonClose.Text = mItemString
            ToolStripButtonClose.ToolTipText = mToolTipString

            mItemString = GetXMLItem("ToolStripButtonFont", mToolTipString)
            ToolStripButtonFont.Text = mItemString
            ToolStripButtonFont.ToolTipText = mToolTipString
        Catch ex As Exception
            MessageOutPut(ex.Message, 3)

        End Try

    End Sub

    Private Sub Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'conversion GetXMLMessage
        SetEnvironment()

        ' The report is built from the grid before RichTextBox1's font is set; the text does not
        ' depend on the font.
        CreateReport("", m_gDataGridView)

        RichTextBox1.Font = m_prtNewFont

        Me.ActiveControl = RichTextBox1

    End Sub

    ''' <summary>
    ''' mFlag 1 only logs the message. Flags 2 and 3 both log it and show a critical box. Any other
    ''' value, such as the 10 used after saving, shows an information box and writes nothing to the
    ''' log.
    ''' </summary>
    Private Sub MessageOutPut(ByVal msg As String, ByVal mFlag As Integer)

        Select Case mFlag
            Case 1      'log
                LogWrite(msg)
            Case 2      'log + messagebox
                LogWrite(msg)
                MsgBox(msg, MsgBoxStyle.Critical, Me.Text)
            Case 3      'error log + messagebox
                LogWrite(msg)
                MsgBox(msg, MsgBoxStyle.Critical, Me.Text)
            Case Else
                MsgBox(msg, MsgBoxStyle.Information, Me.Text)

        End Select

    End Sub

    ''' <summary>
    ''' Returns False if the dialog is cancelled or if anything throws, including a failure to write
    ''' the file. Otherwise it returns True.
    ''' </summary>
    Private Function SaveCSVAndText(ByVal mFlag As Integer) As Boolean

        Dim myDialog As SaveFileDialog
        Dim Ret As Boolean = True

        Try
            myDialog = saveCSVFiledlg
            myDialog.AddExtension = True
            myDialog.CheckPathExists = True
            myDialog.CreatePrompt = False
            myDialog.OverwritePrompt = True
            myDialog.ValidateNames = True

            myDialog.ShowHelp = True

            ' mFlag 1 offers .pxf files and sets no default name. Any other flag offers .txt files
            ' and starts from m_ReportFileName.
            If mFlag = 1 Then
                myDialog.DefaultExt = "pxf"
                myDialog.Filter = "PXF files (*.pxf)|*.pxf|All files|*.*"
            Else
                myDialog.DefaultExt = "txt"
                myDialog.Filter = "TXT files (*.txt)|*.txt|All files|*.*"
                myDialog.FileName = m_ReportFileName
            End If

            myDialog.FilterIndex = 1

            If myDialog.ShowDialog = DialogResult.OK Then

                ' The report is written only for the text flag. After a successful write, the
                ' success notice is shown through MessageOutPut's information branch.
                If mFlag <> 1 Then
                    SaveReport(myDialog.FileName, m_gDataGridView)
                    MessageOutPut(GetXMLMessage("reportMessage"), 10)

                End If

            Else
                Ret = False

            End If

            myDialog = Nothing

        Catch ex As Exception
            MessageOutPut(ex.Message, 3)
            Ret = False

        End Try

        Return Ret

    End Function

    'A report with blocks
    Private Sub CreateReport(ByVal fName As String, ByVal dGrid As DataGridView)

        Dim outPutString As String = ""
        Dim soutPutString As String = ""
        Dim tmpString As String = ""
        Dim mblkCode As String
        Dim mblkName As String = ""
        Dim nI As Integer

        Dim mDataGridViewComboBoxCell As DataGridViewComboBoxCell
        Dim mDataGridViewButtonCell As DataGridViewButtonCell

        Try

            tmpString = AddVbSpace(txtColumnWidth(0), "")
            ' Title line: indent, title, 20 spaces, then the current time formatted with the
            ' pattern yyyy/MM/d, so the day has no leading zero.
            soutPutString = tmpString & GetXMLMessage("ReportFormTitle") & AddVbSpace(20, "") & Format(Now, "yyyy/MM/d HH:mm:ss") & vbCrLf

            'PILC 2007-09-27
            outPutString = soutPutString & vbCrLf
            soutPutString = AddVbSpace(txtColumnWidth(0), "") & "PILC:" & m_gPILC & vbCrLf
            outPutString = outPutString & soutPutString

            'SerNo 2007-09-27
            soutPutString = AddVbSpace(txtColumnWidth(0), "") & "SerNo:" & m_gSerNo & vbCrLf
            outPutString = outPutString & soutPutString & vbCrLf
            soutPutString = ""

            With dGrid
                ' The column header line uses the same widths and tab separators as the data rows.
                ' Name comes last and is not padded.
                soutPutString = AddVbSpace(txtColumnWidth(0), "")
                tmpString = "No"
                soutPutString = soutPutString & AddVbSpace(txtColumnWidth(1), tmpString) & PXFvbTab

                tmpString = .Columns("AbbrName").HeaderText
                soutPutString = soutPutString & AddVbSpace(txtColumnWidth(2), tmpString) & PXFvbTab

                tmpString = .Columns("Value").HeaderText
                soutPutString = soutPutString & AddVbSpace(txtColumnWidth(3), tmpString) & PXFvbTab

                tmpString = .Columns("Unit").HeaderText
                soutPutString = soutPutString & AddVbSpace(txtColumnWidth(4), tmpString) & PXFvbTab

                tmpString = .Columns("Name").HeaderText
                soutPutString = soutPutString & tmpString

            End With

            outPutString = outPutString & soutPutString & vbCrLf

            mblkCode = ""
            For nI = 0 To dGrid.Rows.Count - 1

                'Block
                If Not m_dataTable.Rows(nI).Item("Block").Substring(0, 2).Equals(mblkCode) Then

                    'not first
                    If Not mblkCode.Equals("") Then
                        'CrLf
                        outPutString = outPutString & vbCrLf

                    End If

                    mblkCode = m_dataTable.Rows(nI).Item("Block").Substring(0, 2)
                    mblkName = GetBlockName(mblkCode)
                    ' Block headings are indented two columns less than the data rows so they
                    ' stand out.
                    soutPutString = AddVbSpace(txtColumnWidth(0) - 2, "") & mblkName & vbCrLf
                    outPutString = outPutString & soutPutString

                End If

                With dGrid.Rows(nI).Cells
                    soutPutString = AddVbSpace(txtColumnWidth(0), "")
                    ' The row number is taken from m_dataTable, not from the grid.
                    tmpString = m_dataTable.Rows(nI).Item("No").ToString
                    soutPutString = soutPutString & AddVbSpace(txtColumnWidth(1), tmpString) & PXFvbTab

                    tmpString = .Item("AbbrName").Value.ToString
                    soutPutString = soutPutString & AddVbSpace(txtColumnWidth(2), tmpString) & PXFvbTab

                    ' Combo box and button cells are read through their Value as well, so every
                    ' kind of cell is printed as its stored value.
                    If TypeOf .Item("Value") Is DataGridViewComboBoxCell Then
                        mDataGridViewComboBoxCell = CType(.Item("Value"), DataGridViewComboBoxCell)
                        tmpString = mDataGridViewComboBoxCell.Value.ToString()

                    ElseIf TypeOf .Item("Value") Is DataGridViewButtonCell Then
                        mDataGridViewButtonCell = CType(.Item("Value"), DataGridViewButtonCell)
                        tmpString = mDataGridViewButtonCell.Value.ToString()

                    Else
                        tmpString = .Item("Value").Value.ToString

                    End If

                    soutPutString = soutPutString & AddVbSpace(txtColumnWidth(3), tmpString) & PXFvbTab

                    ' A unit that is Nothing or empty becomes an empty string, which AddVbSpace
                    ' then pads to the full column width.
                    If .Item("Unit").Value Is Nothing Then
                        tmpString = ""
                    ElseIf .Item("Unit").Value.Equals("") Then
                        tmpString = ""
                    Else
                        tmpString = .Item("Unit").Value.ToString
                    End If

                    soutPutString = soutPutString & AddVbSpace(txtColumnWidth(4), tmpString) & PXFvbTab

                    tmpString = .Item("Name").Value.ToString
                    soutPutString = soutPutString & tmpString

                End With

                outPutString = outPutString & soutPutString & vbCrLf

            Next

            RichTextBox1.Text = outPutString

        Catch ex As Exception
            MessageOutPut(ex.Message, 3)

        End Try

    End Sub

    Private Sub SaveReport(ByVal fName As String, ByVal dGrid As DataGridView)

        Dim streamWriteData As String

        ' The writer is created outside the Try, so a failure to open the file goes straight to
        ' the caller's handler. False means an existing file is overwritten, not appended to.
        Dim sw As New StreamWriter(fName, False, System.Text.Encoding.GetEncoding(EncodingCode))
        Try

            streamWriteData = RichTextBox1.Text
            ' The text box holds line ends as Lf (Mono's as CrLf), so they are written as CrLf for
            ' the text file.
            streamWriteData = streamWriteData.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)

            sw.Write(streamWriteData)

            sw.Close()

        Catch ex As Exception
            sw.Close()
            ' SaveCSVAndText reports the error and shows no success message.
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Pads mstr on the right to m display columns and never shortens it. For example, m = 10 and
    ''' "abc" gives "abc" followed by 7 spaces, while a 12-column string is returned unchanged.
    ''' Nothing is counted as width 0, and concatenation treats it as empty, so the result is m
    ''' spaces.
    ''' </summary>
    Private Function AddVbSpace(ByVal m As Integer, ByVal mstr As String) As String

        Dim cwork As String = ""

        Try
            Dim iketa As Integer
            If mstr Is Nothing Then
                iketa = 0
            ElseIf mstr.Equals("") Then
                iketa = 0
            Else
                iketa = GetUniCodeStringLength(mstr)
            End If

            If m > iketa Then
                cwork = mstr & Space(m - iketa)
            Else
                cwork = mstr
            End If

        Catch ex As Exception
            MessageOutPut(mstr & ex.Message, 3)

        End Try

        Return cwork

    End Function

    ''' <summary>
    ''' Counts display columns one character at a time. A character that encodes to more than one
    ''' byte in EncodingCode counts as 2, and any other character counts as 1. For example, "A" plus
    ''' one character that encodes to two bytes gives 3. If the method throws before the count is
    ''' stored, it returns 0.
    ''' </summary>
    Private Function GetUniCodeStringLength(ByVal mstr As String) As Integer

        Dim byteLength As Integer
        Dim iketa As Integer = 0

        Try
            Dim i, k, dsize As Integer
            Dim dCodeString As String

            dsize = mstr.Length

            If dsize > 0 Then
                For i = 0 To dsize - 1

                    dCodeString = mstr.Substring(i, 1)
                    k = System.Text.Encoding.GetEncoding(EncodingCode).GetByteCount(dCodeString)

                    If byteLength = 1 Then
                        iketa += 1

                    Else
                        If k > 1 Then
                            iketa += 2
                        Else
                            iketa += 1
                        End If

                    End If

                Next

            End If

            byteLength = iketa
        Catch ex As Exception
            MessageOutPut(mstr & ex.Message, 3)

        End Try

        Return byteLength

    End Function

    Private Sub Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print.Click
        'described printingText
        printingText = RichTextBox1.Text
        ' start after printing
        printingPosition = 0
        ' The printout uses the report font's family at a fixed 8 points, whatever size the
        ' on-screen text uses.
        printFont = New Font(m_prtNewFont.Name, 8)
        Dim printDocument As New Printing.PrintDocument

        'method
        AddHandler printDocument.PrintPage, AddressOf prtDoc_PrintPage
        Dim d As New PageSetupDialog()
        d.Document = printDocument
        ' Printing starts only if the page setup dialog is confirmed. Each page is then produced
        ' by a call to prtDoc_PrintPage.
        If d.ShowDialog = Windows.Forms.DialogResult.OK Then printDocument.Print()

    End Sub

    'Save Cav and Text file
    Private Sub CSVSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSVSave.Click

        ' Anything other than Yes cancels. Flag 0 selects the text file branch of SaveCSVAndText.
        If MessageBox.Show(GetXMLMessage("ReportConfirmMessage"), Me.Text, MessageBoxButtons.YesNo) <> DialogResult.Yes Then
            Exit Sub
        End If

        SaveCSVAndText(0)

    End Sub

    'printing
    Private Sub prtDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Line ends are normalised to Lf only when a job starts, so later pages keep using the
        ' same indexes into printingText.
        If printingPosition = 0 Then
            ' normalize the line terminations
            printingText = printingText.Replace(ControlChars.CrLf, ControlChars.Lf)
            printingText = printingText.Replace(ControlChars.Cr, ControlChars.Lf)
        End If
        Dim x = e.MarginBounds.Left
        Dim y = e.MarginBounds.Top
        ' A new line is started only while one more font height still fits above the bottom margin
        ' and text remains.
        While ((e.MarginBounds.Bottom > (y + printFont.Height)) AndAlso (printingPosition < printingText.Length))

            Dim s = ""
            While True
                ' check for EOL
                If (printingPosition >= printingText.Length) OrElse (printingText(printingPosition) = ControlChars.Lf) Then
                    printingPosition += 1
                    Exit While
                End If
                s += printingText(printingPosition)
                ' check for overflow
                If (e.Graphics.MeasureString(s, printFont).Width > e.MarginBounds.Width) Then
                    s = s.Substring(0, s.Length - 1)
                    Exit While
                End If
                printingPosition += 1
            End While
            e.Graphics.DrawString(s, printFont, Brushes.Black, x, y)
            y += printFont.GetHeight(e.Graphics)
        End While
        ' At the end of the text, the position is reset to 0 so a later print job starts from the
        ' beginning again.
        If (printingPosition >= printingText.Length) Then
            e.HasMorePages = False
            printingPosition = 0
        Else
            e.HasMorePages = True
        End If
    End Sub

    'Close()
    Private Sub ToolStripButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonClose.Click
        Me.Close()

    End Sub

    'Font setting
    Private Sub ToolStripButtonFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFont.Click
        ' The font form receives RichTextBox1 itself and runs as a modal dialog. It is disposed
        ' once it closes.
        Dim myprtFontForm As prtFontForm = New prtFontForm(RichTextBox1)

        Try
            myprtFontForm.ShowDialog()
            myprtFontForm.Dispose()

        Catch ex As Exception
            MessageOutPut(ex.Message, 3)

        End Try

    End Sub

End Class
