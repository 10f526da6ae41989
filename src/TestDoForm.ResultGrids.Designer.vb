Partial Class TestDoForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TestDoForm))
        Me.GroupBox61.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox61.Name = "GroupBox61"
        Me.GroupBox61.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox61.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox61.TabIndex = 35
        Me.GroupBox61.TabStop = False
        '
        'Label36
        '
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Location = New System.Drawing.Point(3, 29)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(42, 20)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "OUT"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Location = New System.Drawing.Point(3, 10)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(42, 20)
        Me.Label37.TabIndex = 2
        Me.Label37.Tag = "LED"
        Me.Label37.Text = "LED"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox62
        '
        Me.GroupBox62.Controls.Add(Me.Label38)
        Me.GroupBox62.Controls.Add(Me.Label39)
        Me.GroupBox62.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox62.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox62.Location = New System.Drawing.Point(0, 104)
        Me.GroupBox62.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox62.Name = "GroupBox62"
        Me.GroupBox62.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox62.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox62.TabIndex = 35
        Me.GroupBox62.TabStop = False
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Location = New System.Drawing.Point(3, 29)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(42, 20)
        Me.Label38.TabIndex = 1
        Me.Label38.Text = "OUT"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Location = New System.Drawing.Point(3, 10)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(42, 20)
        Me.Label39.TabIndex = 2
        Me.Label39.Tag = "LED"
        Me.Label39.Text = "LED"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox63
        '
        Me.GroupBox63.Controls.Add(Me.Label40)
        Me.GroupBox63.Controls.Add(Me.Label41)
        Me.GroupBox63.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox63.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox63.Location = New System.Drawing.Point(0, 52)
        Me.GroupBox63.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox63.Name = "GroupBox63"
        Me.GroupBox63.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox63.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox63.TabIndex = 34
        Me.GroupBox63.TabStop = False
        '
        'Label40
        '
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Location = New System.Drawing.Point(3, 29)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(42, 20)
        Me.Label40.TabIndex = 1
        Me.Label40.Text = "OUT"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Location = New System.Drawing.Point(3, 10)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(42, 20)
        Me.Label41.TabIndex = 2
        Me.Label41.Tag = "LED"
        Me.Label41.Text = "LED"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox64
        '
        Me.GroupBox64.Controls.Add(Me.Label42)
        Me.GroupBox64.Controls.Add(Me.Label43)
        Me.GroupBox64.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox64.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox64.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox64.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox64.Name = "GroupBox64"
        Me.GroupBox64.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox64.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox64.TabIndex = 33
        Me.GroupBox64.TabStop = False
        '
        'Label42
        '
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Location = New System.Drawing.Point(3, 29)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(42, 20)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "OUT"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Location = New System.Drawing.Point(3, 10)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(42, 20)
        Me.Label43.TabIndex = 0
        Me.Label43.Tag = "LED"
        Me.Label43.Text = "LED"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 1
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.GroupBox65, 0, 7)
        Me.TableLayoutPanel9.Controls.Add(Me.GroupBox66, 0, 6)
        Me.TableLayoutPanel9.Controls.Add(Me.GroupBox67, 0, 5)
        Me.TableLayoutPanel9.Controls.Add(Me.GroupBox68, 0, 4)
        Me.TableLayoutPanel9.Controls.Add(Me.GroupBox69, 0, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.GroupBox70, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.GroupBox71, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.GroupBox72, 0, 0)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(672, 90)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 9
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(48, 426)
        Me.TableLayoutPanel9.TabIndex = 51
        '
        'GroupBox65
        '
        Me.GroupBox65.Controls.Add(Me.Label44)
        Me.GroupBox65.Controls.Add(Me.Label45)
        Me.GroupBox65.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox65.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox65.Location = New System.Drawing.Point(0, 364)
        Me.GroupBox65.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox65.Name = "GroupBox65"
        Me.GroupBox65.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox65.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox65.TabIndex = 35
        Me.GroupBox65.TabStop = False
        '
        'Label44
        '
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Location = New System.Drawing.Point(3, 29)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(42, 20)
        Me.Label44.TabIndex = 1
        Me.Label44.Text = "OUT"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Location = New System.Drawing.Point(3, 10)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(42, 20)
        Me.Label45.TabIndex = 2
        Me.Label45.Tag = "LED"
        Me.Label45.Text = "LED"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox66
        '
        Me.GroupBox66.Controls.Add(Me.Label46)
        Me.GroupBox66.Controls.Add(Me.Label47)
        Me.GroupBox66.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox66.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox66.Location = New System.Drawing.Point(0, 312)
        Me.GroupBox66.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox66.Name = "GroupBox66"
        Me.GroupBox66.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox66.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox66.TabIndex = 35
        Me.GroupBox66.TabStop = False
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Location = New System.Drawing.Point(3, 29)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(42, 20)
        Me.Label46.TabIndex = 1
        Me.Label46.Text = "OUT"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Location = New System.Drawing.Point(3, 10)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(42, 20)
        Me.Label47.TabIndex = 2
        Me.Label47.Tag = "LED"
        Me.Label47.Text = "LED"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox67
        '
        Me.GroupBox67.Controls.Add(Me.Label48)
        Me.GroupBox67.Controls.Add(Me.Label49)
        Me.GroupBox67.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox67.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox67.Location = New System.Drawing.Point(0, 260)
        Me.GroupBox67.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox67.Name = "GroupBox67"
        Me.GroupBox67.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox67.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox67.TabIndex = 35
        Me.GroupBox67.TabStop = False
        '
        'Label48
        '
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Location = New System.Drawing.Point(3, 29)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(42, 20)
        Me.Label48.TabIndex = 1
        Me.Label48.Text = "OUT"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Location = New System.Drawing.Point(3, 10)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(42, 20)
        Me.Label49.TabIndex = 2
        Me.Label49.Tag = "LED"
        Me.Label49.Text = "LED"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox68
        '
        Me.GroupBox68.Controls.Add(Me.Label50)
        Me.GroupBox68.Controls.Add(Me.Label51)
        Me.GroupBox68.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox68.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox68.Location = New System.Drawing.Point(0, 208)
        Me.GroupBox68.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox68.Name = "GroupBox68"
        Me.GroupBox68.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox68.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox68.TabIndex = 35
        Me.GroupBox68.TabStop = False
        '
        'Label50
        '
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Location = New System.Drawing.Point(3, 29)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(42, 20)
        Me.Label50.TabIndex = 1
        Me.Label50.Text = "OUT"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Location = New System.Drawing.Point(3, 10)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(42, 20)
        Me.Label51.TabIndex = 2
        Me.Label51.Tag = "LED"
        Me.Label51.Text = "LED"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox69
        '
        Me.GroupBox69.Controls.Add(Me.Label52)
        Me.GroupBox69.Controls.Add(Me.Label53)
        Me.GroupBox69.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox69.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox69.Location = New System.Drawing.Point(0, 156)
        Me.GroupBox69.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox69.Name = "GroupBox69"
        Me.GroupBox69.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox69.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox69.TabIndex = 35
        Me.GroupBox69.TabStop = False
        '
        'Label52
        '
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Location = New System.Drawing.Point(3, 29)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(42, 20)
        Me.Label52.TabIndex = 1
        Me.Label52.Text = "OUT"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Location = New System.Drawing.Point(3, 10)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(42, 20)
        Me.Label53.TabIndex = 2
        Me.Label53.Tag = "LED"
        Me.Label53.Text = "LED"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox70
        '
        Me.GroupBox70.Controls.Add(Me.Label54)
        Me.GroupBox70.Controls.Add(Me.Label55)
        Me.GroupBox70.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox70.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox70.Location = New System.Drawing.Point(0, 104)
        Me.GroupBox70.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox70.Name = "GroupBox70"
        Me.GroupBox70.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox70.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox70.TabIndex = 35
        Me.GroupBox70.TabStop = False
        '
        'Label54
        '
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Location = New System.Drawing.Point(3, 29)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(42, 20)
        Me.Label54.TabIndex = 1
        Me.Label54.Text = "OUT"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Location = New System.Drawing.Point(3, 10)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(42, 20)
        Me.Label55.TabIndex = 2
        Me.Label55.Tag = "LED"
        Me.Label55.Text = "LED"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox71
        '
        Me.GroupBox71.Controls.Add(Me.Label56)
        Me.GroupBox71.Controls.Add(Me.Label57)
        Me.GroupBox71.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox71.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox71.Location = New System.Drawing.Point(0, 52)
        Me.GroupBox71.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox71.Name = "GroupBox71"
        Me.GroupBox71.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox71.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox71.TabIndex = 34
        Me.GroupBox71.TabStop = False
        '
        'Label56
        '
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Location = New System.Drawing.Point(3, 29)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(42, 20)
        Me.Label56.TabIndex = 1
        Me.Label56.Text = "OUT"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Location = New System.Drawing.Point(3, 10)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(42, 20)
        Me.Label57.TabIndex = 2
        Me.Label57.Tag = "LED"
        Me.Label57.Text = "LED"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox72
        '
        Me.GroupBox72.Controls.Add(Me.Label58)
        Me.GroupBox72.Controls.Add(Me.Label59)
        Me.GroupBox72.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox72.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox72.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox72.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox72.Name = "GroupBox72"
        Me.GroupBox72.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox72.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox72.TabIndex = 33
        Me.GroupBox72.TabStop = False
        '
        'Label58
        '
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Location = New System.Drawing.Point(3, 29)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(42, 20)
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "OUT"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Location = New System.Drawing.Point(3, 10)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(42, 20)
        Me.Label59.TabIndex = 0
        Me.Label59.Tag = "LED"
        Me.Label59.Text = "LED"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 1
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.GroupBox73, 0, 7)
        Me.TableLayoutPanel10.Controls.Add(Me.GroupBox74, 0, 6)
        Me.TableLayoutPanel10.Controls.Add(Me.GroupBox75, 0, 5)
        Me.TableLayoutPanel10.Controls.Add(Me.GroupBox76, 0, 4)
        Me.TableLayoutPanel10.Controls.Add(Me.GroupBox77, 0, 3)
        Me.TableLayoutPanel10.Controls.Add(Me.GroupBox78, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.GroupBox79, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.GroupBox80, 0, 0)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(718, 90)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 9
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(48, 426)
        Me.TableLayoutPanel10.TabIndex = 52
        '
        'GroupBox73
        '
        Me.GroupBox73.Controls.Add(Me.Label60)
        Me.GroupBox73.Controls.Add(Me.Label61)
        Me.GroupBox73.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox73.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox73.Location = New System.Drawing.Point(0, 364)
        Me.GroupBox73.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox73.Name = "GroupBox73"
        Me.GroupBox73.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox73.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox73.TabIndex = 35
        Me.GroupBox73.TabStop = False
        '
        'Label60
        '
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Location = New System.Drawing.Point(3, 29)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(42, 20)
        Me.Label60.TabIndex = 1
        Me.Label60.Text = "OUT"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Location = New System.Drawing.Point(3, 10)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(42, 20)
        Me.Label61.TabIndex = 2
        Me.Label61.Tag = "LED"
        Me.Label61.Text = "LED"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox74
        '
        Me.GroupBox74.Controls.Add(Me.Label62)
        Me.GroupBox74.Controls.Add(Me.Label63)
        Me.GroupBox74.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox74.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox74.Location = New System.Drawing.Point(0, 312)
        Me.GroupBox74.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox74.Name = "GroupBox74"
        Me.GroupBox74.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox74.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox74.TabIndex = 35
        Me.GroupBox74.TabStop = False
        '
        'Label62
        '
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Location = New System.Drawing.Point(3, 29)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(42, 20)
        Me.Label62.TabIndex = 1
        Me.Label62.Text = "OUT"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Location = New System.Drawing.Point(3, 10)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(42, 20)
        Me.Label63.TabIndex = 2
        Me.Label63.Tag = "LED"
        Me.Label63.Text = "LED"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox75
        '
        Me.GroupBox75.Controls.Add(Me.Label64)
        Me.GroupBox75.Controls.Add(Me.Label65)
        Me.GroupBox75.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox75.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox75.Location = New System.Drawing.Point(0, 260)
        Me.GroupBox75.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox75.Name = "GroupBox75"
        Me.GroupBox75.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox75.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox75.TabIndex = 35
        Me.GroupBox75.TabStop = False
        '
        'Label64
        '
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Location = New System.Drawing.Point(3, 29)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(42, 20)
        Me.Label64.TabIndex = 1
        Me.Label64.Text = "OUT"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Location = New System.Drawing.Point(3, 10)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(42, 20)
        Me.Label65.TabIndex = 2
        Me.Label65.Tag = "LED"
        Me.Label65.Text = "LED"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox76
        '
        Me.GroupBox76.Controls.Add(Me.Label66)
        Me.GroupBox76.Controls.Add(Me.Label67)
        Me.GroupBox76.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox76.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox76.Location = New System.Drawing.Point(0, 208)
        Me.GroupBox76.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox76.Name = "GroupBox76"
        Me.GroupBox76.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox76.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox76.TabIndex = 35
        Me.GroupBox76.TabStop = False
        '
        'Label66
        '
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Location = New System.Drawing.Point(3, 29)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(42, 20)
        Me.Label66.TabIndex = 1
        Me.Label66.Text = "OUT"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Location = New System.Drawing.Point(3, 10)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(42, 20)
        Me.Label67.TabIndex = 2
        Me.Label67.Tag = "LED"
        Me.Label67.Text = "LED"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox77
        '
        Me.GroupBox77.Controls.Add(Me.Label68)
        Me.GroupBox77.Controls.Add(Me.Label69)
        Me.GroupBox77.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox77.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox77.Location = New System.Drawing.Point(0, 156)
        Me.GroupBox77.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox77.Name = "GroupBox77"
        Me.GroupBox77.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox77.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox77.TabIndex = 35
        Me.GroupBox77.TabStop = False
        '
        'Label68
        '
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.Location = New System.Drawing.Point(3, 29)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(42, 20)
        Me.Label68.TabIndex = 1
        Me.Label68.Text = "OUT"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.Location = New System.Drawing.Point(3, 10)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(42, 20)
        Me.Label69.TabIndex = 2
        Me.Label69.Tag = "LED"
        Me.Label69.Text = "LED"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox78
        '
        Me.GroupBox78.Controls.Add(Me.Label70)
        Me.GroupBox78.Controls.Add(Me.Label71)
        Me.GroupBox78.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox78.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox78.Location = New System.Drawing.Point(0, 104)
        Me.GroupBox78.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox78.Name = "GroupBox78"
        Me.GroupBox78.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox78.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox78.TabIndex = 35
        Me.GroupBox78.TabStop = False
        '
        'Label70
        '
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label70.Location = New System.Drawing.Point(3, 29)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(42, 20)
        Me.Label70.TabIndex = 1
        Me.Label70.Text = "OUT"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Location = New System.Drawing.Point(3, 10)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(42, 20)
        Me.Label71.TabIndex = 2
        Me.Label71.Tag = "LED"
        Me.Label71.Text = "LED"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox79
        '
        Me.GroupBox79.Controls.Add(Me.Label72)
        Me.GroupBox79.Controls.Add(Me.Label73)
        Me.GroupBox79.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox79.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox79.Location = New System.Drawing.Point(0, 52)
        Me.GroupBox79.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox79.Name = "GroupBox79"
        Me.GroupBox79.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox79.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox79.TabIndex = 34
        Me.GroupBox79.TabStop = False
        '
        'Label72
        '
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.Location = New System.Drawing.Point(3, 29)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(42, 20)
        Me.Label72.TabIndex = 1
        Me.Label72.Text = "OUT"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label73
        '
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.Location = New System.Drawing.Point(3, 10)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(42, 20)
        Me.Label73.TabIndex = 2
        Me.Label73.Tag = "LED"
        Me.Label73.Text = "LED"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox80
        '
        Me.GroupBox80.Controls.Add(Me.Label74)
        Me.GroupBox80.Controls.Add(Me.Label75)
        Me.GroupBox80.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox80.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox80.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox80.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox80.Name = "GroupBox80"
        Me.GroupBox80.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox80.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox80.TabIndex = 33
        Me.GroupBox80.TabStop = False
        '
        'Label74
        '
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.Location = New System.Drawing.Point(3, 29)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(42, 20)
        Me.Label74.TabIndex = 0
        Me.Label74.Text = "OUT"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Location = New System.Drawing.Point(3, 10)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(42, 20)
        Me.Label75.TabIndex = 0
        Me.Label75.Tag = "LED"
        Me.Label75.Text = "LED"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TestDoForm
        '
        Me.ClientSize = New System.Drawing.Size(813, 629)
        Me.Controls.Add(Me.TableLayoutPanel10)
        Me.Controls.Add(Me.TableLayoutPanel9)
        Me.Controls.Add(Me.TableLayoutPanel8)
        Me.Controls.Add(Me.TableLayoutPanel4)
        Me.Controls.Add(Me.TableLayoutPanel17)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.LabelMsg)
        Me.Controls.Add(Me.TableLayoutPanel6)
        Me.Controls.Add(Me.TableLayoutPanel5)
        Me.Controls.Add(Me.BtnJudge)
        Me.Controls.Add(Me.TableLayoutPanel12)
        Me.Controls.Add(Me.TableLayoutPanel13)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Controls.Add(Me.TableLayoutPanel11)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel7)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.BtnEnd)
        Me.Controls.Add(Me.TitLabel)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "Font", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = My.MySettings.Default.Font
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TestDoForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test CV"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBox39.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox42.PerformLayout()
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox44.PerformLayout()
        Me.GroupBox45.ResumeLayout(False)
        Me.GroupBox45.PerformLayout()
        Me.GroupBox46.ResumeLayout(False)
        Me.GroupBox46.PerformLayout()
        Me.GroupBox47.ResumeLayout(False)
        Me.GroupBox47.PerformLayout()
        Me.GroupBox48.ResumeLayout(False)
        Me.GroupBox48.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.GroupBox49.ResumeLayout(False)
        Me.GroupBox50.ResumeLayout(False)
        Me.GroupBox51.ResumeLayout(False)
        Me.GroupBox52.ResumeLayout(False)
        Me.GroupBox53.ResumeLayout(False)
        Me.GroupBox54.ResumeLayout(False)
        Me.GroupBox55.ResumeLayout(False)
        Me.GroupBox56.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.GroupBox97.ResumeLayout(False)
        Me.GroupBox97.PerformLayout()
        Me.GroupBox98.ResumeLayout(False)
        Me.GroupBox98.PerformLayout()
        Me.GroupBox99.ResumeLayout(False)
        Me.GroupBox99.PerformLayout()
        Me.GroupBox100.ResumeLayout(False)
        Me.GroupBox100.PerformLayout()
        Me.GroupBox101.ResumeLayout(False)
        Me.GroupBox101.PerformLayout()
        Me.GroupBox102.ResumeLayout(False)
        Me.GroupBox102.PerformLayout()
        Me.GroupBox103.ResumeLayout(False)
        Me.GroupBox103.PerformLayout()
        Me.GroupBox104.ResumeLayout(False)
        Me.GroupBox104.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.GroupBox57.ResumeLayout(False)
        Me.GroupBox58.ResumeLayout(False)
        Me.GroupBox59.ResumeLayout(False)
        Me.GroupBox60.ResumeLayout(False)
        Me.GroupBox61.ResumeLayout(False)
        Me.GroupBox62.ResumeLayout(False)
        Me.GroupBox63.ResumeLayout(False)
        Me.GroupBox64.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.GroupBox65.ResumeLayout(False)
        Me.GroupBox66.ResumeLayout(False)
        Me.GroupBox67.ResumeLayout(False)
        Me.GroupBox68.ResumeLayout(False)
        Me.GroupBox69.ResumeLayout(False)
        Me.GroupBox70.ResumeLayout(False)
        Me.GroupBox71.ResumeLayout(False)
        Me.GroupBox72.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.GroupBox73.ResumeLayout(False)
        Me.GroupBox74.ResumeLayout(False)
        Me.GroupBox75.ResumeLayout(False)
        Me.GroupBox76.ResumeLayout(False)
        Me.GroupBox77.ResumeLayout(False)
        Me.GroupBox78.ResumeLayout(False)
        Me.GroupBox79.ResumeLayout(False)
        Me.GroupBox80.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
