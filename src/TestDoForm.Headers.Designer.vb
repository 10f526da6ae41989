Partial Class TestDoForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'RadioButton87
        '
        Me.RadioButton87.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton87.TabIndex = 1
        Me.RadioButton87.TabStop = True
        Me.RadioButton87.Text = "On"
        Me.RadioButton87.UseVisualStyleBackColor = True
        '
        'RadioButton88
        '
        Me.RadioButton88.AutoSize = True
        Me.RadioButton88.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton88.Name = "RadioButton88"
        Me.RadioButton88.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton88.TabIndex = 0
        Me.RadioButton88.TabStop = True
        Me.RadioButton88.Text = "Off"
        Me.RadioButton88.UseVisualStyleBackColor = True
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.RadioButton89)
        Me.GroupBox45.Controls.Add(Me.RadioButton90)
        Me.GroupBox45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox45.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox45.Location = New System.Drawing.Point(0, 156)
        Me.GroupBox45.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox45.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox45.TabIndex = 35
        Me.GroupBox45.TabStop = False
        '
        'RadioButton89
        '
        Me.RadioButton89.AutoSize = True
        Me.RadioButton89.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton89.Name = "RadioButton89"
        Me.RadioButton89.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton89.TabIndex = 1
        Me.RadioButton89.TabStop = True
        Me.RadioButton89.Text = "On"
        Me.RadioButton89.UseVisualStyleBackColor = True
        '
        'RadioButton90
        '
        Me.RadioButton90.AutoSize = True
        Me.RadioButton90.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton90.Name = "RadioButton90"
        Me.RadioButton90.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton90.TabIndex = 0
        Me.RadioButton90.TabStop = True
        Me.RadioButton90.Text = "Off"
        Me.RadioButton90.UseVisualStyleBackColor = True
        '
        'GroupBox46
        '
        Me.GroupBox46.Controls.Add(Me.RadioButton91)
        Me.GroupBox46.Controls.Add(Me.RadioButton92)
        Me.GroupBox46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox46.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox46.Location = New System.Drawing.Point(0, 104)
        Me.GroupBox46.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox46.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox46.TabIndex = 35
        Me.GroupBox46.TabStop = False
        '
        'RadioButton91
        '
        Me.RadioButton91.AutoSize = True
        Me.RadioButton91.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton91.Name = "RadioButton91"
        Me.RadioButton91.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton91.TabIndex = 1
        Me.RadioButton91.TabStop = True
        Me.RadioButton91.Text = "On"
        Me.RadioButton91.UseVisualStyleBackColor = True
        '
        'RadioButton92
        '
        Me.RadioButton92.AutoSize = True
        Me.RadioButton92.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton92.Name = "RadioButton92"
        Me.RadioButton92.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton92.TabIndex = 0
        Me.RadioButton92.TabStop = True
        Me.RadioButton92.Text = "Off"
        Me.RadioButton92.UseVisualStyleBackColor = True
        '
        'GroupBox47
        '
        Me.GroupBox47.Controls.Add(Me.RadioButton93)
        Me.GroupBox47.Controls.Add(Me.RadioButton94)
        Me.GroupBox47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox47.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox47.Location = New System.Drawing.Point(0, 52)
        Me.GroupBox47.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox47.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox47.TabIndex = 34
        Me.GroupBox47.TabStop = False
        '
        'RadioButton93
        '
        Me.RadioButton93.AutoSize = True
        Me.RadioButton93.Location = New System.Drawing.Point(8, 27)
        Me.RadioButton93.Name = "RadioButton93"
        Me.RadioButton93.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton93.TabIndex = 1
        Me.RadioButton93.TabStop = True
        Me.RadioButton93.Text = "On"
        Me.RadioButton93.UseVisualStyleBackColor = True
        '
        'RadioButton94
        '
        Me.RadioButton94.AutoSize = True
        Me.RadioButton94.Location = New System.Drawing.Point(8, 9)
        Me.RadioButton94.Name = "RadioButton94"
        Me.RadioButton94.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton94.TabIndex = 0
        Me.RadioButton94.TabStop = True
        Me.RadioButton94.Text = "Off"
        Me.RadioButton94.UseVisualStyleBackColor = True
        '
        'GroupBox48
        '
        Me.GroupBox48.Controls.Add(Me.RadioButton95)
        Me.GroupBox48.Controls.Add(Me.RadioButton96)
        Me.GroupBox48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox48.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox48.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox48.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox48.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox48.TabIndex = 33
        Me.GroupBox48.TabStop = False
        '
        'RadioButton95
        '
        Me.RadioButton95.AutoSize = True
        Me.RadioButton95.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton95.Name = "RadioButton95"
        Me.RadioButton95.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton95.TabIndex = 1
        Me.RadioButton95.TabStop = True
        Me.RadioButton95.Text = "On"
        Me.RadioButton95.UseVisualStyleBackColor = True
        '
        'RadioButton96
        '
        Me.RadioButton96.AutoSize = True
        Me.RadioButton96.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton96.Name = "RadioButton96"
        Me.RadioButton96.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton96.TabIndex = 0
        Me.RadioButton96.TabStop = True
        Me.RadioButton96.Text = "Off"
        Me.RadioButton96.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel5.ColumnCount = 6
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label7, 5, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label8, 3, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label9, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label11, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label12, 4, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(123, 78)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(449, 21)
        Me.TableLayoutPanel5.TabIndex = 38
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(377, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 18)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "OUT"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(227, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 18)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "OUT"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(153, 1)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 18)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "LED"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 18)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "LED"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(77, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 18)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "OUT"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(302, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 18)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "LED"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 148.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 148.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.lblDO1, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblDO2, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblDO3, 2, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(123, 53)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(449, 24)
        Me.TableLayoutPanel6.TabIndex = 39
        '
        'lblDO1
        '
        Me.lblDO1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDO1.AutoSize = True
        Me.lblDO1.Location = New System.Drawing.Point(4, 1)
        Me.lblDO1.Name = "lblDO1"
        Me.lblDO1.Size = New System.Drawing.Size(142, 18)
        Me.lblDO1.TabIndex = 0
        Me.lblDO1.Text = "Do1"
        Me.lblDO1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDO2
        '
        Me.lblDO2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDO2.AutoSize = True
        Me.lblDO2.Location = New System.Drawing.Point(153, 1)
        Me.lblDO2.Name = "lblDO2"
        Me.lblDO2.Size = New System.Drawing.Size(142, 18)
        Me.lblDO2.TabIndex = 0
        Me.lblDO2.Text = "Do2"
        Me.lblDO2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDO3
        '
        Me.lblDO3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDO3.AutoSize = True
        Me.lblDO3.Location = New System.Drawing.Point(302, 1)
        Me.lblDO3.Name = "lblDO3"
        Me.lblDO3.Size = New System.Drawing.Size(143, 18)
        Me.lblDO3.TabIndex = 0
        Me.lblDO3.Text = "Do3"
        Me.lblDO3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMsg
        '
        Me.LabelMsg.Location = New System.Drawing.Point(42, 518)
        Me.LabelMsg.Name = "LabelMsg"
        Me.LabelMsg.Size = New System.Drawing.Size(478, 52)
        Me.LabelMsg.TabIndex = 40
        Me.LabelMsg.Text = "Label13"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.GroupBox49, 0, 7)
        Me.TableLayoutPanel7.Controls.Add(Me.GroupBox50, 0, 6)
        Me.TableLayoutPanel7.Controls.Add(Me.GroupBox51, 0, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.GroupBox52, 0, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.GroupBox53, 0, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.GroupBox54, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.GroupBox55, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.GroupBox56, 0, 0)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(39, 91)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 9
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(78, 426)
        Me.TableLayoutPanel7.TabIndex = 32
        '
        'GroupBox49
        '
        Me.GroupBox49.Controls.Add(Me.Button8)
        Me.GroupBox49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox49.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox49.Location = New System.Drawing.Point(0, 364)
        Me.GroupBox49.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox49.Size = New System.Drawing.Size(78, 52)
        Me.GroupBox49.TabIndex = 35
        Me.GroupBox49.TabStop = False
        '
        'Button8
        '
        Me.Button8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Location = New System.Drawing.Point(4, 16)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(70, 31)
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "Check8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'GroupBox50
        '
        Me.GroupBox50.Controls.Add(Me.Button7)
        Me.GroupBox50.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox50.Location = New System.Drawing.Point(0, 312)
        Me.GroupBox50.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox50.Size = New System.Drawing.Size(78, 52)
        Me.GroupBox50.TabIndex = 35
        Me.GroupBox50.TabStop = False
        '
        'Button7
        '
        Me.Button7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.Location = New System.Drawing.Point(4, 16)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(70, 31)
        Me.Button7.TabIndex = 1
        Me.Button7.Text = "Check7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.Button6)
        Me.GroupBox51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox51.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox51.Location = New System.Drawing.Point(0, 260)
        Me.GroupBox51.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox51.Size = New System.Drawing.Size(78, 52)
        Me.GroupBox51.TabIndex = 35
        Me.GroupBox51.TabStop = False
        '
        'Button6
        '
        Me.Button6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Location = New System.Drawing.Point(4, 15)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(70, 31)
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "Check6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.Button5)
        Me.GroupBox52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox52.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox52.Location = New System.Drawing.Point(0, 208)
        Me.GroupBox52.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox52.Size = New System.Drawing.Size(78, 52)
        Me.GroupBox52.TabIndex = 35
        Me.GroupBox52.TabStop = False
        '
        'Button5
        '
        Me.Button5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Location = New System.Drawing.Point(4, 14)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(70, 31)
        Me.Button5.TabIndex = 1
        Me.Button5.Text = "Check5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'GroupBox53
        '
        Me.GroupBox53.Controls.Add(Me.Button4)
        Me.GroupBox53.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox53.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox53.Location = New System.Drawing.Point(0, 156)
        Me.GroupBox53.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox53.Size = New System.Drawing.Size(78, 52)
        Me.GroupBox53.TabIndex = 35
        Me.GroupBox53.TabStop = False
        '
        'Button4
        '
        Me.Button4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Location = New System.Drawing.Point(4, 15)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(70, 31)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "Check4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'GroupBox54
        '
        Me.GroupBox54.Controls.Add(Me.Button3)
        Me.GroupBox54.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox54.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox54.Location = New System.Drawing.Point(0, 104)
        Me.GroupBox54.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox54.Size = New System.Drawing.Size(78, 52)
        Me.GroupBox54.TabIndex = 35
        Me.GroupBox54.TabStop = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(4, 14)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(70, 31)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Check3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.Button2)
        Me.GroupBox55.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox55.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox55.Location = New System.Drawing.Point(0, 52)
        Me.GroupBox55.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox55.Size = New System.Drawing.Size(78, 52)
        Me.GroupBox55.TabIndex = 34
        Me.GroupBox55.TabStop = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(4, 14)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 31)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Check2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.Button1)
        Me.GroupBox56.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox56.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox56.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox56.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox56.Size = New System.Drawing.Size(78, 52)
        Me.GroupBox56.TabIndex = 33
        Me.GroupBox56.TabStop = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(4, 14)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 31)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Check1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel4.ColumnCount = 4
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.LabelDO3, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.LabelDO2, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.LabelDO1, 1, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(579, 51)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(186, 47)
        Me.TableLayoutPanel4.TabIndex = 49
        '
        'LabelDO3
        '
        Me.LabelDO3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDO3.AutoSize = True
        Me.LabelDO3.Location = New System.Drawing.Point(144, 1)
        Me.LabelDO3.Name = "LabelDO3"
        Me.LabelDO3.Size = New System.Drawing.Size(38, 45)
        Me.LabelDO3.TabIndex = 0
        Me.LabelDO3.Text = "Do3"
        Me.LabelDO3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDO2
        '
        Me.LabelDO2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDO2.AutoSize = True
        Me.LabelDO2.Location = New System.Drawing.Point(97, 1)
        Me.LabelDO2.Name = "LabelDO2"
        Me.LabelDO2.Size = New System.Drawing.Size(40, 45)
        Me.LabelDO2.TabIndex = 0
        Me.LabelDO2.Text = "Do2"
        Me.LabelDO2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDO1
        '
        Me.LabelDO1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDO1.AutoSize = True
        Me.LabelDO1.Location = New System.Drawing.Point(51, 1)
        Me.LabelDO1.Name = "LabelDO1"
        Me.LabelDO1.Size = New System.Drawing.Size(39, 45)
        Me.LabelDO1.TabIndex = 0
        Me.LabelDO1.Text = "Do1"
        Me.LabelDO1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.ColumnCount = 1
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox97, 0, 7)
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox98, 0, 6)
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox99, 0, 5)
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox100, 0, 4)
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox101, 0, 3)
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox102, 0, 2)
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox103, 0, 1)
        Me.TableLayoutPanel17.Controls.Add(Me.GroupBox104, 0, 0)
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(580, 90)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 9
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(48, 426)
        Me.TableLayoutPanel17.TabIndex = 42
        '
        'GroupBox97
        '
        Me.GroupBox97.Controls.Add(Me.Label26)
        Me.GroupBox97.Controls.Add(Me.Label27)
        Me.GroupBox97.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox97.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox97.Location = New System.Drawing.Point(0, 364)
        Me.GroupBox97.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox97.Name = "GroupBox97"
        Me.GroupBox97.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox97.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox97.TabIndex = 35
        Me.GroupBox97.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(3, 29)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(42, 20)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "OUT"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Location = New System.Drawing.Point(3, 10)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 20)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "LED"
        '
        'GroupBox98
        '
        Me.GroupBox98.Controls.Add(Me.Label24)
        Me.GroupBox98.Controls.Add(Me.Label25)
        Me.GroupBox98.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox98.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox98.Location = New System.Drawing.Point(0, 312)
        Me.GroupBox98.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox98.Name = "GroupBox98"
        Me.GroupBox98.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox98.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox98.TabIndex = 35
        Me.GroupBox98.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(3, 29)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(42, 20)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "OUT"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(3, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 20)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "LED"
        '
        'GroupBox99
        '
        Me.GroupBox99.Controls.Add(Me.Label22)
        Me.GroupBox99.Controls.Add(Me.Label23)
        Me.GroupBox99.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox99.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox99.Location = New System.Drawing.Point(0, 260)
        Me.GroupBox99.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox99.Name = "GroupBox99"
        Me.GroupBox99.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox99.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox99.TabIndex = 35
        Me.GroupBox99.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(3, 29)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(42, 20)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "OUT"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Location = New System.Drawing.Point(3, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 20)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "LED"
        '
        'GroupBox100
        '
        Me.GroupBox100.Controls.Add(Me.Label20)
        Me.GroupBox100.Controls.Add(Me.Label21)
        Me.GroupBox100.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox100.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox100.Location = New System.Drawing.Point(0, 208)
        Me.GroupBox100.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox100.Name = "GroupBox100"
        Me.GroupBox100.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox100.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox100.TabIndex = 35
        Me.GroupBox100.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Location = New System.Drawing.Point(3, 29)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 20)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "OUT"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(3, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(42, 20)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "LED"
        '
        'GroupBox101
        '
        Me.GroupBox101.Controls.Add(Me.Label15)
        Me.GroupBox101.Controls.Add(Me.Label16)
        Me.GroupBox101.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox101.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox101.Location = New System.Drawing.Point(0, 156)
        Me.GroupBox101.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox101.Name = "GroupBox101"
        Me.GroupBox101.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox101.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox101.TabIndex = 35
        Me.GroupBox101.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(3, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 20)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "OUT"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(3, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 20)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "LED"
        '
        'GroupBox102
        '
        Me.GroupBox102.Controls.Add(Me.Label6)
        Me.GroupBox102.Controls.Add(Me.Label14)
        Me.GroupBox102.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox102.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox102.Location = New System.Drawing.Point(0, 104)
        Me.GroupBox102.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox102.Name = "GroupBox102"
        Me.GroupBox102.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox102.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox102.TabIndex = 35
        Me.GroupBox102.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(3, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 20)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "OUT"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(3, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 20)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "LED"
        '
        'GroupBox103
        '
        Me.GroupBox103.Controls.Add(Me.Label4)
        Me.GroupBox103.Controls.Add(Me.Label5)
        Me.GroupBox103.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox103.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox103.Location = New System.Drawing.Point(0, 52)
        Me.GroupBox103.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox103.Name = "GroupBox103"
        Me.GroupBox103.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox103.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox103.TabIndex = 34
        Me.GroupBox103.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(3, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "OUT"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(3, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 20)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "LED"
        '
        'GroupBox104
        '
        Me.GroupBox104.Controls.Add(Me.Label19)
        Me.GroupBox104.Controls.Add(Me.Label18)
        Me.GroupBox104.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox104.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox104.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox104.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox104.Name = "GroupBox104"
        Me.GroupBox104.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox104.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox104.TabIndex = 33
        Me.GroupBox104.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(3, 29)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 20)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "OUT"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(3, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 20)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "LED"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(688, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(370, 22)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "Label1"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.GroupBox57, 0, 7)
        Me.TableLayoutPanel8.Controls.Add(Me.GroupBox58, 0, 6)
        Me.TableLayoutPanel8.Controls.Add(Me.GroupBox59, 0, 5)
        Me.TableLayoutPanel8.Controls.Add(Me.GroupBox60, 0, 4)
        Me.TableLayoutPanel8.Controls.Add(Me.GroupBox61, 0, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.GroupBox62, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.GroupBox63, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.GroupBox64, 0, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(626, 90)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 9
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(48, 426)
        Me.TableLayoutPanel8.TabIndex = 50
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.Label28)
        Me.GroupBox57.Controls.Add(Me.Label29)
        Me.GroupBox57.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox57.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox57.Location = New System.Drawing.Point(0, 364)
        Me.GroupBox57.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox57.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox57.TabIndex = 35
        Me.GroupBox57.TabStop = False
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(3, 29)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(42, 20)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "OUT"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Location = New System.Drawing.Point(3, 10)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(42, 20)
        Me.Label29.TabIndex = 2
        Me.Label29.Tag = "LED"
        Me.Label29.Text = "LED"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox58
        '
        Me.GroupBox58.Controls.Add(Me.Label30)
        Me.GroupBox58.Controls.Add(Me.Label31)
        Me.GroupBox58.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox58.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox58.Location = New System.Drawing.Point(0, 312)
        Me.GroupBox58.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox58.Name = "GroupBox58"
        Me.GroupBox58.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox58.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox58.TabIndex = 35
        Me.GroupBox58.TabStop = False
        '
        'Label30
        '
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Location = New System.Drawing.Point(3, 29)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(42, 20)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "OUT"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(3, 10)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(42, 20)
        Me.Label31.TabIndex = 2
        Me.Label31.Tag = "LED"
        Me.Label31.Text = "LED"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox59
        '
        Me.GroupBox59.Controls.Add(Me.Label32)
        Me.GroupBox59.Controls.Add(Me.Label33)
        Me.GroupBox59.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox59.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox59.Location = New System.Drawing.Point(0, 260)
        Me.GroupBox59.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox59.Name = "GroupBox59"
        Me.GroupBox59.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox59.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox59.TabIndex = 35
        Me.GroupBox59.TabStop = False
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(3, 29)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(42, 20)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "OUT"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Location = New System.Drawing.Point(3, 10)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(42, 20)
        Me.Label33.TabIndex = 2
        Me.Label33.Tag = "LED"
        Me.Label33.Text = "LED"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox60
        '
        Me.GroupBox60.Controls.Add(Me.Label34)
        Me.GroupBox60.Controls.Add(Me.Label35)
        Me.GroupBox60.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox60.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox60.Location = New System.Drawing.Point(0, 208)
        Me.GroupBox60.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox60.Name = "GroupBox60"
        Me.GroupBox60.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox60.Size = New System.Drawing.Size(48, 52)
        Me.GroupBox60.TabIndex = 35
        Me.GroupBox60.TabStop = False
        '
        'Label34
        '
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Location = New System.Drawing.Point(3, 29)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(42, 20)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "OUT"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Location = New System.Drawing.Point(3, 10)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(42, 20)
        Me.Label35.TabIndex = 2
        Me.Label35.Tag = "LED"
        Me.Label35.Text = "LED"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox61
        '
        Me.GroupBox61.Controls.Add(Me.Label36)
        Me.GroupBox61.Controls.Add(Me.Label37)
        Me.GroupBox61.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox61.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox61.Location = New System.Drawing.Point(0, 156)
    End Sub

End Class
