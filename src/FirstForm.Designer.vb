<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FirstForm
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtnLoader = New System.Windows.Forms.Button()
        Me.BtnLoaderUpLoad = New System.Windows.Forms.Button()
        Me.BtnAdjust = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BtnLoader
        '
        Me.BtnLoader.Location = New System.Drawing.Point(24, 20)
        Me.BtnLoader.Name = "BtnLoader"
        Me.BtnLoader.Size = New System.Drawing.Size(296, 36)
        Me.BtnLoader.TabIndex = 0
        Me.BtnLoader.Text = "Parameter Loader (offline)"
        '
        'BtnLoaderUpLoad
        '
        Me.BtnLoaderUpLoad.Location = New System.Drawing.Point(24, 68)
        Me.BtnLoaderUpLoad.Name = "BtnLoaderUpLoad"
        Me.BtnLoaderUpLoad.Size = New System.Drawing.Size(296, 36)
        Me.BtnLoaderUpLoad.TabIndex = 1
        Me.BtnLoaderUpLoad.Text = "Parameter Loader (upload from PXF)"
        '
        'BtnAdjust
        '
        Me.BtnAdjust.Location = New System.Drawing.Point(24, 116)
        Me.BtnAdjust.Name = "BtnAdjust"
        Me.BtnAdjust.Size = New System.Drawing.Size(296, 36)
        Me.BtnAdjust.TabIndex = 2
        Me.BtnAdjust.Text = "Adjustment"
        '
        'FirstForm
        '
        Me.ClientSize = New System.Drawing.Size(344, 172)
        Me.Controls.Add(Me.BtnLoader)
        Me.Controls.Add(Me.BtnLoaderUpLoad)
        Me.Controls.Add(Me.BtnAdjust)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FirstForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnLoader As System.Windows.Forms.Button
    Friend WithEvents BtnLoaderUpLoad As System.Windows.Forms.Button
    Friend WithEvents BtnAdjust As System.Windows.Forms.Button
End Class
