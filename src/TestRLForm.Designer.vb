<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestRLForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TestRLForm))
        Me.Btn0 = New System.Windows.Forms.Button()
        Me.L1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TitLabel = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnEnd = New System.Windows.Forms.Button()
        Me.grpCO0 = New System.Windows.Forms.GroupBox()
        Me.rbCSHORTO0 = New System.Windows.Forms.RadioButton()
        Me.rbCOPENO0 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Btn100 = New System.Windows.Forms.Button()
        Me.L3 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnJudge = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.LabelMsg = New System.Windows.Forms.Label()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.L4 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.J0 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.J100 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.L6 = New System.Windows.Forms.Label()
        Me.grpLEDO0 = New System.Windows.Forms.GroupBox()
        Me.rbLEDONO0 = New System.Windows.Forms.RadioButton()
        Me.rbLEDOFFO0 = New System.Windows.Forms.RadioButton()
        Me.grpLEDO100 = New System.Windows.Forms.GroupBox()
        Me.rbLEDONO100 = New System.Windows.Forms.RadioButton()
        Me.rbLEDOFFO100 = New System.Windows.Forms.RadioButton()
        Me.grpCO100 = New System.Windows.Forms.GroupBox()
        Me.rbCSHORTO100 = New System.Windows.Forms.RadioButton()
        Me.rbCOPENO100 = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.grpCO0.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.grpLEDO0.SuspendLayout()
        Me.grpLEDO100.SuspendLayout()
        Me.grpCO100.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn0
        '
        Me.Btn0.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn0.BackColor = System.Drawing.SystemColors.Control
        Me.Btn0.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Btn0.Location = New System.Drawing.Point(57, 42)
        Me.Btn0.Name = "Btn0"
        Me.Btn0.Size = New System.Drawing.Size(100, 32)
        Me.Btn0.TabIndex = 2
        Me.Btn0.Text = "OUT 0%"
        Me.Btn0.UseVisualStyleBackColor = False
        '
        'L1
        '
        Me.L1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L1.BackColor = System.Drawing.Color.White
        Me.L1.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L1.Location = New System.Drawing.Point(1, 0)
        Me.L1.Margin = New System.Windows.Forms.Padding(0)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(212, 39)
        Me.L1.TabIndex = 9
        Me.L1.Text = "(1) 0% OUT check"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.PeachPuff
        Me.PictureBox1.Location = New System.Drawing.Point(43, 158)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(430, 113)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'TitLabel
        '
        Me.TitLabel.Location = New System.Drawing.Point(178, 19)
        Me.TitLabel.Name = "TitLabel"
        Me.TitLabel.Size = New System.Drawing.Size(370, 22)
        Me.TitLabel.TabIndex = 16
        Me.TitLabel.Text = "Label1"
        Me.TitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Btn0, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.L1, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(46, 162)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(214, 106)
        Me.TableLayoutPanel2.TabIndex = 12
        '
        'BtnEnd
        '
        Me.BtnEnd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnEnd.BackColor = System.Drawing.SystemColors.Control
        Me.BtnEnd.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.BtnEnd.Location = New System.Drawing.Point(307, 400)
        Me.BtnEnd.Name = "BtnEnd"
        Me.BtnEnd.Size = New System.Drawing.Size(158, 37)
        Me.BtnEnd.TabIndex = 2
        Me.BtnEnd.Text = "End"
        Me.BtnEnd.UseVisualStyleBackColor = False
        '
        'grpCO0
        '
        Me.grpCO0.BackColor = System.Drawing.Color.White
        Me.grpCO0.Controls.Add(Me.rbCSHORTO0)
        Me.grpCO0.Controls.Add(Me.rbCOPENO0)
        Me.grpCO0.Location = New System.Drawing.Point(333, 162)
        Me.grpCO0.Name = "grpCO0"
        Me.grpCO0.Size = New System.Drawing.Size(137, 106)
        Me.grpCO0.TabIndex = 17
        Me.grpCO0.TabStop = False
        Me.grpCO0.Text = "Contact"
        '
        'rbCSHORTO0
        '
        Me.rbCSHORTO0.AutoSize = True
        Me.rbCSHORTO0.Location = New System.Drawing.Point(7, 57)
        Me.rbCSHORTO0.Name = "rbCSHORTO0"
        Me.rbCSHORTO0.Size = New System.Drawing.Size(60, 22)
        Me.rbCSHORTO0.TabIndex = 0
        Me.rbCSHORTO0.TabStop = True
        Me.rbCSHORTO0.Text = "short"
        Me.rbCSHORTO0.UseVisualStyleBackColor = True
        '
        'rbCOPENO0
        '
        Me.rbCOPENO0.AutoSize = True
        Me.rbCOPENO0.Location = New System.Drawing.Point(7, 29)
        Me.rbCOPENO0.Name = "rbCOPENO0"
        Me.rbCOPENO0.Size = New System.Drawing.Size(61, 22)
        Me.rbCOPENO0.TabIndex = 0
        Me.rbCOPENO0.TabStop = True
        Me.rbCOPENO0.Text = "open"
        Me.rbCOPENO0.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Btn100, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.L3, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(46, 276)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(213, 105)
        Me.TableLayoutPanel3.TabIndex = 21
        '
        'Btn100
        '
        Me.Btn100.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn100.BackColor = System.Drawing.SystemColors.Control
        Me.Btn100.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Btn100.Location = New System.Drawing.Point(56, 42)
        Me.Btn100.Name = "Btn100"
        Me.Btn100.Size = New System.Drawing.Size(100, 32)
        Me.Btn100.TabIndex = 2
        Me.Btn100.Text = "OUT 100%"
        Me.Btn100.UseVisualStyleBackColor = False
        '
        'L3
        '
        Me.L3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L3.BackColor = System.Drawing.Color.White
        Me.L3.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L3.Location = New System.Drawing.Point(2, 0)
        Me.L3.Margin = New System.Windows.Forms.Padding(0)
        Me.L3.Name = "L3"
        Me.L3.Size = New System.Drawing.Size(208, 39)
        Me.L3.TabIndex = 9
        Me.L3.Text = "(2) 100% OUT check"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.PeachPuff
        Me.PictureBox3.Location = New System.Drawing.Point(43, 272)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(430, 113)
        Me.PictureBox3.TabIndex = 22
        Me.PictureBox3.TabStop = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.BtnJudge, 0, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(476, 76)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(232, 87)
        Me.TableLayoutPanel4.TabIndex = 24
        '
        'BtnJudge
        '
        Me.BtnJudge.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnJudge.BackColor = System.Drawing.SystemColors.Control
        Me.BtnJudge.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.BtnJudge.Location = New System.Drawing.Point(56, 27)
        Me.BtnJudge.Name = "BtnJudge"
        Me.BtnJudge.Size = New System.Drawing.Size(120, 32)
        Me.BtnJudge.TabIndex = 2
        Me.BtnJudge.Text = "Judge"
        Me.BtnJudge.UseVisualStyleBackColor = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PeachPuff
        Me.PictureBox4.Location = New System.Drawing.Point(473, 73)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(238, 312)
        Me.PictureBox4.TabIndex = 25
        Me.PictureBox4.TabStop = False
        '
        'LabelMsg
        '
        Me.LabelMsg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelMsg.BackColor = System.Drawing.Color.White
        Me.LabelMsg.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsg.Location = New System.Drawing.Point(47, 77)
        Me.LabelMsg.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelMsg.Name = "LabelMsg"
        Me.LabelMsg.Size = New System.Drawing.Size(422, 80)
        Me.LabelMsg.TabIndex = 9
        Me.LabelMsg.Text = "(1) 0% OUT check"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.L4, 0, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(476, 158)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(232, 44)
        Me.TableLayoutPanel5.TabIndex = 26
        '
        'L4
        '
        Me.L4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L4.BackColor = System.Drawing.Color.White
        Me.L4.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L4.Location = New System.Drawing.Point(11, 19)
        Me.L4.Margin = New System.Windows.Forms.Padding(0)
        Me.L4.Name = "L4"
        Me.L4.Size = New System.Drawing.Size(210, 22)
        Me.L4.TabIndex = 9
        Me.L4.Text = "OUT 0%"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel6.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 118.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.J0, 1, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(476, 201)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(232, 70)
        Me.TableLayoutPanel6.TabIndex = 27
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Violet
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(22, 0)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 21)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "OUTPUT"
        '
        'J0
        '
        Me.J0.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.J0.BackColor = System.Drawing.Color.White
        Me.J0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.J0.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.J0.Location = New System.Drawing.Point(141, 0)
        Me.J0.Margin = New System.Windows.Forms.Padding(0)
        Me.J0.Name = "J0"
        Me.J0.Size = New System.Drawing.Size(68, 25)
        Me.J0.TabIndex = 9
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel9.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 116.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.J100, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(476, 314)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(232, 67)
        Me.TableLayoutPanel9.TabIndex = 31
        '
        'J100
        '
        Me.J100.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.J100.BackColor = System.Drawing.Color.White
        Me.J100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.J100.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.J100.Location = New System.Drawing.Point(140, 0)
        Me.J100.Margin = New System.Windows.Forms.Padding(0)
        Me.J100.Name = "J100"
        Me.J100.Size = New System.Drawing.Size(68, 25)
        Me.J100.TabIndex = 32
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Violet
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(21, 0)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 21)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "OUTPUT"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel10.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel10.ColumnCount = 1
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.L6, 0, 0)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(476, 270)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(232, 44)
        Me.TableLayoutPanel10.TabIndex = 30
        '
        'L6
        '
        Me.L6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L6.BackColor = System.Drawing.Color.White
        Me.L6.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L6.Location = New System.Drawing.Point(11, 15)
        Me.L6.Margin = New System.Windows.Forms.Padding(0)
        Me.L6.Name = "L6"
        Me.L6.Size = New System.Drawing.Size(210, 30)
        Me.L6.TabIndex = 9
        Me.L6.Text = "OUT 100%"
        '
        'grpLEDO0
        '
        Me.grpLEDO0.BackColor = System.Drawing.Color.White
        Me.grpLEDO0.Controls.Add(Me.rbLEDONO0)
        Me.grpLEDO0.Controls.Add(Me.rbLEDOFFO0)
        Me.grpLEDO0.Location = New System.Drawing.Point(243, 162)
        Me.grpLEDO0.Name = "grpLEDO0"
        Me.grpLEDO0.Size = New System.Drawing.Size(90, 106)
        Me.grpLEDO0.TabIndex = 32
        Me.grpLEDO0.TabStop = False
        Me.grpLEDO0.Text = "LED"
        '
        'rbLEDONO0
        '
        Me.rbLEDONO0.AutoSize = True
        Me.rbLEDONO0.Location = New System.Drawing.Point(14, 57)
        Me.rbLEDONO0.Name = "rbLEDONO0"
        Me.rbLEDONO0.Size = New System.Drawing.Size(49, 22)
        Me.rbLEDONO0.TabIndex = 0
        Me.rbLEDONO0.TabStop = True
        Me.rbLEDONO0.Text = "ON"
        Me.rbLEDONO0.UseVisualStyleBackColor = True
        '
        'rbLEDOFFO0
        '
        Me.rbLEDOFFO0.AutoSize = True
        Me.rbLEDOFFO0.Location = New System.Drawing.Point(14, 29)
        Me.rbLEDOFFO0.Name = "rbLEDOFFO0"
        Me.rbLEDOFFO0.Size = New System.Drawing.Size(58, 22)
        Me.rbLEDOFFO0.TabIndex = 0
        Me.rbLEDOFFO0.TabStop = True
        Me.rbLEDOFFO0.Text = "OFF"
        Me.rbLEDOFFO0.UseVisualStyleBackColor = True
        '
        'grpLEDO100
        '
        Me.grpLEDO100.BackColor = System.Drawing.Color.White
        Me.grpLEDO100.Controls.Add(Me.rbLEDONO100)
        Me.grpLEDO100.Controls.Add(Me.rbLEDOFFO100)
        Me.grpLEDO100.Location = New System.Drawing.Point(242, 276)
        Me.grpLEDO100.Name = "grpLEDO100"
        Me.grpLEDO100.Size = New System.Drawing.Size(91, 105)
        Me.grpLEDO100.TabIndex = 34
        Me.grpLEDO100.TabStop = False
        Me.grpLEDO100.Text = "LED"
        '
        'rbLEDONO100
        '
        Me.rbLEDONO100.AutoSize = True
        Me.rbLEDONO100.Location = New System.Drawing.Point(14, 57)
        Me.rbLEDONO100.Name = "rbLEDONO100"
        Me.rbLEDONO100.Size = New System.Drawing.Size(49, 22)
        Me.rbLEDONO100.TabIndex = 0
        Me.rbLEDONO100.TabStop = True
        Me.rbLEDONO100.Text = "ON"
        Me.rbLEDONO100.UseVisualStyleBackColor = True
        '
        'rbLEDOFFO100
        '
        Me.rbLEDOFFO100.AutoSize = True
        Me.rbLEDOFFO100.Location = New System.Drawing.Point(14, 28)
        Me.rbLEDOFFO100.Name = "rbLEDOFFO100"
        Me.rbLEDOFFO100.Size = New System.Drawing.Size(58, 22)
        Me.rbLEDOFFO100.TabIndex = 0
        Me.rbLEDOFFO100.TabStop = True
        Me.rbLEDOFFO100.Text = "OFF"
        Me.rbLEDOFFO100.UseVisualStyleBackColor = True
        '
        'grpCO100
        '
        Me.grpCO100.BackColor = System.Drawing.Color.White
        Me.grpCO100.Controls.Add(Me.rbCSHORTO100)
        Me.grpCO100.Controls.Add(Me.rbCOPENO100)
        Me.grpCO100.Location = New System.Drawing.Point(333, 276)
        Me.grpCO100.Name = "grpCO100"
        Me.grpCO100.Size = New System.Drawing.Size(137, 105)
        Me.grpCO100.TabIndex = 33
        Me.grpCO100.TabStop = False
        Me.grpCO100.Text = "Contact"
        '
        'rbCSHORTO100
        '
        Me.rbCSHORTO100.AutoSize = True
        Me.rbCSHORTO100.Location = New System.Drawing.Point(7, 57)
        Me.rbCSHORTO100.Name = "rbCSHORTO100"
        Me.rbCSHORTO100.Size = New System.Drawing.Size(60, 22)
        Me.rbCSHORTO100.TabIndex = 0
        Me.rbCSHORTO100.TabStop = True
        Me.rbCSHORTO100.Text = "short"
        Me.rbCSHORTO100.UseVisualStyleBackColor = True
        '
        'rbCOPENO100
        '
        Me.rbCOPENO100.AutoSize = True
        Me.rbCOPENO100.Location = New System.Drawing.Point(7, 29)
        Me.rbCOPENO100.Name = "rbCOPENO100"
        Me.rbCOPENO100.Size = New System.Drawing.Size(61, 22)
        Me.rbCOPENO100.TabIndex = 0
        Me.rbCOPENO100.TabStop = True
        Me.rbCOPENO100.Text = "open"
        Me.rbCOPENO100.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Wheat
        Me.PictureBox2.Location = New System.Drawing.Point(43, 73)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(430, 85)
        Me.PictureBox2.TabIndex = 35
        Me.PictureBox2.TabStop = False
        '
        'TestRLForm
        '
        Me.AcceptButton = Me.Btn0
        Me.ClientSize = New System.Drawing.Size(769, 464)
        Me.Controls.Add(Me.grpLEDO100)
        Me.Controls.Add(Me.grpCO100)
        Me.Controls.Add(Me.grpLEDO0)
        Me.Controls.Add(Me.TableLayoutPanel9)
        Me.Controls.Add(Me.TableLayoutPanel10)
        Me.Controls.Add(Me.TableLayoutPanel6)
        Me.Controls.Add(Me.TableLayoutPanel5)
        Me.Controls.Add(Me.TableLayoutPanel4)
        Me.Controls.Add(Me.LabelMsg)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.grpCO0)
        Me.Controls.Add(Me.BtnEnd)
        Me.Controls.Add(Me.TitLabel)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.PXFAdjLoader.My.MySettings.Default, "Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = Global.PXFAdjLoader.My.MySettings.Default.Font
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TestRLForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test RL"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.grpCO0.ResumeLayout(False)
        Me.grpCO0.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel4.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.grpLEDO0.ResumeLayout(False)
        Me.grpLEDO0.PerformLayout()
        Me.grpLEDO100.ResumeLayout(False)
        Me.grpLEDO100.PerformLayout()
        Me.grpCO100.ResumeLayout(False)
        Me.grpCO100.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btn0 As System.Windows.Forms.Button
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TitLabel As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnEnd As System.Windows.Forms.Button
    Friend WithEvents grpCO0 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Btn100 As System.Windows.Forms.Button
    Friend WithEvents L3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelMsg As System.Windows.Forms.Label
    Friend WithEvents BtnJudge As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents L4 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents J0 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents J100 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents L6 As System.Windows.Forms.Label
    Friend WithEvents rbCOPENO0 As System.Windows.Forms.RadioButton
    Friend WithEvents grpLEDO0 As System.Windows.Forms.GroupBox
    Friend WithEvents rbLEDONO0 As System.Windows.Forms.RadioButton
    Friend WithEvents rbLEDOFFO0 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCSHORTO0 As System.Windows.Forms.RadioButton
    Friend WithEvents grpLEDO100 As System.Windows.Forms.GroupBox
    Friend WithEvents rbLEDONO100 As System.Windows.Forms.RadioButton
    Friend WithEvents rbLEDOFFO100 As System.Windows.Forms.RadioButton
    Friend WithEvents grpCO100 As System.Windows.Forms.GroupBox
    Friend WithEvents rbCSHORTO100 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCOPENO100 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
