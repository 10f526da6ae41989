<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdjmainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdjmainForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommunicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbPortName = New System.Windows.Forms.ToolStripComboBox()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.CommunicationResult = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PILCToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SerNoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.VerToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton_Print = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Priview = New System.Windows.Forms.ToolStripButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Specification = New System.Windows.Forms.TabPage()
        Me.grbInit = New System.Windows.Forms.GroupBox()
        Me.BtnSpecInit = New System.Windows.Forms.Button()
        Me.grbSpec = New System.Windows.Forms.GroupBox()
        Me.BtnSpec = New System.Windows.Forms.Button()
        Me.grbUpLoad = New System.Windows.Forms.GroupBox()
        Me.BtnSpecUpLoad = New System.Windows.Forms.Button()
        Me.Adjustment = New System.Windows.Forms.TabPage()
        Me.grbAdjOption = New System.Windows.Forms.GroupBox()
        Me.BtnAdjPFB = New System.Windows.Forms.Button()
        Me.BtnAdjCT = New System.Windows.Forms.Button()
        Me.BtnAdjRSV = New System.Windows.Forms.Button()
        Me.grbAdjOut2 = New System.Windows.Forms.GroupBox()
        Me.BtnAdjO2V = New System.Windows.Forms.Button()
        Me.BtnAdjO2C = New System.Windows.Forms.Button()
        Me.BtnAdjO2TV = New System.Windows.Forms.Button()
        Me.BtnAdjO2TC = New System.Windows.Forms.Button()
        Me.grbAdjOut1 = New System.Windows.Forms.GroupBox()
        Me.BtnAdjO1V = New System.Windows.Forms.Button()
        Me.BtnAdjO1C = New System.Windows.Forms.Button()
        Me.grbAdjFix = New System.Windows.Forms.GroupBox()
        Me.btnAdjFix = New System.Windows.Forms.Button()
        Me.grbAdjInput = New System.Windows.Forms.GroupBox()
        Me.BtnAdjMultiInput = New System.Windows.Forms.Button()
        Me.Test = New System.Windows.Forms.TabPage()
        Me.grbTestOPt = New System.Windows.Forms.GroupBox()
        Me.btnTestPFB = New System.Windows.Forms.Button()
        Me.btnTestCT = New System.Windows.Forms.Button()
        Me.btnTestRSV = New System.Windows.Forms.Button()
        Me.grbTestO2 = New System.Windows.Forms.GroupBox()
        Me.btnTestO2R = New System.Windows.Forms.Button()
        Me.btnTestO2S = New System.Windows.Forms.Button()
        Me.btnTestO2V = New System.Windows.Forms.Button()
        Me.btnTestO2C = New System.Windows.Forms.Button()
        Me.btnTestO2TV = New System.Windows.Forms.Button()
        Me.btnTestO2TC = New System.Windows.Forms.Button()
        Me.grbTestO1 = New System.Windows.Forms.GroupBox()
        Me.btnTestO1V = New System.Windows.Forms.Button()
        Me.btnTestO1R = New System.Windows.Forms.Button()
        Me.btnTestO1S = New System.Windows.Forms.Button()
        Me.btnTestO1C = New System.Windows.Forms.Button()
        Me.grbTestDi = New System.Windows.Forms.GroupBox()
        Me.btnTestDi = New System.Windows.Forms.Button()
        Me.grbTestDo = New System.Windows.Forms.GroupBox()
        Me.btnTestDo45 = New System.Windows.Forms.Button()
        Me.btnTestDo13 = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Specification.SuspendLayout()
        Me.grbInit.SuspendLayout()
        Me.grbSpec.SuspendLayout()
        Me.grbUpLoad.SuspendLayout()
        Me.Adjustment.SuspendLayout()
        Me.grbAdjOption.SuspendLayout()
        Me.grbAdjOut2.SuspendLayout()
        Me.grbAdjOut1.SuspendLayout()
        Me.grbAdjFix.SuspendLayout()
        Me.grbAdjInput.SuspendLayout()
        Me.Test.SuspendLayout()
        Me.grbTestOPt.SuspendLayout()
        Me.grbTestO2.SuspendLayout()
        Me.grbTestO1.SuspendLayout()
        Me.grbTestDi.SuspendLayout()
        Me.grbTestDo.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.CommunicationToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(6, 6, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 28)
        Me.MenuStrip1.Stretch = False
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.TabStop = True
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(39, 19)
        Me.FileToolStripMenuItem.Text = "&File"
        Me.FileToolStripMenuItem.ToolTipText = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'CommunicationToolStripMenuItem
        '
        Me.CommunicationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmbPortName})
        Me.CommunicationToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CommunicationToolStripMenuItem.Name = "CommunicationToolStripMenuItem"
        Me.CommunicationToolStripMenuItem.Size = New System.Drawing.Size(107, 19)
        Me.CommunicationToolStripMenuItem.Text = "&Communication"
        '
        'cmbPortName
        '
        Me.cmbPortName.Name = "cmbPortName"
        Me.cmbPortName.Size = New System.Drawing.Size(121, 20)
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem2})
        Me.HelpToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(45, 19)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'HelpToolStripMenuItem2
        '
        Me.HelpToolStripMenuItem2.Name = "HelpToolStripMenuItem2"
        Me.HelpToolStripMenuItem2.Size = New System.Drawing.Size(143, 22)
        Me.HelpToolStripMenuItem2.Text = "バージョン情報"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommunicationResult, Me.ToolStripStatusLabel1, Me.PILCToolStripStatusLabel, Me.ToolStripStatusLabel2, Me.SerNoToolStripStatusLabel, Me.ToolStripStatusLabel4, Me.VerToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 677)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1016, 24)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'CommunicationResult
        '
        Me.CommunicationResult.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.CommunicationResult.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.CommunicationResult.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CommunicationResult.Name = "CommunicationResult"
        Me.CommunicationResult.Size = New System.Drawing.Size(713, 19)
        Me.CommunicationResult.Spring = True
        Me.CommunicationResult.Text = "データを更新しました。"
        Me.CommunicationResult.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(37, 19)
        Me.ToolStripStatusLabel1.Text = "PILC:"
        '
        'PILCToolStripStatusLabel
        '
        Me.PILCToolStripStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.PILCToolStripStatusLabel.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.PILCToolStripStatusLabel.Name = "PILCToolStripStatusLabel"
        Me.PILCToolStripStatusLabel.Size = New System.Drawing.Size(71, 19)
        Me.PILCToolStripStatusLabel.Text = "                    "
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(45, 19)
        Me.ToolStripStatusLabel2.Text = "SerNo:"
        '
        'SerNoToolStripStatusLabel
        '
        Me.SerNoToolStripStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.SerNoToolStripStatusLabel.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.SerNoToolStripStatusLabel.Name = "SerNoToolStripStatusLabel"
        Me.SerNoToolStripStatusLabel.Size = New System.Drawing.Size(71, 19)
        Me.SerNoToolStripStatusLabel.Text = "                    "
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(27, 19)
        Me.ToolStripStatusLabel4.Text = "Ver:"
        '
        'VerToolStripStatusLabel
        '
        Me.VerToolStripStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.VerToolStripStatusLabel.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.VerToolStripStatusLabel.Name = "VerToolStripStatusLabel"
        Me.VerToolStripStatusLabel.Size = New System.Drawing.Size(35, 19)
        Me.VerToolStripStatusLabel.Text = "        "
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(0, 22)
        '
        'ToolStripButton_Print
        '
        Me.ToolStripButton_Print.Image = CType(resources.GetObject("ToolStripButton_Print.Image"), System.Drawing.Image)
        Me.ToolStripButton_Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Print.Name = "ToolStripButton_Print"
        Me.ToolStripButton_Print.Size = New System.Drawing.Size(36, 35)
        Me.ToolStripButton_Print.Text = "Print"
        Me.ToolStripButton_Print.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton_Print.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Priview
        '
        Me.ToolStripButton_Priview.Image = CType(resources.GetObject("ToolStripButton_Priview.Image"), System.Drawing.Image)
        Me.ToolStripButton_Priview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Priview.Name = "ToolStripButton_Priview"
        Me.ToolStripButton_Priview.Size = New System.Drawing.Size(54, 35)
        Me.ToolStripButton_Priview.Text = "Preview"
        Me.ToolStripButton_Priview.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton_Priview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.Size = New System.Drawing.Size(991, 620)
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.TableLayoutPanel1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(1016, 624)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 28)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1016, 649)
        Me.ToolStripContainer1.TabIndex = 7
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 99.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1016, 624)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Specification)
        Me.TabControl1.Controls.Add(Me.Adjustment)
        Me.TabControl1.Controls.Add(Me.Test)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1010, 614)
        Me.TabControl1.TabIndex = 0
        '
        'Specification
        '
        Me.Specification.Controls.Add(Me.grbInit)
        Me.Specification.Controls.Add(Me.grbSpec)
        Me.Specification.Controls.Add(Me.grbUpLoad)
        Me.Specification.Location = New System.Drawing.Point(4, 27)
        Me.Specification.Name = "Specification"
        Me.Specification.Size = New System.Drawing.Size(1002, 583)
        Me.Specification.TabIndex = 2
        Me.Specification.Text = "Specification"
        Me.Specification.UseVisualStyleBackColor = True
        '
        'grbInit
        '
        Me.grbInit.Controls.Add(Me.BtnSpecInit)
        Me.grbInit.Location = New System.Drawing.Point(258, 329)
        Me.grbInit.Name = "grbInit"
        Me.grbInit.Size = New System.Drawing.Size(482, 99)
        Me.grbInit.TabIndex = 3
        Me.grbInit.TabStop = False
        Me.grbInit.Text = "Initialization"
        '
        'BtnSpecInit
        '
        Me.BtnSpecInit.Location = New System.Drawing.Point(115, 35)
        Me.BtnSpecInit.Name = "BtnSpecInit"
        Me.BtnSpecInit.Size = New System.Drawing.Size(241, 37)
        Me.BtnSpecInit.TabIndex = 0
        Me.BtnSpecInit.Text = "Initialization"
        Me.BtnSpecInit.UseVisualStyleBackColor = True
        '
        'grbSpec
        '
        Me.grbSpec.Controls.Add(Me.BtnSpec)
        Me.grbSpec.Location = New System.Drawing.Point(258, 224)
        Me.grbSpec.Name = "grbSpec"
        Me.grbSpec.Size = New System.Drawing.Size(482, 99)
        Me.grbSpec.TabIndex = 2
        Me.grbSpec.TabStop = False
        Me.grbSpec.Text = "Specification"
        '
        'BtnSpec
        '
        Me.BtnSpec.Location = New System.Drawing.Point(115, 35)
        Me.BtnSpec.Name = "BtnSpec"
        Me.BtnSpec.Size = New System.Drawing.Size(241, 37)
        Me.BtnSpec.TabIndex = 0
        Me.BtnSpec.Text = "Specification"
        Me.BtnSpec.UseVisualStyleBackColor = True
        '
        'grbUpLoad
        '
        Me.grbUpLoad.Controls.Add(Me.BtnSpecUpLoad)
        Me.grbUpLoad.Location = New System.Drawing.Point(258, 119)
        Me.grbUpLoad.Name = "grbUpLoad"
        Me.grbUpLoad.Size = New System.Drawing.Size(482, 99)
        Me.grbUpLoad.TabIndex = 2
        Me.grbUpLoad.TabStop = False
        Me.grbUpLoad.Text = "UpLoad"
        '
        'BtnSpecUpLoad
        '
        Me.BtnSpecUpLoad.Location = New System.Drawing.Point(115, 35)
        Me.BtnSpecUpLoad.Name = "BtnSpecUpLoad"
        Me.BtnSpecUpLoad.Size = New System.Drawing.Size(241, 37)
        Me.BtnSpecUpLoad.TabIndex = 0
        Me.BtnSpecUpLoad.Text = "Data UpLoad"
        Me.BtnSpecUpLoad.UseVisualStyleBackColor = True
        '
        'Adjustment
        '
        Me.Adjustment.Controls.Add(Me.grbAdjOption)
        Me.Adjustment.Controls.Add(Me.grbAdjOut2)
        Me.Adjustment.Controls.Add(Me.grbAdjOut1)
        Me.Adjustment.Controls.Add(Me.grbAdjFix)
        Me.Adjustment.Controls.Add(Me.grbAdjInput)
        Me.Adjustment.Location = New System.Drawing.Point(4, 27)
        Me.Adjustment.Name = "Adjustment"
        Me.Adjustment.Padding = New System.Windows.Forms.Padding(3)
        Me.Adjustment.Size = New System.Drawing.Size(1002, 583)
        Me.Adjustment.TabIndex = 0
        Me.Adjustment.Text = "Adjustment"
        Me.Adjustment.UseVisualStyleBackColor = True
        '
        'grbAdjOption
        '
        Me.grbAdjOption.Controls.Add(Me.BtnAdjPFB)
        Me.grbAdjOption.Controls.Add(Me.BtnAdjCT)
        Me.grbAdjOption.Controls.Add(Me.BtnAdjRSV)
        Me.grbAdjOption.Location = New System.Drawing.Point(495, 193)
        Me.grbAdjOption.Name = "grbAdjOption"
        Me.grbAdjOption.Size = New System.Drawing.Size(400, 202)
        Me.grbAdjOption.TabIndex = 7
        Me.grbAdjOption.TabStop = False
        Me.grbAdjOption.Text = "Option"
        '
        'BtnAdjPFB
        '
        Me.BtnAdjPFB.Location = New System.Drawing.Point(80, 139)
        Me.BtnAdjPFB.Name = "BtnAdjPFB"
        Me.BtnAdjPFB.Size = New System.Drawing.Size(227, 38)
        Me.BtnAdjPFB.TabIndex = 0
        Me.BtnAdjPFB.Text = "PFB"
        Me.BtnAdjPFB.UseVisualStyleBackColor = True
        '
        'BtnAdjCT
        '
        Me.BtnAdjCT.Location = New System.Drawing.Point(80, 82)
        Me.BtnAdjCT.Name = "BtnAdjCT"
        Me.BtnAdjCT.Size = New System.Drawing.Size(227, 38)
        Me.BtnAdjCT.TabIndex = 0
        Me.BtnAdjCT.Text = "CT"
        Me.BtnAdjCT.UseVisualStyleBackColor = True
        '
        'BtnAdjRSV
        '
        Me.BtnAdjRSV.Location = New System.Drawing.Point(80, 25)
        Me.BtnAdjRSV.Name = "BtnAdjRSV"
        Me.BtnAdjRSV.Size = New System.Drawing.Size(227, 38)
        Me.BtnAdjRSV.TabIndex = 0
        Me.BtnAdjRSV.Text = "RSV"
        Me.BtnAdjRSV.UseVisualStyleBackColor = True
        '
        'grbAdjOut2
        '
        Me.grbAdjOut2.Controls.Add(Me.BtnAdjO2V)
        Me.grbAdjOut2.Controls.Add(Me.BtnAdjO2C)
        Me.grbAdjOut2.Controls.Add(Me.BtnAdjO2TV)
        Me.grbAdjOut2.Controls.Add(Me.BtnAdjO2TC)
        Me.grbAdjOut2.Location = New System.Drawing.Point(90, 228)
        Me.grbAdjOut2.Name = "grbAdjOut2"
        Me.grbAdjOut2.Size = New System.Drawing.Size(400, 255)
        Me.grbAdjOut2.TabIndex = 6
        Me.grbAdjOut2.TabStop = False
        Me.grbAdjOut2.Text = "Control Output 2"
        '
        'BtnAdjO2V
        '
        Me.BtnAdjO2V.Location = New System.Drawing.Point(78, 82)
        Me.BtnAdjO2V.Name = "BtnAdjO2V"
        Me.BtnAdjO2V.Size = New System.Drawing.Size(227, 38)
        Me.BtnAdjO2V.TabIndex = 1
        Me.BtnAdjO2V.Text = "Voltage Output"
        Me.BtnAdjO2V.UseVisualStyleBackColor = True
        '
        'BtnAdjO2C
        '
        Me.BtnAdjO2C.Location = New System.Drawing.Point(78, 25)
        Me.BtnAdjO2C.Name = "BtnAdjO2C"
        Me.BtnAdjO2C.Size = New System.Drawing.Size(227, 38)
        Me.BtnAdjO2C.TabIndex = 2
        Me.BtnAdjO2C.Text = "Current Output"
        Me.BtnAdjO2C.UseVisualStyleBackColor = True
        '
        'BtnAdjO2TV
        '
        Me.BtnAdjO2TV.Location = New System.Drawing.Point(78, 196)
        Me.BtnAdjO2TV.Name = "BtnAdjO2TV"
        Me.BtnAdjO2TV.Size = New System.Drawing.Size(227, 38)
        Me.BtnAdjO2TV.TabIndex = 0
        Me.BtnAdjO2TV.Text = "Transfer Output(voltage)"
        Me.BtnAdjO2TV.UseVisualStyleBackColor = True
        '
        'BtnAdjO2TC
        '
        Me.BtnAdjO2TC.Location = New System.Drawing.Point(78, 139)
        Me.BtnAdjO2TC.Name = "BtnAdjO2TC"
        Me.BtnAdjO2TC.Size = New System.Drawing.Size(227, 38)
        Me.BtnAdjO2TC.TabIndex = 0
        Me.BtnAdjO2TC.Text = "Transfer Outout(current)"
        Me.BtnAdjO2TC.UseVisualStyleBackColor = True
        '
        'grbAdjOut1
        '
        Me.grbAdjOut1.Controls.Add(Me.BtnAdjO1V)
        Me.grbAdjOut1.Controls.Add(Me.BtnAdjO1C)
        Me.grbAdjOut1.Location = New System.Drawing.Point(90, 82)
        Me.grbAdjOut1.Name = "grbAdjOut1"
        Me.grbAdjOut1.Size = New System.Drawing.Size(400, 140)
        Me.grbAdjOut1.TabIndex = 5
        Me.grbAdjOut1.TabStop = False
        Me.grbAdjOut1.Text = "Control Output 1"
        '
        'BtnAdjO1V
        '
        Me.BtnAdjO1V.Location = New System.Drawing.Point(78, 81)
        Me.BtnAdjO1V.Name = "BtnAdjO1V"
        Me.BtnAdjO1V.Size = New System.Drawing.Size(227, 38)
        Me.BtnAdjO1V.TabIndex = 0
        Me.BtnAdjO1V.Text = "Voltage Output"
        Me.BtnAdjO1V.UseVisualStyleBackColor = True
        '
        'BtnAdjO1C
        '
        Me.BtnAdjO1C.Location = New System.Drawing.Point(78, 26)
        Me.BtnAdjO1C.Name = "BtnAdjO1C"
        Me.BtnAdjO1C.Size = New System.Drawing.Size(227, 38)
        Me.BtnAdjO1C.TabIndex = 0
        Me.BtnAdjO1C.Text = "Current Output"
        Me.BtnAdjO1C.UseVisualStyleBackColor = True
        '
        'grbAdjFix
        '
        Me.grbAdjFix.Controls.Add(Me.btnAdjFix)
        Me.grbAdjFix.Location = New System.Drawing.Point(495, 401)
        Me.grbAdjFix.Name = "grbAdjFix"
        Me.grbAdjFix.Size = New System.Drawing.Size(400, 82)
        Me.grbAdjFix.TabIndex = 4
        Me.grbAdjFix.TabStop = False
        Me.grbAdjFix.Text = "Fix"
        '
        'btnAdjFix
        '
        Me.btnAdjFix.Enabled = False
        Me.btnAdjFix.Location = New System.Drawing.Point(80, 26)
        Me.btnAdjFix.Name = "btnAdjFix"
        Me.btnAdjFix.Size = New System.Drawing.Size(227, 38)
        Me.btnAdjFix.TabIndex = 0
        Me.btnAdjFix.Text = "Fix"
        Me.btnAdjFix.UseVisualStyleBackColor = True
        '
        'grbAdjInput
        '
        Me.grbAdjInput.Controls.Add(Me.BtnAdjMultiInput)
        Me.grbAdjInput.Location = New System.Drawing.Point(496, 82)
        Me.grbAdjInput.Name = "grbAdjInput"
        Me.grbAdjInput.Size = New System.Drawing.Size(400, 98)
        Me.grbAdjInput.TabIndex = 4
        Me.grbAdjInput.TabStop = False
        Me.grbAdjInput.Text = "Input"
        '
        'BtnAdjMultiInput
        '
        Me.BtnAdjMultiInput.Enabled = False
        Me.BtnAdjMultiInput.Location = New System.Drawing.Point(80, 26)
        Me.BtnAdjMultiInput.Name = "BtnAdjMultiInput"
        Me.BtnAdjMultiInput.Size = New System.Drawing.Size(227, 38)
        Me.BtnAdjMultiInput.TabIndex = 0
        Me.BtnAdjMultiInput.Text = "Multi input"
        Me.BtnAdjMultiInput.UseVisualStyleBackColor = True
        '
        'Test
        '
        Me.Test.Controls.Add(Me.grbTestOPt)
        Me.Test.Controls.Add(Me.grbTestO2)
        Me.Test.Controls.Add(Me.grbTestO1)
        Me.Test.Controls.Add(Me.grbTestDi)
        Me.Test.Controls.Add(Me.grbTestDo)
        Me.Test.Location = New System.Drawing.Point(4, 27)
        Me.Test.Name = "Test"
        Me.Test.Padding = New System.Windows.Forms.Padding(3)
        Me.Test.Size = New System.Drawing.Size(1002, 583)
        Me.Test.TabIndex = 1
        Me.Test.Text = "Test"
        Me.Test.UseVisualStyleBackColor = True
        '
        'grbTestOPt
        '
        Me.grbTestOPt.Controls.Add(Me.btnTestPFB)
        Me.grbTestOPt.Controls.Add(Me.btnTestCT)
        Me.grbTestOPt.Controls.Add(Me.btnTestRSV)
        Me.grbTestOPt.Location = New System.Drawing.Point(89, 282)
        Me.grbTestOPt.Name = "grbTestOPt"
        Me.grbTestOPt.Size = New System.Drawing.Size(400, 178)
        Me.grbTestOPt.TabIndex = 12
        Me.grbTestOPt.TabStop = False
        Me.grbTestOPt.Text = "Option"
        '
        'btnTestPFB
        '
        Me.btnTestPFB.Location = New System.Drawing.Point(80, 121)
        Me.btnTestPFB.Name = "btnTestPFB"
        Me.btnTestPFB.Size = New System.Drawing.Size(227, 38)
        Me.btnTestPFB.TabIndex = 0
        Me.btnTestPFB.Text = "PFB"
        Me.btnTestPFB.UseVisualStyleBackColor = True
        '
        'btnTestCT
        '
        Me.btnTestCT.Location = New System.Drawing.Point(80, 72)
        Me.btnTestCT.Name = "btnTestCT"
        Me.btnTestCT.Size = New System.Drawing.Size(227, 38)
        Me.btnTestCT.TabIndex = 0
        Me.btnTestCT.Text = "CT"
        Me.btnTestCT.UseVisualStyleBackColor = True
        '
        'btnTestRSV
        '
        Me.btnTestRSV.Location = New System.Drawing.Point(80, 25)
        Me.btnTestRSV.Name = "btnTestRSV"
        Me.btnTestRSV.Size = New System.Drawing.Size(227, 38)
        Me.btnTestRSV.TabIndex = 0
        Me.btnTestRSV.Text = "RSV"
        Me.btnTestRSV.UseVisualStyleBackColor = True
        '
        'grbTestO2
        '
        Me.grbTestO2.Controls.Add(Me.btnTestO2R)
        Me.grbTestO2.Controls.Add(Me.btnTestO2S)
        Me.grbTestO2.Controls.Add(Me.btnTestO2V)
        Me.grbTestO2.Controls.Add(Me.btnTestO2C)
        Me.grbTestO2.Controls.Add(Me.btnTestO2TV)
        Me.grbTestO2.Controls.Add(Me.btnTestO2TC)
        Me.grbTestO2.Location = New System.Drawing.Point(495, 56)
        Me.grbTestO2.Name = "grbTestO2"
        Me.grbTestO2.Size = New System.Drawing.Size(400, 341)
        Me.grbTestO2.TabIndex = 11
        Me.grbTestO2.TabStop = False
        Me.grbTestO2.Text = "Control Output 2"
        '
        'btnTestO2R
        '
        Me.btnTestO2R.Location = New System.Drawing.Point(79, 28)
        Me.btnTestO2R.Name = "btnTestO2R"
        Me.btnTestO2R.Size = New System.Drawing.Size(227, 38)
        Me.btnTestO2R.TabIndex = 3
        Me.btnTestO2R.Text = "Relay contact"
        Me.btnTestO2R.UseVisualStyleBackColor = True
        '
        'btnTestO2S
        '
        Me.btnTestO2S.Location = New System.Drawing.Point(79, 75)
        Me.btnTestO2S.Name = "btnTestO2S"
        Me.btnTestO2S.Size = New System.Drawing.Size(227, 38)
        Me.btnTestO2S.TabIndex = 4
        Me.btnTestO2S.Text = "SSR drive output"
        Me.btnTestO2S.UseVisualStyleBackColor = True
        '
        'btnTestO2V
        '
        Me.btnTestO2V.Location = New System.Drawing.Point(78, 176)
        Me.btnTestO2V.Name = "btnTestO2V"
        Me.btnTestO2V.Size = New System.Drawing.Size(227, 38)
        Me.btnTestO2V.TabIndex = 1
        Me.btnTestO2V.Text = "Voltage Output"
        Me.btnTestO2V.UseVisualStyleBackColor = True
        '
        'btnTestO2C
        '
        Me.btnTestO2C.Location = New System.Drawing.Point(78, 127)
        Me.btnTestO2C.Name = "btnTestO2C"
        Me.btnTestO2C.Size = New System.Drawing.Size(227, 38)
        Me.btnTestO2C.TabIndex = 2
        Me.btnTestO2C.Text = "Current Output"
        Me.btnTestO2C.UseVisualStyleBackColor = True
        '
        'btnTestO2TV
        '
        Me.btnTestO2TV.Location = New System.Drawing.Point(78, 273)
        Me.btnTestO2TV.Name = "btnTestO2TV"
        Me.btnTestO2TV.Size = New System.Drawing.Size(227, 38)
        Me.btnTestO2TV.TabIndex = 0
        Me.btnTestO2TV.Text = "Transfer Output(voltage)"
        Me.btnTestO2TV.UseVisualStyleBackColor = True
        '
        'btnTestO2TC
        '
        Me.btnTestO2TC.Location = New System.Drawing.Point(78, 224)
        Me.btnTestO2TC.Name = "btnTestO2TC"
        Me.btnTestO2TC.Size = New System.Drawing.Size(227, 38)
        Me.btnTestO2TC.TabIndex = 0
        Me.btnTestO2TC.Text = "Transfer Outout(current)"
        Me.btnTestO2TC.UseVisualStyleBackColor = True
        '
        'grbTestO1
        '
        Me.grbTestO1.Controls.Add(Me.btnTestO1V)
        Me.grbTestO1.Controls.Add(Me.btnTestO1R)
        Me.grbTestO1.Controls.Add(Me.btnTestO1S)
        Me.grbTestO1.Controls.Add(Me.btnTestO1C)
        Me.grbTestO1.Location = New System.Drawing.Point(90, 56)
        Me.grbTestO1.Name = "grbTestO1"
        Me.grbTestO1.Size = New System.Drawing.Size(400, 225)
        Me.grbTestO1.TabIndex = 10
        Me.grbTestO1.TabStop = False
        Me.grbTestO1.Text = "Control Output 1"
        '
        'btnTestO1V
        '
        Me.btnTestO1V.Location = New System.Drawing.Point(79, 169)
        Me.btnTestO1V.Name = "btnTestO1V"
        Me.btnTestO1V.Size = New System.Drawing.Size(227, 38)
        Me.btnTestO1V.TabIndex = 0
        Me.btnTestO1V.Text = "Voltage Output"
        Me.btnTestO1V.UseVisualStyleBackColor = True
        '
        'btnTestO1R
        '
        Me.btnTestO1R.Location = New System.Drawing.Point(79, 26)
        Me.btnTestO1R.Name = "btnTestO1R"
        Me.btnTestO1R.Size = New System.Drawing.Size(227, 38)
        Me.btnTestO1R.TabIndex = 0
        Me.btnTestO1R.Text = "Relay contact"
        Me.btnTestO1R.UseVisualStyleBackColor = True
        '
        'btnTestO1S
        '
        Me.btnTestO1S.Location = New System.Drawing.Point(79, 73)
        Me.btnTestO1S.Name = "btnTestO1S"
        Me.btnTestO1S.Size = New System.Drawing.Size(227, 38)
        Me.btnTestO1S.TabIndex = 0
        Me.btnTestO1S.Text = "SSR drive output"
        Me.btnTestO1S.UseVisualStyleBackColor = True
        '
        'btnTestO1C
        '
        Me.btnTestO1C.Location = New System.Drawing.Point(79, 122)
        Me.btnTestO1C.Name = "btnTestO1C"
        Me.btnTestO1C.Size = New System.Drawing.Size(227, 38)
        Me.btnTestO1C.TabIndex = 0
        Me.btnTestO1C.Text = "Current Output"
        Me.btnTestO1C.UseVisualStyleBackColor = True
        '
        'grbTestDi
        '
        Me.grbTestDi.Controls.Add(Me.btnTestDi)
        Me.grbTestDi.Location = New System.Drawing.Point(90, 461)
        Me.grbTestDi.Name = "grbTestDi"
        Me.grbTestDi.Size = New System.Drawing.Size(400, 75)
        Me.grbTestDi.TabIndex = 9
        Me.grbTestDi.TabStop = False
        Me.grbTestDi.Text = "Di"
        '
        'btnTestDi
        '
        Me.btnTestDi.Location = New System.Drawing.Point(78, 19)
        Me.btnTestDi.Name = "btnTestDi"
        Me.btnTestDi.Size = New System.Drawing.Size(227, 38)
        Me.btnTestDi.TabIndex = 0
        Me.btnTestDi.Text = "Di1-Di5"
        Me.btnTestDi.UseVisualStyleBackColor = True
        '
        'grbTestDo
        '
        Me.grbTestDo.Controls.Add(Me.btnTestDo45)
        Me.grbTestDo.Controls.Add(Me.btnTestDo13)
        Me.grbTestDo.Location = New System.Drawing.Point(495, 403)
        Me.grbTestDo.Name = "grbTestDo"
        Me.grbTestDo.Size = New System.Drawing.Size(400, 133)
        Me.grbTestDo.TabIndex = 9
        Me.grbTestDo.TabStop = False
        Me.grbTestDo.Text = "Do"
        '
        'btnTestDo45
        '
        Me.btnTestDo45.Location = New System.Drawing.Point(78, 75)
        Me.btnTestDo45.Name = "btnTestDo45"
        Me.btnTestDo45.Size = New System.Drawing.Size(227, 38)
        Me.btnTestDo45.TabIndex = 0
        Me.btnTestDo45.Text = "Do4-Do5"
        Me.btnTestDo45.UseVisualStyleBackColor = True
        '
        'btnTestDo13
        '
        Me.btnTestDo13.Location = New System.Drawing.Point(78, 25)
        Me.btnTestDo13.Name = "btnTestDo13"
        Me.btnTestDo13.Size = New System.Drawing.Size(227, 38)
        Me.btnTestDo13.TabIndex = 0
        Me.btnTestDo13.Text = "Do1-Do3"
        Me.btnTestDo13.UseVisualStyleBackColor = True
        '
        'SerialPort1
        '
        '
        'AdjmainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ClientSize = New System.Drawing.Size(1016, 701)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdjmainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "温度調節計パラメータ設定"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Specification.ResumeLayout(False)
        Me.grbInit.ResumeLayout(False)
        Me.grbSpec.ResumeLayout(False)
        Me.grbUpLoad.ResumeLayout(False)
        Me.Adjustment.ResumeLayout(False)
        Me.grbAdjOption.ResumeLayout(False)
        Me.grbAdjOut2.ResumeLayout(False)
        Me.grbAdjOut1.ResumeLayout(False)
        Me.grbAdjFix.ResumeLayout(False)
        Me.grbAdjInput.ResumeLayout(False)
        Me.Test.ResumeLayout(False)
        Me.grbTestOPt.ResumeLayout(False)
        Me.grbTestO2.ResumeLayout(False)
        Me.grbTestO1.ResumeLayout(False)
        Me.grbTestDi.ResumeLayout(False)
        Me.grbTestDo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommunicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents HelpToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Priview As System.Windows.Forms.ToolStripButton
    Friend WithEvents PILCToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SerNoToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents cmbPortName As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents CommunicationResult As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Specification As System.Windows.Forms.TabPage
    Friend WithEvents grbSpec As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSpec As System.Windows.Forms.Button
    Friend WithEvents grbUpLoad As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSpecUpLoad As System.Windows.Forms.Button
    Friend WithEvents Adjustment As System.Windows.Forms.TabPage
    Friend WithEvents grbInit As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSpecInit As System.Windows.Forms.Button
    Friend WithEvents grbAdjOut2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnAdjO2TV As System.Windows.Forms.Button
    Friend WithEvents BtnAdjO2TC As System.Windows.Forms.Button
    Friend WithEvents grbAdjOut1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnAdjO1V As System.Windows.Forms.Button
    Friend WithEvents BtnAdjO1C As System.Windows.Forms.Button
    Friend WithEvents grbAdjInput As System.Windows.Forms.GroupBox
    Friend WithEvents BtnAdjMultiInput As System.Windows.Forms.Button
    Friend WithEvents BtnAdjO2V As System.Windows.Forms.Button
    Friend WithEvents BtnAdjO2C As System.Windows.Forms.Button
    Friend WithEvents grbAdjOption As System.Windows.Forms.GroupBox
    Friend WithEvents BtnAdjRSV As System.Windows.Forms.Button
    Friend WithEvents BtnAdjPFB As System.Windows.Forms.Button
    Friend WithEvents BtnAdjCT As System.Windows.Forms.Button
    Friend WithEvents grbAdjFix As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdjFix As System.Windows.Forms.Button
    Friend WithEvents Test As System.Windows.Forms.TabPage
    Friend WithEvents grbTestOPt As System.Windows.Forms.GroupBox
    Friend WithEvents btnTestCT As System.Windows.Forms.Button
    Friend WithEvents btnTestRSV As System.Windows.Forms.Button
    Friend WithEvents grbTestO2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTestO2V As System.Windows.Forms.Button
    Friend WithEvents btnTestO2C As System.Windows.Forms.Button
    Friend WithEvents btnTestO2TV As System.Windows.Forms.Button
    Friend WithEvents btnTestO2TC As System.Windows.Forms.Button
    Friend WithEvents grbTestO1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTestO1V As System.Windows.Forms.Button
    Friend WithEvents btnTestO1C As System.Windows.Forms.Button
    Friend WithEvents btnTestPFB As System.Windows.Forms.Button
    Friend WithEvents btnTestO1R As System.Windows.Forms.Button
    Friend WithEvents btnTestO1S As System.Windows.Forms.Button
    Friend WithEvents btnTestO2R As System.Windows.Forms.Button
    Friend WithEvents btnTestO2S As System.Windows.Forms.Button
    Friend WithEvents grbTestDi As System.Windows.Forms.GroupBox
    Friend WithEvents btnTestDi As System.Windows.Forms.Button
    Friend WithEvents grbTestDo As System.Windows.Forms.GroupBox
    Friend WithEvents btnTestDo45 As System.Windows.Forms.Button
    Friend WithEvents btnTestDo13 As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents VerToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel

End Class
