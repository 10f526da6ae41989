<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SpecForm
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
        Me.TitLabel = New System.Windows.Forms.Label
        Me.LblPilc = New System.Windows.Forms.Label
        Me.LblSerNo = New System.Windows.Forms.Label
        Me.LblVer = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ColPos = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColMean = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ok_Button = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitLabel
        '
        Me.TitLabel.Location = New System.Drawing.Point(180, 12)
        Me.TitLabel.Name = "TitLabel"
        Me.TitLabel.Size = New System.Drawing.Size(300, 22)
        Me.TitLabel.TabIndex = 0
        Me.TitLabel.Text = "Label1"
        Me.TitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPilc
        '
        Me.LblPilc.Location = New System.Drawing.Point(24, 44)
        Me.LblPilc.Name = "LblPilc"
        Me.LblPilc.Size = New System.Drawing.Size(300, 22)
        Me.LblPilc.TabIndex = 1
        Me.LblPilc.Text = "PILC:"
        '
        'LblSerNo
        '
        Me.LblSerNo.Location = New System.Drawing.Point(24, 68)
        Me.LblSerNo.Name = "LblSerNo"
        Me.LblSerNo.Size = New System.Drawing.Size(300, 22)
        Me.LblSerNo.TabIndex = 2
        Me.LblSerNo.Text = "Serial No.:"
        '
        'LblVer
        '
        Me.LblVer.Location = New System.Drawing.Point(340, 68)
        Me.LblVer.Name = "LblVer"
        Me.LblVer.Size = New System.Drawing.Size(240, 22)
        Me.LblVer.TabIndex = 3
        Me.LblVer.Text = "Version:"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColPos, Me.ColItem, Me.ColCode, Me.ColMean})
        Me.DataGridView1.Location = New System.Drawing.Point(24, 96)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(612, 300)
        Me.DataGridView1.TabIndex = 4
        '
        'ColPos
        '
        Me.ColPos.HeaderText = "Position"
        Me.ColPos.Name = "ColPos"
        Me.ColPos.Width = 70
        '
        'ColItem
        '
        Me.ColItem.HeaderText = "Item"
        Me.ColItem.Name = "ColItem"
        Me.ColItem.Width = 200
        '
        'ColCode
        '
        Me.ColCode.HeaderText = "Code"
        Me.ColCode.Name = "ColCode"
        Me.ColCode.Width = 60
        '
        'ColMean
        '
        Me.ColMean.HeaderText = "Specification"
        Me.ColMean.Name = "ColMean"
        Me.ColMean.Width = 260
        '
        'Ok_Button
        '
        Me.Ok_Button.Location = New System.Drawing.Point(282, 410)
        Me.Ok_Button.Name = "Ok_Button"
        Me.Ok_Button.Size = New System.Drawing.Size(75, 30)
        Me.Ok_Button.TabIndex = 5
        Me.Ok_Button.Text = "OK"
        '
        'SpecForm
        '
        Me.AcceptButton = Me.Ok_Button
        Me.CancelButton = Me.Ok_Button
        Me.ClientSize = New System.Drawing.Size(660, 452)
        Me.Controls.Add(Me.Ok_Button)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.LblVer)
        Me.Controls.Add(Me.LblSerNo)
        Me.Controls.Add(Me.LblPilc)
        Me.Controls.Add(Me.TitLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SpecForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Specification"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TitLabel As System.Windows.Forms.Label
    Friend WithEvents LblPilc As System.Windows.Forms.Label
    Friend WithEvents LblSerNo As System.Windows.Forms.Label
    Friend WithEvents LblVer As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ColPos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMean As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ok_Button As System.Windows.Forms.Button

End Class
