<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MultiStation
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MultiStation))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.DataGridView1 = New DataGridViewEx()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnDownLoad = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnStop = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.SelectStationNumLabel = New System.Windows.Forms.Label()
        Me.SendStationOKLabel = New System.Windows.Forms.Label()
        Me.SendStationOKNum = New System.Windows.Forms.Label()
        Me.SelectStationNum = New System.Windows.Forms.Label()
        Me.SendStationNGLabel = New System.Windows.Forms.Label()
        Me.SendStationNGNum = New System.Windows.Forms.Label()
        Me.MultiStationLabel = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnAllItem = New System.Windows.Forms.Button()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.BtnSelItem = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.DataGridView1, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.ProgressBar1, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.MultiStationLabel, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel4, 0, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(27, 5)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 91.83673!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.163265!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(502, 543)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(3, 87)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.RowHeadersWidth = 36
        Me.DataGridView1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.LightBlue
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(496, 356)
        Me.DataGridView1.TabIndex = 1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.54088!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.45912!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 78.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.BtnDownLoad, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnCancel, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnStop, 1, 0)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(132, 511)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(238, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'BtnDownLoad
        '
        Me.BtnDownLoad.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnDownLoad.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.BtnDownLoad.Location = New System.Drawing.Point(3, 3)
        Me.BtnDownLoad.Name = "BtnDownLoad"
        Me.BtnDownLoad.Size = New System.Drawing.Size(68, 23)
        Me.BtnDownLoad.TabIndex = 2
        Me.BtnDownLoad.Text = "OK"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.BtnCancel.Location = New System.Drawing.Point(162, 3)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(73, 23)
        Me.BtnCancel.TabIndex = 4
        Me.BtnCancel.Text = "Cancel"
        '
        'BtnStop
        '
        Me.BtnStop.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnStop.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.BtnStop.Location = New System.Drawing.Point(81, 3)
        Me.BtnStop.Name = "BtnStop"
        Me.BtnStop.Size = New System.Drawing.Size(70, 23)
        Me.BtnStop.TabIndex = 3
        Me.BtnStop.Text = "Stop"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProgressBar1.Location = New System.Drawing.Point(20, 480)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(462, 23)
        Me.ProgressBar1.TabIndex = 7
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 8
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.62431!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 72.37569!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.SelectStationNumLabel, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.SendStationOKLabel, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.SendStationOKNum, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.SelectStationNum, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.SendStationNGLabel, 5, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.SendStationNGNum, 6, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 449)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(496, 24)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'SelectStationNumLabel
        '
        Me.SelectStationNumLabel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SelectStationNumLabel.AutoSize = True
        Me.SelectStationNumLabel.Location = New System.Drawing.Point(103, 6)
        Me.SelectStationNumLabel.Name = "SelectStationNumLabel"
        Me.SelectStationNumLabel.Size = New System.Drawing.Size(38, 12)
        Me.SelectStationNumLabel.TabIndex = 0
        Me.SelectStationNumLabel.Text = "Label1"
        '
        'SendStationOKLabel
        '
        Me.SendStationOKLabel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SendStationOKLabel.AutoSize = True
        Me.SendStationOKLabel.Location = New System.Drawing.Point(230, 6)
        Me.SendStationOKLabel.Name = "SendStationOKLabel"
        Me.SendStationOKLabel.Size = New System.Drawing.Size(38, 12)
        Me.SendStationOKLabel.TabIndex = 0
        Me.SendStationOKLabel.Text = "Label3"
        '
        'SendStationOKNum
        '
        Me.SendStationOKNum.AutoSize = True
        Me.SendStationOKNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SendStationOKNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SendStationOKNum.Location = New System.Drawing.Point(274, 0)
        Me.SendStationOKNum.Name = "SendStationOKNum"
        Me.SendStationOKNum.Size = New System.Drawing.Size(35, 24)
        Me.SendStationOKNum.TabIndex = 0
        Me.SendStationOKNum.Text = "XX"
        Me.SendStationOKNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SelectStationNum
        '
        Me.SelectStationNum.AutoSize = True
        Me.SelectStationNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SelectStationNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SelectStationNum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SelectStationNum.Location = New System.Drawing.Point(147, 0)
        Me.SelectStationNum.Name = "SelectStationNum"
        Me.SelectStationNum.Size = New System.Drawing.Size(33, 24)
        Me.SelectStationNum.TabIndex = 0
        Me.SelectStationNum.Text = "XX"
        Me.SelectStationNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SendStationNGLabel
        '
        Me.SendStationNGLabel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SendStationNGLabel.AutoSize = True
        Me.SendStationNGLabel.Location = New System.Drawing.Point(351, 6)
        Me.SendStationNGLabel.Name = "SendStationNGLabel"
        Me.SendStationNGLabel.Size = New System.Drawing.Size(38, 12)
        Me.SendStationNGLabel.TabIndex = 0
        Me.SendStationNGLabel.Text = "Label1"
        '
        'SendStationNGNum
        '
        Me.SendStationNGNum.AutoSize = True
        Me.SendStationNGNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SendStationNGNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SendStationNGNum.Location = New System.Drawing.Point(395, 0)
        Me.SendStationNGNum.Name = "SendStationNGNum"
        Me.SendStationNGNum.Size = New System.Drawing.Size(32, 24)
        Me.SendStationNGNum.TabIndex = 0
        Me.SendStationNGNum.Text = "XX"
        Me.SendStationNGNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MultiStationLabel
        '
        Me.MultiStationLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MultiStationLabel.AutoSize = True
        Me.MultiStationLabel.Location = New System.Drawing.Point(232, 17)
        Me.MultiStationLabel.Name = "MultiStationLabel"
        Me.MultiStationLabel.Size = New System.Drawing.Size(38, 12)
        Me.MultiStationLabel.TabIndex = 0
        Me.MultiStationLabel.Text = "Label1"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.BtnAllItem, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.BtnClear, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.BtnSelItem, 1, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(199, 49)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(300, 32)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'BtnAllItem
        '
        Me.BtnAllItem.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnAllItem.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.BtnAllItem.Location = New System.Drawing.Point(3, 3)
        Me.BtnAllItem.Name = "BtnAllItem"
        Me.BtnAllItem.Size = New System.Drawing.Size(114, 25)
        Me.BtnAllItem.TabIndex = 5
        Me.BtnAllItem.Text = "All Item"
        '
        'BtnClear
        '
        Me.BtnClear.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnClear.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.BtnClear.Location = New System.Drawing.Point(226, 3)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(68, 25)
        Me.BtnClear.TabIndex = 7
        Me.BtnClear.Text = "Clear"
        '
        'BtnSelItem
        '
        Me.BtnSelItem.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnSelItem.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.BtnSelItem.Location = New System.Drawing.Point(124, 3)
        Me.BtnSelItem.Name = "BtnSelItem"
        Me.BtnSelItem.Size = New System.Drawing.Size(91, 25)
        Me.BtnSelItem.TabIndex = 6
        Me.BtnSelItem.Text = "Sel Item"
        '
        'MultiStation
        '
        Me.ClientSize = New System.Drawing.Size(554, 557)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = My.MySettings.Default.Font
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MultiStation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "StationSelect"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnStop As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As DataGridViewEx
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SelectStationNumLabel As System.Windows.Forms.Label
    Friend WithEvents SelectStationNum As System.Windows.Forms.Label
    Friend WithEvents SendStationOKLabel As System.Windows.Forms.Label
    Friend WithEvents SendStationOKNum As System.Windows.Forms.Label
    Friend WithEvents SendStationNGLabel As System.Windows.Forms.Label
    Friend WithEvents SendStationNGNum As System.Windows.Forms.Label
    Friend WithEvents BtnDownLoad As System.Windows.Forms.Button
    Friend WithEvents MultiStationLabel As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnAllItem As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents BtnSelItem As System.Windows.Forms.Button
End Class
