<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdjPFBForm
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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Ok_Button = New System.Windows.Forms.Button
        Me.Break_Button = New System.Windows.Forms.Button
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.LblStep1Msg = New System.Windows.Forms.Label
        Me.LblStep1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TitLabel = New System.Windows.Forms.Label
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.LblStep2Msg = New System.Windows.Forms.Label
        Me.LblStep2 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 103.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Ok_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Break_Button, 1, 0)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(325, 219)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(20)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(196, 36)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Ok_Button
        '
        Me.Ok_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Ok_Button.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Ok_Button.Location = New System.Drawing.Point(9, 3)
        Me.Ok_Button.Name = "Ok_Button"
        Me.Ok_Button.Size = New System.Drawing.Size(75, 30)
        Me.Ok_Button.TabIndex = 2
        Me.Ok_Button.Text = "Adjust"
        '
        'Break_Button
        '
        Me.Break_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Break_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Break_Button.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Break_Button.Location = New System.Drawing.Point(107, 3)
        Me.Break_Button.Name = "Break_Button"
        Me.Break_Button.Size = New System.Drawing.Size(75, 30)
        Me.Break_Button.TabIndex = 3
        Me.Break_Button.Text = "Break"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.LblStep1Msg, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblStep1, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(37, 63)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(759, 57)
        Me.TableLayoutPanel2.TabIndex = 12
        '
        'LblStep1Msg
        '
        Me.LblStep1Msg.BackColor = System.Drawing.Color.White
        Me.LblStep1Msg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblStep1Msg.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStep1Msg.Location = New System.Drawing.Point(102, 1)
        Me.LblStep1Msg.Margin = New System.Windows.Forms.Padding(0)
        Me.LblStep1Msg.Name = "LblStep1Msg"
        Me.LblStep1Msg.Size = New System.Drawing.Size(656, 55)
        Me.LblStep1Msg.TabIndex = 9
        Me.LblStep1Msg.Text = "Step1"
        '
        'LblStep1
        '
        Me.LblStep1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblStep1.BackColor = System.Drawing.Color.White
        Me.LblStep1.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStep1.Location = New System.Drawing.Point(1, 1)
        Me.LblStep1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblStep1.Name = "LblStep1"
        Me.LblStep1.Size = New System.Drawing.Size(100, 55)
        Me.LblStep1.TabIndex = 8
        Me.LblStep1.Text = "Step1"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.PeachPuff
        Me.PictureBox1.Location = New System.Drawing.Point(34, 59)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(765, 64)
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
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.LblStep2Msg, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.LblStep2, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(37, 129)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(759, 57)
        Me.TableLayoutPanel3.TabIndex = 17
        '
        'LblStep2Msg
        '
        Me.LblStep2Msg.BackColor = System.Drawing.Color.White
        Me.LblStep2Msg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblStep2Msg.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStep2Msg.Location = New System.Drawing.Point(102, 1)
        Me.LblStep2Msg.Margin = New System.Windows.Forms.Padding(0)
        Me.LblStep2Msg.Name = "LblStep2Msg"
        Me.LblStep2Msg.Size = New System.Drawing.Size(656, 55)
        Me.LblStep2Msg.TabIndex = 9
        Me.LblStep2Msg.Text = "Step1"
        '
        'LblStep2
        '
        Me.LblStep2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblStep2.BackColor = System.Drawing.Color.White
        Me.LblStep2.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStep2.Location = New System.Drawing.Point(1, 1)
        Me.LblStep2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblStep2.Name = "LblStep2"
        Me.LblStep2.Size = New System.Drawing.Size(100, 55)
        Me.LblStep2.TabIndex = 8
        Me.LblStep2.Text = "Step2"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PeachPuff
        Me.PictureBox2.Location = New System.Drawing.Point(34, 125)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(765, 64)
        Me.PictureBox2.TabIndex = 18
        Me.PictureBox2.TabStop = False
        '
        'AdjPFBForm
        '
        Me.AcceptButton = Me.Ok_Button
        Me.CancelButton = Me.Break_Button
        Me.ClientSize = New System.Drawing.Size(831, 284)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TitLabel)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Font", Global.PXFAdjLoader.My.MySettings.Default, "Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = Global.PXFAdjLoader.My.MySettings.Default.Font
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdjPFBForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PFB Input"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Ok_Button As System.Windows.Forms.Button
    Friend WithEvents Break_Button As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblStep1Msg As System.Windows.Forms.Label
    Friend WithEvents LblStep1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TitLabel As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblStep2Msg As System.Windows.Forms.Label
    Friend WithEvents LblStep2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

End Class
