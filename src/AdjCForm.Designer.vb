<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdjCForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdjCForm))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnStart = New System.Windows.Forms.Button()
        Me.Break_Button = New System.Windows.Forms.Button()
        Me.Ok_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.LblZERO = New System.Windows.Forms.Label()
        Me.LblStep1Init = New System.Windows.Forms.Label()
        Me.NUpDownStep1 = New System.Windows.Forms.NumericUpDown()
        Me.LblStep1Msg = New System.Windows.Forms.Label()
        Me.LblStep1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.LblSPAN = New System.Windows.Forms.Label()
        Me.LblStep2Init = New System.Windows.Forms.Label()
        Me.NUpDownStep2 = New System.Windows.Forms.NumericUpDown()
        Me.LblStep2Msg = New System.Windows.Forms.Label()
        Me.LblStep2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TitLabel = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.NUpDownStep1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.NUpDownStep2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 89.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.BtnStart, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Break_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Ok_Button, 1, 0)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(284, 479)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(20)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(294, 36)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'BtnStart
        '
        Me.BtnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.BtnStart.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.BtnStart.Location = New System.Drawing.Point(13, 3)
        Me.BtnStart.Name = "BtnStart"
        Me.BtnStart.Size = New System.Drawing.Size(75, 30)
        Me.BtnStart.TabIndex = 12
        Me.BtnStart.Text = "Adjust"
        '
        'Break_Button
        '
        Me.Break_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Break_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Break_Button.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Break_Button.Location = New System.Drawing.Point(211, 3)
        Me.Break_Button.Name = "Break_Button"
        Me.Break_Button.Size = New System.Drawing.Size(75, 30)
        Me.Break_Button.TabIndex = 3
        Me.Break_Button.Text = "Break"
        '
        'Ok_Button
        '
        Me.Ok_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Ok_Button.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Ok_Button.Location = New System.Drawing.Point(115, 3)
        Me.Ok_Button.Name = "Ok_Button"
        Me.Ok_Button.Size = New System.Drawing.Size(75, 30)
        Me.Ok_Button.TabIndex = 2
        Me.Ok_Button.Text = "OK"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblStep1Msg, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblStep1, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(37, 63)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(759, 194)
        Me.TableLayoutPanel2.TabIndex = 12
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.LblZERO, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.LblStep1Init, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.NUpDownStep1, 0, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(558, 1)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 48.51485!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 51.48515!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(200, 192)
        Me.TableLayoutPanel3.TabIndex = 18
        '
        'LblZERO
        '
        Me.LblZERO.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.LblZERO.BackColor = System.Drawing.Color.White
        Me.LblZERO.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LblZERO.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblZERO.Location = New System.Drawing.Point(27, 34)
        Me.LblZERO.Name = "LblZERO"
        Me.LblZERO.Size = New System.Drawing.Size(146, 29)
        Me.LblZERO.TabIndex = 14
        Me.LblZERO.Text = "ZERO Value"
        Me.LblZERO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblStep1Init
        '
        Me.LblStep1Init.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.LblStep1Init.BackColor = System.Drawing.Color.White
        Me.LblStep1Init.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStep1Init.Location = New System.Drawing.Point(27, 63)
        Me.LblStep1Init.Name = "LblStep1Init"
        Me.LblStep1Init.Size = New System.Drawing.Size(146, 66)
        Me.LblStep1Init.TabIndex = 13
        Me.LblStep1Init.Text = "----"
        Me.LblStep1Init.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NUpDownStep1
        '
        Me.NUpDownStep1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.NUpDownStep1.Location = New System.Drawing.Point(50, 132)
        Me.NUpDownStep1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NUpDownStep1.Name = "NUpDownStep1"
        Me.NUpDownStep1.Size = New System.Drawing.Size(100, 26)
        Me.NUpDownStep1.TabIndex = 15
        '
        'LblStep1Msg
        '
        Me.LblStep1Msg.BackColor = System.Drawing.Color.White
        Me.LblStep1Msg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblStep1Msg.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStep1Msg.Location = New System.Drawing.Point(102, 1)
        Me.LblStep1Msg.Margin = New System.Windows.Forms.Padding(0)
        Me.LblStep1Msg.Name = "LblStep1Msg"
        Me.LblStep1Msg.Size = New System.Drawing.Size(455, 192)
        Me.LblStep1Msg.TabIndex = 9
        Me.LblStep1Msg.Text = "Step1"
        '
        'LblStep1
        '
        Me.LblStep1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblStep1.BackColor = System.Drawing.Color.White
        Me.LblStep1.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStep1.Location = New System.Drawing.Point(1, 1)
        Me.LblStep1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblStep1.Name = "LblStep1"
        Me.LblStep1.Size = New System.Drawing.Size(100, 192)
        Me.LblStep1.TabIndex = 8
        Me.LblStep1.Text = "Step1"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel5, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.LblStep2Msg, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.LblStep2, 0, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(37, 263)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(759, 192)
        Me.TableLayoutPanel4.TabIndex = 13
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.LblSPAN, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.LblStep2Init, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.NUpDownStep2, 0, 2)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(558, 1)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 51.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 49.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(200, 190)
        Me.TableLayoutPanel5.TabIndex = 18
        '
        'LblSPAN
        '
        Me.LblSPAN.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.LblSPAN.BackColor = System.Drawing.Color.White
        Me.LblSPAN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LblSPAN.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSPAN.Location = New System.Drawing.Point(27, 35)
        Me.LblSPAN.Name = "LblSPAN"
        Me.LblSPAN.Size = New System.Drawing.Size(146, 29)
        Me.LblSPAN.TabIndex = 14
        Me.LblSPAN.Text = "SPAN Value"
        Me.LblSPAN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblStep2Init
        '
        Me.LblStep2Init.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.LblStep2Init.BackColor = System.Drawing.Color.White
        Me.LblStep2Init.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStep2Init.Location = New System.Drawing.Point(27, 64)
        Me.LblStep2Init.Name = "LblStep2Init"
        Me.LblStep2Init.Size = New System.Drawing.Size(146, 62)
        Me.LblStep2Init.TabIndex = 13
        Me.LblStep2Init.Text = "----"
        Me.LblStep2Init.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NUpDownStep2
        '
        Me.NUpDownStep2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.NUpDownStep2.Location = New System.Drawing.Point(50, 129)
        Me.NUpDownStep2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NUpDownStep2.Name = "NUpDownStep2"
        Me.NUpDownStep2.Size = New System.Drawing.Size(100, 26)
        Me.NUpDownStep2.TabIndex = 15
        '
        'LblStep2Msg
        '
        Me.LblStep2Msg.BackColor = System.Drawing.Color.White
        Me.LblStep2Msg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblStep2Msg.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStep2Msg.Location = New System.Drawing.Point(102, 1)
        Me.LblStep2Msg.Margin = New System.Windows.Forms.Padding(0)
        Me.LblStep2Msg.Name = "LblStep2Msg"
        Me.LblStep2Msg.Size = New System.Drawing.Size(455, 190)
        Me.LblStep2Msg.TabIndex = 9
        Me.LblStep2Msg.Text = "Step1"
        '
        'LblStep2
        '
        Me.LblStep2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblStep2.BackColor = System.Drawing.Color.White
        Me.LblStep2.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStep2.Location = New System.Drawing.Point(1, 1)
        Me.LblStep2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblStep2.Name = "LblStep2"
        Me.LblStep2.Size = New System.Drawing.Size(100, 190)
        Me.LblStep2.TabIndex = 8
        Me.LblStep2.Text = "Step2"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.PeachPuff
        Me.PictureBox1.Location = New System.Drawing.Point(34, 59)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(765, 201)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'TitLabel
        '
        Me.TitLabel.Location = New System.Drawing.Point(236, 19)
        Me.TitLabel.Name = "TitLabel"
        Me.TitLabel.Size = New System.Drawing.Size(370, 22)
        Me.TitLabel.TabIndex = 16
        Me.TitLabel.Text = "Label1"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PeachPuff
        Me.PictureBox2.Location = New System.Drawing.Point(34, 260)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(765, 198)
        Me.PictureBox2.TabIndex = 17
        Me.PictureBox2.TabStop = False
        '
        'AdjCForm
        '
        Me.AcceptButton = Me.Ok_Button
        Me.CancelButton = Me.Break_Button
        Me.ClientSize = New System.Drawing.Size(831, 538)
        Me.Controls.Add(Me.TitLabel)
        Me.Controls.Add(Me.TableLayoutPanel4)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = My.MySettings.Default.Font
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdjCForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Current"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.NUpDownStep1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        CType(Me.NUpDownStep2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Ok_Button As System.Windows.Forms.Button
    Friend WithEvents Break_Button As System.Windows.Forms.Button
    Friend WithEvents BtnStart As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblStep1Msg As System.Windows.Forms.Label
    Friend WithEvents LblStep1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblZERO As System.Windows.Forms.Label
    Friend WithEvents LblStep1Init As System.Windows.Forms.Label
    Friend WithEvents NUpDownStep1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblSPAN As System.Windows.Forms.Label
    Friend WithEvents LblStep2Init As System.Windows.Forms.Label
    Friend WithEvents NUpDownStep2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblStep2Msg As System.Windows.Forms.Label
    Friend WithEvents LblStep2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TitLabel As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

End Class
