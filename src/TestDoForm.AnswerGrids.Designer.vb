Partial Public Class TestDoForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'GroupBox17
        '
        Me.GroupBox17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox17.Location = New System.Drawing.Point(0, 364)
        Me.GroupBox17.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox17.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox17.TabIndex = 35
        Me.GroupBox17.TabStop = False
        '
        'RadioButton33
        '
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton33.TabIndex = 1
        Me.RadioButton33.TabStop = True
        Me.RadioButton33.Text = "Short"
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'RadioButton34
        '
        Me.RadioButton34.AutoSize = True
        Me.RadioButton34.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton34.TabIndex = 0
        Me.RadioButton34.TabStop = True
        Me.RadioButton34.Text = "Open"
        Me.RadioButton34.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.RadioButton35)
        Me.GroupBox18.Controls.Add(Me.RadioButton36)
        Me.GroupBox18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox18.Location = New System.Drawing.Point(0, 312)
        Me.GroupBox18.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox18.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox18.TabIndex = 35
        Me.GroupBox18.TabStop = False
        '
        'RadioButton35
        '
        Me.RadioButton35.AutoSize = True
        Me.RadioButton35.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton35.TabIndex = 1
        Me.RadioButton35.TabStop = True
        Me.RadioButton35.Text = "Short"
        Me.RadioButton35.UseVisualStyleBackColor = True
        '
        'RadioButton36
        '
        Me.RadioButton36.AutoSize = True
        Me.RadioButton36.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton36.TabIndex = 0
        Me.RadioButton36.TabStop = True
        Me.RadioButton36.Text = "Open"
        Me.RadioButton36.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.RadioButton37)
        Me.GroupBox19.Controls.Add(Me.RadioButton38)
        Me.GroupBox19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox19.Location = New System.Drawing.Point(0, 260)
        Me.GroupBox19.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox19.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox19.TabIndex = 35
        Me.GroupBox19.TabStop = False
        '
        'RadioButton37
        '
        Me.RadioButton37.AutoSize = True
        Me.RadioButton37.Location = New System.Drawing.Point(8, 27)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton37.TabIndex = 1
        Me.RadioButton37.TabStop = True
        Me.RadioButton37.Text = "Short"
        Me.RadioButton37.UseVisualStyleBackColor = True
        '
        'RadioButton38
        '
        Me.RadioButton38.AutoSize = True
        Me.RadioButton38.Location = New System.Drawing.Point(8, 9)
        Me.RadioButton38.Name = "RadioButton38"
        Me.RadioButton38.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton38.TabIndex = 0
        Me.RadioButton38.TabStop = True
        Me.RadioButton38.Text = "Open"
        Me.RadioButton38.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.RadioButton39)
        Me.GroupBox20.Controls.Add(Me.RadioButton40)
        Me.GroupBox20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox20.Location = New System.Drawing.Point(0, 208)
        Me.GroupBox20.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox20.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox20.TabIndex = 35
        Me.GroupBox20.TabStop = False
        '
        'RadioButton39
        '
        Me.RadioButton39.AutoSize = True
        Me.RadioButton39.Location = New System.Drawing.Point(8, 27)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton39.TabIndex = 1
        Me.RadioButton39.TabStop = True
        Me.RadioButton39.Text = "Short"
        Me.RadioButton39.UseVisualStyleBackColor = True
        '
        'RadioButton40
        '
        Me.RadioButton40.AutoSize = True
        Me.RadioButton40.Location = New System.Drawing.Point(8, 9)
        Me.RadioButton40.Name = "RadioButton40"
        Me.RadioButton40.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton40.TabIndex = 0
        Me.RadioButton40.TabStop = True
        Me.RadioButton40.Text = "Open"
        Me.RadioButton40.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.RadioButton41)
        Me.GroupBox21.Controls.Add(Me.RadioButton42)
        Me.GroupBox21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox21.Location = New System.Drawing.Point(0, 156)
        Me.GroupBox21.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox21.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox21.TabIndex = 35
        Me.GroupBox21.TabStop = False
        '
        'RadioButton41
        '
        Me.RadioButton41.AutoSize = True
        Me.RadioButton41.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton41.Name = "RadioButton41"
        Me.RadioButton41.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton41.TabIndex = 1
        Me.RadioButton41.TabStop = True
        Me.RadioButton41.Text = "Short"
        Me.RadioButton41.UseVisualStyleBackColor = True
        '
        'RadioButton42
        '
        Me.RadioButton42.AutoSize = True
        Me.RadioButton42.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton42.Name = "RadioButton42"
        Me.RadioButton42.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton42.TabIndex = 0
        Me.RadioButton42.TabStop = True
        Me.RadioButton42.Text = "Open"
        Me.RadioButton42.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.RadioButton43)
        Me.GroupBox22.Controls.Add(Me.RadioButton44)
        Me.GroupBox22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox22.Location = New System.Drawing.Point(0, 104)
        Me.GroupBox22.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox22.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox22.TabIndex = 35
        Me.GroupBox22.TabStop = False
        '
        'RadioButton43
        '
        Me.RadioButton43.AutoSize = True
        Me.RadioButton43.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton43.Name = "RadioButton43"
        Me.RadioButton43.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton43.TabIndex = 1
        Me.RadioButton43.TabStop = True
        Me.RadioButton43.Text = "Short"
        Me.RadioButton43.UseVisualStyleBackColor = True
        '
        'RadioButton44
        '
        Me.RadioButton44.AutoSize = True
        Me.RadioButton44.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton44.Name = "RadioButton44"
        Me.RadioButton44.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton44.TabIndex = 0
        Me.RadioButton44.TabStop = True
        Me.RadioButton44.Text = "Open"
        Me.RadioButton44.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.RadioButton45)
        Me.GroupBox23.Controls.Add(Me.RadioButton46)
        Me.GroupBox23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox23.Location = New System.Drawing.Point(0, 52)
        Me.GroupBox23.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox23.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox23.TabIndex = 34
        Me.GroupBox23.TabStop = False
        '
        'RadioButton45
        '
        Me.RadioButton45.AutoSize = True
        Me.RadioButton45.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton45.Name = "RadioButton45"
        Me.RadioButton45.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton45.TabIndex = 1
        Me.RadioButton45.TabStop = True
        Me.RadioButton45.Text = "Short"
        Me.RadioButton45.UseVisualStyleBackColor = True
        '
        'RadioButton46
        '
        Me.RadioButton46.AutoSize = True
        Me.RadioButton46.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton46.Name = "RadioButton46"
        Me.RadioButton46.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton46.TabIndex = 0
        Me.RadioButton46.TabStop = True
        Me.RadioButton46.Text = "Open"
        Me.RadioButton46.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.RadioButton47)
        Me.GroupBox24.Controls.Add(Me.RadioButton48)
        Me.GroupBox24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox24.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox24.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox24.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox24.TabIndex = 33
        Me.GroupBox24.TabStop = False
        '
        'RadioButton47
        '
        Me.RadioButton47.AutoSize = True
        Me.RadioButton47.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton47.Name = "RadioButton47"
        Me.RadioButton47.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton47.TabIndex = 1
        Me.RadioButton47.TabStop = True
        Me.RadioButton47.Text = "Short"
        Me.RadioButton47.UseVisualStyleBackColor = True
        '
        'RadioButton48
        '
        Me.RadioButton48.AutoSize = True
        Me.RadioButton48.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton48.Name = "RadioButton48"
        Me.RadioButton48.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton48.TabIndex = 0
        Me.RadioButton48.TabStop = True
        Me.RadioButton48.Text = "Open"
        Me.RadioButton48.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 1
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.GroupBox25, 0, 7)
        Me.TableLayoutPanel11.Controls.Add(Me.GroupBox26, 0, 6)
        Me.TableLayoutPanel11.Controls.Add(Me.GroupBox27, 0, 5)
        Me.TableLayoutPanel11.Controls.Add(Me.GroupBox28, 0, 4)
        Me.TableLayoutPanel11.Controls.Add(Me.GroupBox29, 0, 3)
        Me.TableLayoutPanel11.Controls.Add(Me.GroupBox30, 0, 2)
        Me.TableLayoutPanel11.Controls.Add(Me.GroupBox31, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.GroupBox32, 0, 0)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(273, 91)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 9
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(74, 426)
        Me.TableLayoutPanel11.TabIndex = 34
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.RadioButton49)
        Me.GroupBox25.Controls.Add(Me.RadioButton50)
        Me.GroupBox25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox25.Location = New System.Drawing.Point(0, 364)
        Me.GroupBox25.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox25.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox25.TabIndex = 35
        Me.GroupBox25.TabStop = False
        '
        'RadioButton49
        '
        Me.RadioButton49.AutoSize = True
        Me.RadioButton49.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton49.Name = "RadioButton49"
        Me.RadioButton49.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton49.TabIndex = 1
        Me.RadioButton49.TabStop = True
        Me.RadioButton49.Text = "On"
        Me.RadioButton49.UseVisualStyleBackColor = True
        '
        'RadioButton50
        '
        Me.RadioButton50.AutoSize = True
        Me.RadioButton50.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton50.Name = "RadioButton50"
        Me.RadioButton50.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton50.TabIndex = 0
        Me.RadioButton50.TabStop = True
        Me.RadioButton50.Text = "Off"
        Me.RadioButton50.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.RadioButton51)
        Me.GroupBox26.Controls.Add(Me.RadioButton52)
        Me.GroupBox26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox26.Location = New System.Drawing.Point(0, 312)
        Me.GroupBox26.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox26.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox26.TabIndex = 35
        Me.GroupBox26.TabStop = False
        '
        'RadioButton51
        '
        Me.RadioButton51.AutoSize = True
        Me.RadioButton51.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton51.Name = "RadioButton51"
        Me.RadioButton51.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton51.TabIndex = 1
        Me.RadioButton51.TabStop = True
        Me.RadioButton51.Text = "On"
        Me.RadioButton51.UseVisualStyleBackColor = True
        '
        'RadioButton52
        '
        Me.RadioButton52.AutoSize = True
        Me.RadioButton52.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton52.Name = "RadioButton52"
        Me.RadioButton52.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton52.TabIndex = 0
        Me.RadioButton52.TabStop = True
        Me.RadioButton52.Text = "Off"
        Me.RadioButton52.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.RadioButton53)
        Me.GroupBox27.Controls.Add(Me.RadioButton54)
        Me.GroupBox27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox27.Location = New System.Drawing.Point(0, 260)
        Me.GroupBox27.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox27.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox27.TabIndex = 35
        Me.GroupBox27.TabStop = False
        '
        'RadioButton53
        '
        Me.RadioButton53.AutoSize = True
        Me.RadioButton53.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton53.Name = "RadioButton53"
        Me.RadioButton53.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton53.TabIndex = 1
        Me.RadioButton53.TabStop = True
        Me.RadioButton53.Text = "On"
        Me.RadioButton53.UseVisualStyleBackColor = True
        '
        'RadioButton54
        '
        Me.RadioButton54.AutoSize = True
        Me.RadioButton54.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton54.Name = "RadioButton54"
        Me.RadioButton54.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton54.TabIndex = 0
        Me.RadioButton54.TabStop = True
        Me.RadioButton54.Text = "Off"
        Me.RadioButton54.UseVisualStyleBackColor = True
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.RadioButton55)
        Me.GroupBox28.Controls.Add(Me.RadioButton56)
        Me.GroupBox28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox28.Location = New System.Drawing.Point(0, 208)
        Me.GroupBox28.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox28.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox28.TabIndex = 35
        Me.GroupBox28.TabStop = False
        '
        'RadioButton55
        '
        Me.RadioButton55.AutoSize = True
        Me.RadioButton55.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton55.Name = "RadioButton55"
        Me.RadioButton55.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton55.TabIndex = 1
        Me.RadioButton55.TabStop = True
        Me.RadioButton55.Text = "On"
        Me.RadioButton55.UseVisualStyleBackColor = True
        '
        'RadioButton56
        '
        Me.RadioButton56.AutoSize = True
        Me.RadioButton56.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton56.Name = "RadioButton56"
        Me.RadioButton56.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton56.TabIndex = 0
        Me.RadioButton56.TabStop = True
        Me.RadioButton56.Text = "Off"
        Me.RadioButton56.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.RadioButton57)
        Me.GroupBox29.Controls.Add(Me.RadioButton58)
        Me.GroupBox29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox29.Location = New System.Drawing.Point(0, 156)
        Me.GroupBox29.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox29.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox29.TabIndex = 35
        Me.GroupBox29.TabStop = False
        '
        'RadioButton57
        '
        Me.RadioButton57.AutoSize = True
        Me.RadioButton57.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton57.Name = "RadioButton57"
        Me.RadioButton57.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton57.TabIndex = 1
        Me.RadioButton57.TabStop = True
        Me.RadioButton57.Text = "On"
        Me.RadioButton57.UseVisualStyleBackColor = True
        '
        'RadioButton58
        '
        Me.RadioButton58.AutoSize = True
        Me.RadioButton58.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton58.Name = "RadioButton58"
        Me.RadioButton58.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton58.TabIndex = 0
        Me.RadioButton58.TabStop = True
        Me.RadioButton58.Text = "Off"
        Me.RadioButton58.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.RadioButton59)
        Me.GroupBox30.Controls.Add(Me.RadioButton60)
        Me.GroupBox30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox30.Location = New System.Drawing.Point(0, 104)
        Me.GroupBox30.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox30.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox30.TabIndex = 35
        Me.GroupBox30.TabStop = False
        '
        'RadioButton59
        '
        Me.RadioButton59.AutoSize = True
        Me.RadioButton59.Location = New System.Drawing.Point(8, 27)
        Me.RadioButton59.Name = "RadioButton59"
        Me.RadioButton59.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton59.TabIndex = 1
        Me.RadioButton59.TabStop = True
        Me.RadioButton59.Text = "On"
        Me.RadioButton59.UseVisualStyleBackColor = True
        '
        'RadioButton60
        '
        Me.RadioButton60.AutoSize = True
        Me.RadioButton60.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton60.Name = "RadioButton60"
        Me.RadioButton60.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton60.TabIndex = 0
        Me.RadioButton60.TabStop = True
        Me.RadioButton60.Text = "Off"
        Me.RadioButton60.UseVisualStyleBackColor = True
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.RadioButton61)
        Me.GroupBox31.Controls.Add(Me.RadioButton62)
        Me.GroupBox31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox31.Location = New System.Drawing.Point(0, 52)
        Me.GroupBox31.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox31.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox31.TabIndex = 34
        Me.GroupBox31.TabStop = False
        '
        'RadioButton61
        '
        Me.RadioButton61.AutoSize = True
        Me.RadioButton61.Location = New System.Drawing.Point(8, 27)
        Me.RadioButton61.Name = "RadioButton61"
        Me.RadioButton61.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton61.TabIndex = 1
        Me.RadioButton61.TabStop = True
        Me.RadioButton61.Text = "On"
        Me.RadioButton61.UseVisualStyleBackColor = True
        '
        'RadioButton62
        '
        Me.RadioButton62.AutoSize = True
        Me.RadioButton62.Location = New System.Drawing.Point(8, 9)
        Me.RadioButton62.Name = "RadioButton62"
        Me.RadioButton62.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton62.TabIndex = 0
        Me.RadioButton62.TabStop = True
        Me.RadioButton62.Text = "Off"
        Me.RadioButton62.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.RadioButton63)
        Me.GroupBox32.Controls.Add(Me.RadioButton64)
        Me.GroupBox32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox32.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox32.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox32.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox32.TabIndex = 33
        Me.GroupBox32.TabStop = False
        '
        'RadioButton63
        '
        Me.RadioButton63.AutoSize = True
        Me.RadioButton63.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton63.Name = "RadioButton63"
        Me.RadioButton63.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton63.TabIndex = 1
        Me.RadioButton63.TabStop = True
        Me.RadioButton63.Text = "On"
        Me.RadioButton63.UseVisualStyleBackColor = True
        '
        'RadioButton64
        '
        Me.RadioButton64.AutoSize = True
        Me.RadioButton64.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton64.Name = "RadioButton64"
        Me.RadioButton64.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton64.TabIndex = 0
        Me.RadioButton64.TabStop = True
        Me.RadioButton64.Text = "Off"
        Me.RadioButton64.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 1
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.GroupBox33, 0, 7)
        Me.TableLayoutPanel12.Controls.Add(Me.GroupBox34, 0, 6)
        Me.TableLayoutPanel12.Controls.Add(Me.GroupBox35, 0, 5)
        Me.TableLayoutPanel12.Controls.Add(Me.GroupBox36, 0, 4)
        Me.TableLayoutPanel12.Controls.Add(Me.GroupBox37, 0, 3)
        Me.TableLayoutPanel12.Controls.Add(Me.GroupBox38, 0, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.GroupBox39, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.GroupBox40, 0, 0)
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(498, 91)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 9
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(74, 426)
        Me.TableLayoutPanel12.TabIndex = 37
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.RadioButton65)
        Me.GroupBox33.Controls.Add(Me.RadioButton66)
        Me.GroupBox33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox33.Location = New System.Drawing.Point(0, 364)
        Me.GroupBox33.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox33.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox33.TabIndex = 35
        Me.GroupBox33.TabStop = False
        '
        'RadioButton65
        '
        Me.RadioButton65.AutoSize = True
        Me.RadioButton65.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton65.Name = "RadioButton65"
        Me.RadioButton65.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton65.TabIndex = 1
        Me.RadioButton65.TabStop = True
        Me.RadioButton65.Text = "Short"
        Me.RadioButton65.UseVisualStyleBackColor = True
        '
        'RadioButton66
        '
        Me.RadioButton66.AutoSize = True
        Me.RadioButton66.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton66.Name = "RadioButton66"
        Me.RadioButton66.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton66.TabIndex = 0
        Me.RadioButton66.TabStop = True
        Me.RadioButton66.Text = "Open"
        Me.RadioButton66.UseVisualStyleBackColor = True
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.RadioButton67)
        Me.GroupBox34.Controls.Add(Me.RadioButton68)
        Me.GroupBox34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox34.Location = New System.Drawing.Point(0, 312)
        Me.GroupBox34.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox34.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox34.TabIndex = 35
        Me.GroupBox34.TabStop = False
        '
        'RadioButton67
        '
        Me.RadioButton67.AutoSize = True
        Me.RadioButton67.Location = New System.Drawing.Point(8, 27)
        Me.RadioButton67.Name = "RadioButton67"
        Me.RadioButton67.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton67.TabIndex = 1
        Me.RadioButton67.TabStop = True
        Me.RadioButton67.Text = "Short"
        Me.RadioButton67.UseVisualStyleBackColor = True
        '
        'RadioButton68
        '
        Me.RadioButton68.AutoSize = True
        Me.RadioButton68.Location = New System.Drawing.Point(8, 9)
        Me.RadioButton68.Name = "RadioButton68"
        Me.RadioButton68.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton68.TabIndex = 0
        Me.RadioButton68.TabStop = True
        Me.RadioButton68.Text = "Open"
        Me.RadioButton68.UseVisualStyleBackColor = True
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.RadioButton69)
        Me.GroupBox35.Controls.Add(Me.RadioButton70)
        Me.GroupBox35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox35.Location = New System.Drawing.Point(0, 260)
        Me.GroupBox35.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox35.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox35.TabIndex = 35
        Me.GroupBox35.TabStop = False
        '
        'RadioButton69
        '
        Me.RadioButton69.AutoSize = True
        Me.RadioButton69.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton69.Name = "RadioButton69"
        Me.RadioButton69.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton69.TabIndex = 1
        Me.RadioButton69.TabStop = True
        Me.RadioButton69.Text = "Short"
        Me.RadioButton69.UseVisualStyleBackColor = True
        '
        'RadioButton70
        '
        Me.RadioButton70.AutoSize = True
        Me.RadioButton70.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton70.Name = "RadioButton70"
        Me.RadioButton70.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton70.TabIndex = 0
        Me.RadioButton70.TabStop = True
        Me.RadioButton70.Text = "Open"
        Me.RadioButton70.UseVisualStyleBackColor = True
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.RadioButton71)
        Me.GroupBox36.Controls.Add(Me.RadioButton72)
        Me.GroupBox36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox36.Location = New System.Drawing.Point(0, 208)
        Me.GroupBox36.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox36.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox36.TabIndex = 35
        Me.GroupBox36.TabStop = False
        '
        'RadioButton71
        '
        Me.RadioButton71.AutoSize = True
        Me.RadioButton71.Location = New System.Drawing.Point(8, 27)
        Me.RadioButton71.Name = "RadioButton71"
        Me.RadioButton71.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton71.TabIndex = 1
        Me.RadioButton71.TabStop = True
        Me.RadioButton71.Text = "Short"
        Me.RadioButton71.UseVisualStyleBackColor = True
        '
        'RadioButton72
        '
        Me.RadioButton72.AutoSize = True
        Me.RadioButton72.Location = New System.Drawing.Point(8, 9)
        Me.RadioButton72.Name = "RadioButton72"
        Me.RadioButton72.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton72.TabIndex = 0
        Me.RadioButton72.TabStop = True
        Me.RadioButton72.Text = "Open"
        Me.RadioButton72.UseVisualStyleBackColor = True
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.RadioButton73)
        Me.GroupBox37.Controls.Add(Me.RadioButton74)
        Me.GroupBox37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox37.Location = New System.Drawing.Point(0, 156)
        Me.GroupBox37.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox37.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox37.TabIndex = 35
        Me.GroupBox37.TabStop = False
        '
        'RadioButton73
        '
        Me.RadioButton73.AutoSize = True
        Me.RadioButton73.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton73.Name = "RadioButton73"
        Me.RadioButton73.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton73.TabIndex = 1
        Me.RadioButton73.TabStop = True
        Me.RadioButton73.Text = "Short"
        Me.RadioButton73.UseVisualStyleBackColor = True
        '
        'RadioButton74
        '
        Me.RadioButton74.AutoSize = True
        Me.RadioButton74.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton74.Name = "RadioButton74"
        Me.RadioButton74.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton74.TabIndex = 0
        Me.RadioButton74.TabStop = True
        Me.RadioButton74.Text = "Open"
        Me.RadioButton74.UseVisualStyleBackColor = True
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.RadioButton75)
        Me.GroupBox38.Controls.Add(Me.RadioButton76)
        Me.GroupBox38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox38.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox38.Location = New System.Drawing.Point(0, 104)
        Me.GroupBox38.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox38.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox38.TabIndex = 35
        Me.GroupBox38.TabStop = False
        '
        'RadioButton75
        '
        Me.RadioButton75.AutoSize = True
        Me.RadioButton75.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton75.Name = "RadioButton75"
        Me.RadioButton75.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton75.TabIndex = 1
        Me.RadioButton75.TabStop = True
        Me.RadioButton75.Text = "Short"
        Me.RadioButton75.UseVisualStyleBackColor = True
        '
        'RadioButton76
        '
        Me.RadioButton76.AutoSize = True
        Me.RadioButton76.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton76.Name = "RadioButton76"
        Me.RadioButton76.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton76.TabIndex = 0
        Me.RadioButton76.TabStop = True
        Me.RadioButton76.Text = "Open"
        Me.RadioButton76.UseVisualStyleBackColor = True
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.RadioButton77)
        Me.GroupBox39.Controls.Add(Me.RadioButton78)
        Me.GroupBox39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox39.Location = New System.Drawing.Point(0, 52)
        Me.GroupBox39.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox39.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox39.TabIndex = 34
        Me.GroupBox39.TabStop = False
        '
        'RadioButton77
        '
        Me.RadioButton77.AutoSize = True
        Me.RadioButton77.Location = New System.Drawing.Point(8, 27)
        Me.RadioButton77.Name = "RadioButton77"
        Me.RadioButton77.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton77.TabIndex = 1
        Me.RadioButton77.TabStop = True
        Me.RadioButton77.Text = "Short"
        Me.RadioButton77.UseVisualStyleBackColor = True
        '
        'RadioButton78
        '
        Me.RadioButton78.AutoSize = True
        Me.RadioButton78.Location = New System.Drawing.Point(8, 9)
        Me.RadioButton78.Name = "RadioButton78"
        Me.RadioButton78.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton78.TabIndex = 0
        Me.RadioButton78.TabStop = True
        Me.RadioButton78.Text = "Open"
        Me.RadioButton78.UseVisualStyleBackColor = True
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.RadioButton79)
        Me.GroupBox40.Controls.Add(Me.RadioButton80)
        Me.GroupBox40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox40.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox40.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox40.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox40.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox40.TabIndex = 33
        Me.GroupBox40.TabStop = False
        '
        'RadioButton79
        '
        Me.RadioButton79.AutoSize = True
        Me.RadioButton79.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton79.Name = "RadioButton79"
        Me.RadioButton79.Size = New System.Drawing.Size(63, 22)
        Me.RadioButton79.TabIndex = 1
        Me.RadioButton79.TabStop = True
        Me.RadioButton79.Text = "Short"
        Me.RadioButton79.UseVisualStyleBackColor = True
        '
        'RadioButton80
        '
        Me.RadioButton80.AutoSize = True
        Me.RadioButton80.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton80.Name = "RadioButton80"
        Me.RadioButton80.Size = New System.Drawing.Size(64, 22)
        Me.RadioButton80.TabIndex = 0
        Me.RadioButton80.TabStop = True
        Me.RadioButton80.Text = "Open"
        Me.RadioButton80.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 1
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.GroupBox41, 0, 7)
        Me.TableLayoutPanel13.Controls.Add(Me.GroupBox42, 0, 6)
        Me.TableLayoutPanel13.Controls.Add(Me.GroupBox43, 0, 5)
        Me.TableLayoutPanel13.Controls.Add(Me.GroupBox44, 0, 4)
        Me.TableLayoutPanel13.Controls.Add(Me.GroupBox45, 0, 3)
        Me.TableLayoutPanel13.Controls.Add(Me.GroupBox46, 0, 2)
        Me.TableLayoutPanel13.Controls.Add(Me.GroupBox47, 0, 1)
        Me.TableLayoutPanel13.Controls.Add(Me.GroupBox48, 0, 0)
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(423, 91)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 9
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(74, 426)
        Me.TableLayoutPanel13.TabIndex = 36
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.RadioButton81)
        Me.GroupBox41.Controls.Add(Me.RadioButton82)
        Me.GroupBox41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox41.Location = New System.Drawing.Point(0, 364)
        Me.GroupBox41.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox41.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox41.TabIndex = 35
        Me.GroupBox41.TabStop = False
        '
        'RadioButton81
        '
        Me.RadioButton81.AutoSize = True
        Me.RadioButton81.Location = New System.Drawing.Point(8, 27)
        Me.RadioButton81.Name = "RadioButton81"
        Me.RadioButton81.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton81.TabIndex = 1
        Me.RadioButton81.TabStop = True
        Me.RadioButton81.Text = "On"
        Me.RadioButton81.UseVisualStyleBackColor = True
        '
        'RadioButton82
        '
        Me.RadioButton82.AutoSize = True
        Me.RadioButton82.Location = New System.Drawing.Point(8, 9)
        Me.RadioButton82.Name = "RadioButton82"
        Me.RadioButton82.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton82.TabIndex = 0
        Me.RadioButton82.TabStop = True
        Me.RadioButton82.Text = "Off"
        Me.RadioButton82.UseVisualStyleBackColor = True
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.RadioButton83)
        Me.GroupBox42.Controls.Add(Me.RadioButton84)
        Me.GroupBox42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox42.Location = New System.Drawing.Point(0, 312)
        Me.GroupBox42.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox42.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox42.TabIndex = 35
        Me.GroupBox42.TabStop = False
        '
        'RadioButton83
        '
        Me.RadioButton83.AutoSize = True
        Me.RadioButton83.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton83.Name = "RadioButton83"
        Me.RadioButton83.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton83.TabIndex = 1
        Me.RadioButton83.TabStop = True
        Me.RadioButton83.Text = "On"
        Me.RadioButton83.UseVisualStyleBackColor = True
        '
        'RadioButton84
        '
        Me.RadioButton84.AutoSize = True
        Me.RadioButton84.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton84.Name = "RadioButton84"
        Me.RadioButton84.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton84.TabIndex = 0
        Me.RadioButton84.TabStop = True
        Me.RadioButton84.Text = "Off"
        Me.RadioButton84.UseVisualStyleBackColor = True
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.RadioButton85)
        Me.GroupBox43.Controls.Add(Me.RadioButton86)
        Me.GroupBox43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox43.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox43.Location = New System.Drawing.Point(0, 260)
        Me.GroupBox43.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox43.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox43.TabIndex = 35
        Me.GroupBox43.TabStop = False
        '
        'RadioButton85
        '
        Me.RadioButton85.AutoSize = True
        Me.RadioButton85.Location = New System.Drawing.Point(8, 27)
        Me.RadioButton85.Name = "RadioButton85"
        Me.RadioButton85.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton85.TabIndex = 1
        Me.RadioButton85.TabStop = True
        Me.RadioButton85.Text = "On"
        Me.RadioButton85.UseVisualStyleBackColor = True
        '
        'RadioButton86
        '
        Me.RadioButton86.AutoSize = True
        Me.RadioButton86.Location = New System.Drawing.Point(8, 9)
        Me.RadioButton86.Name = "RadioButton86"
        Me.RadioButton86.Size = New System.Drawing.Size(46, 22)
        Me.RadioButton86.TabIndex = 0
        Me.RadioButton86.TabStop = True
        Me.RadioButton86.Text = "Off"
        Me.RadioButton86.UseVisualStyleBackColor = True
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.RadioButton87)
        Me.GroupBox44.Controls.Add(Me.RadioButton88)
        Me.GroupBox44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox44.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox44.Location = New System.Drawing.Point(0, 208)
        Me.GroupBox44.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox44.Size = New System.Drawing.Size(74, 52)
        Me.GroupBox44.TabIndex = 35
        Me.GroupBox44.TabStop = False
        '
        'RadioButton87
        '
        Me.RadioButton87.AutoSize = True
        Me.RadioButton87.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton87.Name = "RadioButton87"
    End Sub

End Class
