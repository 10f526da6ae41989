<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestCVForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TestCVForm))
        Me.Btn0 = New System.Windows.Forms.Button()
        Me.L1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TitLabel = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnEnd = New System.Windows.Forms.Button()
        Me.GroupBox0 = New System.Windows.Forms.GroupBox()
        Me.O0 = New System.Windows.Forms.TextBox()
        Me.U0 = New System.Windows.Forms.Label()
        Me.GroupBox50 = New System.Windows.Forms.GroupBox()
        Me.O50 = New System.Windows.Forms.TextBox()
        Me.U50 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Btn50 = New System.Windows.Forms.Button()
        Me.L2 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox100 = New System.Windows.Forms.GroupBox()
        Me.O100 = New System.Windows.Forms.TextBox()
        Me.U100 = New System.Windows.Forms.Label()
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
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.J50 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.L5 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.J100 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.L6 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox0.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox100.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn0
        '
        Me.Btn0.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn0.BackColor = System.Drawing.SystemColors.Control
        Me.Btn0.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Btn0.Location = New System.Drawing.Point(55, 42)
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
        Me.L1.Location = New System.Drawing.Point(0, 0)
        Me.L1.Margin = New System.Windows.Forms.Padding(0)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(210, 39)
        Me.L1.TabIndex = 9
        Me.L1.Text = "(1) 0% OUT check"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.PeachPuff
        Me.PictureBox1.Location = New System.Drawing.Point(93, 158)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(399, 113)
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
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(96, 162)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(210, 106)
        Me.TableLayoutPanel2.TabIndex = 12
        '
        'BtnEnd
        '
        Me.BtnEnd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnEnd.BackColor = System.Drawing.SystemColors.Control
        Me.BtnEnd.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.BtnEnd.Location = New System.Drawing.Point(352, 523)
        Me.BtnEnd.Name = "BtnEnd"
        Me.BtnEnd.Size = New System.Drawing.Size(158, 37)
        Me.BtnEnd.TabIndex = 2
        Me.BtnEnd.Text = "End"
        Me.BtnEnd.UseVisualStyleBackColor = False
        '
        'GroupBox0
        '
        Me.GroupBox0.BackColor = System.Drawing.Color.White
        Me.GroupBox0.Controls.Add(Me.O0)
        Me.GroupBox0.Controls.Add(Me.U0)
        Me.GroupBox0.Location = New System.Drawing.Point(306, 162)
        Me.GroupBox0.Name = "GroupBox0"
        Me.GroupBox0.Size = New System.Drawing.Size(183, 106)
        Me.GroupBox0.TabIndex = 17
        Me.GroupBox0.TabStop = False
        Me.GroupBox0.Text = "Current"
        '
        'O0
        '
        Me.O0.BackColor = System.Drawing.Color.White
        Me.O0.Location = New System.Drawing.Point(16, 40)
        Me.O0.Name = "O0"
        Me.O0.Size = New System.Drawing.Size(113, 26)
        Me.O0.TabIndex = 10
        '
        'U0
        '
        Me.U0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.U0.BackColor = System.Drawing.Color.White
        Me.U0.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.U0.Location = New System.Drawing.Point(143, 44)
        Me.U0.Margin = New System.Windows.Forms.Padding(0)
        Me.U0.Name = "U0"
        Me.U0.Size = New System.Drawing.Size(35, 39)
        Me.U0.TabIndex = 9
        Me.U0.Text = "mA"
        '
        'GroupBox50
        '
        Me.GroupBox50.BackColor = System.Drawing.Color.White
        Me.GroupBox50.Controls.Add(Me.O50)
        Me.GroupBox50.Controls.Add(Me.U50)
        Me.GroupBox50.Location = New System.Drawing.Point(306, 276)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Size = New System.Drawing.Size(183, 106)
        Me.GroupBox50.TabIndex = 20
        Me.GroupBox50.TabStop = False
        Me.GroupBox50.Text = "Current"
        '
        'O50
        '
        Me.O50.BackColor = System.Drawing.Color.White
        Me.O50.Location = New System.Drawing.Point(16, 40)
        Me.O50.Name = "O50"
        Me.O50.Size = New System.Drawing.Size(113, 26)
        Me.O50.TabIndex = 10
        '
        'U50
        '
        Me.U50.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.U50.BackColor = System.Drawing.Color.White
        Me.U50.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.U50.Location = New System.Drawing.Point(143, 44)
        Me.U50.Margin = New System.Windows.Forms.Padding(0)
        Me.U50.Name = "U50"
        Me.U50.Size = New System.Drawing.Size(35, 39)
        Me.U50.TabIndex = 9
        Me.U50.Text = "mA"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Btn50, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.L2, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(96, 276)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(210, 106)
        Me.TableLayoutPanel1.TabIndex = 18
        '
        'Btn50
        '
        Me.Btn50.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn50.BackColor = System.Drawing.SystemColors.Control
        Me.Btn50.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Btn50.Location = New System.Drawing.Point(55, 42)
        Me.Btn50.Name = "Btn50"
        Me.Btn50.Size = New System.Drawing.Size(100, 32)
        Me.Btn50.TabIndex = 2
        Me.Btn50.Text = "OUT 50%"
        Me.Btn50.UseVisualStyleBackColor = False
        '
        'L2
        '
        Me.L2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L2.BackColor = System.Drawing.Color.White
        Me.L2.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L2.Location = New System.Drawing.Point(1, 0)
        Me.L2.Margin = New System.Windows.Forms.Padding(0)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(208, 39)
        Me.L2.TabIndex = 9
        Me.L2.Text = "(2) 50% OUT check"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PeachPuff
        Me.PictureBox2.Location = New System.Drawing.Point(93, 273)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(399, 113)
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'GroupBox100
        '
        Me.GroupBox100.BackColor = System.Drawing.Color.White
        Me.GroupBox100.Controls.Add(Me.O100)
        Me.GroupBox100.Controls.Add(Me.U100)
        Me.GroupBox100.Location = New System.Drawing.Point(306, 391)
        Me.GroupBox100.Name = "GroupBox100"
        Me.GroupBox100.Size = New System.Drawing.Size(183, 106)
        Me.GroupBox100.TabIndex = 23
        Me.GroupBox100.TabStop = False
        Me.GroupBox100.Text = "Current"
        '
        'O100
        '
        Me.O100.BackColor = System.Drawing.Color.White
        Me.O100.Location = New System.Drawing.Point(16, 40)
        Me.O100.Name = "O100"
        Me.O100.Size = New System.Drawing.Size(113, 26)
        Me.O100.TabIndex = 10
        '
        'U100
        '
        Me.U100.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.U100.BackColor = System.Drawing.Color.White
        Me.U100.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.U100.Location = New System.Drawing.Point(143, 44)
        Me.U100.Margin = New System.Windows.Forms.Padding(0)
        Me.U100.Name = "U100"
        Me.U100.Size = New System.Drawing.Size(35, 39)
        Me.U100.TabIndex = 9
        Me.U100.Text = "mA"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Btn100, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.L3, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(96, 391)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(210, 106)
        Me.TableLayoutPanel3.TabIndex = 21
        '
        'Btn100
        '
        Me.Btn100.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn100.BackColor = System.Drawing.SystemColors.Control
        Me.Btn100.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Btn100.Location = New System.Drawing.Point(55, 42)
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
        Me.L3.Location = New System.Drawing.Point(1, 0)
        Me.L3.Margin = New System.Windows.Forms.Padding(0)
        Me.L3.Name = "L3"
        Me.L3.Size = New System.Drawing.Size(208, 39)
        Me.L3.TabIndex = 9
        Me.L3.Text = "(3) 100% OUT check"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.PeachPuff
        Me.PictureBox3.Location = New System.Drawing.Point(93, 388)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(399, 113)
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
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(497, 77)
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
        Me.PictureBox4.Location = New System.Drawing.Point(493, 73)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(240, 426)
        Me.PictureBox4.TabIndex = 25
        Me.PictureBox4.TabStop = False
        '
        'LabelMsg
        '
        Me.LabelMsg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelMsg.BackColor = System.Drawing.Color.White
        Me.LabelMsg.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsg.Location = New System.Drawing.Point(97, 78)
        Me.LabelMsg.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelMsg.Name = "LabelMsg"
        Me.LabelMsg.Size = New System.Drawing.Size(392, 80)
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
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(497, 159)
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
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(497, 202)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(232, 69)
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
        Me.J0.BackColor = System.Drawing.Color.Gainsboro
        Me.J0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.J0.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.J0.Location = New System.Drawing.Point(141, 0)
        Me.J0.Margin = New System.Windows.Forms.Padding(0)
        Me.J0.Name = "J0"
        Me.J0.Size = New System.Drawing.Size(68, 25)
        Me.J0.TabIndex = 9
        Me.J0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel7.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.J50, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label9, 0, 0)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(497, 314)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(232, 69)
        Me.TableLayoutPanel7.TabIndex = 29
        '
        'J50
        '
        Me.J50.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.J50.BackColor = System.Drawing.Color.Gainsboro
        Me.J50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.J50.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.J50.Location = New System.Drawing.Point(139, 0)
        Me.J50.Margin = New System.Windows.Forms.Padding(0)
        Me.J50.Name = "J50"
        Me.J50.Size = New System.Drawing.Size(68, 25)
        Me.J50.TabIndex = 32
        Me.J50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Violet
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(20, 0)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 21)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "OUTPUT"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel8.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.L5, 0, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(497, 271)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(232, 43)
        Me.TableLayoutPanel8.TabIndex = 28
        '
        'L5
        '
        Me.L5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.L5.BackColor = System.Drawing.Color.White
        Me.L5.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L5.Location = New System.Drawing.Point(11, 15)
        Me.L5.Margin = New System.Windows.Forms.Padding(0)
        Me.L5.Name = "L5"
        Me.L5.Size = New System.Drawing.Size(210, 30)
        Me.L5.TabIndex = 9
        Me.L5.Text = "OUT 50%"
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
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(497, 427)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(232, 69)
        Me.TableLayoutPanel9.TabIndex = 31
        '
        'J100
        '
        Me.J100.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.J100.BackColor = System.Drawing.Color.Gainsboro
        Me.J100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.J100.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.J100.Location = New System.Drawing.Point(140, 0)
        Me.J100.Margin = New System.Windows.Forms.Padding(0)
        Me.J100.Name = "J100"
        Me.J100.Size = New System.Drawing.Size(68, 25)
        Me.J100.TabIndex = 32
        Me.J100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(497, 383)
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
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Wheat
        Me.PictureBox5.Location = New System.Drawing.Point(93, 73)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(399, 85)
        Me.PictureBox5.TabIndex = 32
        Me.PictureBox5.TabStop = False
        '
        'TestCVForm
        '
        Me.AcceptButton = Me.Btn0
        Me.ClientSize = New System.Drawing.Size(830, 594)
        Me.Controls.Add(Me.TableLayoutPanel9)
        Me.Controls.Add(Me.TableLayoutPanel10)
        Me.Controls.Add(Me.TableLayoutPanel7)
        Me.Controls.Add(Me.TableLayoutPanel8)
        Me.Controls.Add(Me.TableLayoutPanel6)
        Me.Controls.Add(Me.TableLayoutPanel5)
        Me.Controls.Add(Me.TableLayoutPanel4)
        Me.Controls.Add(Me.LabelMsg)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.GroupBox100)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.GroupBox50)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupBox0)
        Me.Controls.Add(Me.BtnEnd)
        Me.Controls.Add(Me.TitLabel)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox5)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = My.MySettings.Default.Font
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TestCVForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test CV"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox0.ResumeLayout(False)
        Me.GroupBox0.PerformLayout()
        Me.GroupBox50.ResumeLayout(False)
        Me.GroupBox50.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox100.ResumeLayout(False)
        Me.GroupBox100.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel4.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btn0 As System.Windows.Forms.Button
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TitLabel As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnEnd As System.Windows.Forms.Button
    Friend WithEvents GroupBox0 As System.Windows.Forms.GroupBox
    Friend WithEvents U0 As System.Windows.Forms.Label
    Friend WithEvents O0 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox50 As System.Windows.Forms.GroupBox
    Friend WithEvents O50 As System.Windows.Forms.TextBox
    Friend WithEvents U50 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Btn50 As System.Windows.Forms.Button
    Friend WithEvents L2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox100 As System.Windows.Forms.GroupBox
    Friend WithEvents O100 As System.Windows.Forms.TextBox
    Friend WithEvents U100 As System.Windows.Forms.Label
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
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents J50 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents L5 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents J100 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents L6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
End Class
