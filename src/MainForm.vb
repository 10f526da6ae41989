' Partial designer half of the main window: it declares the toolbar and menu controls as
' event-bound fields, holds one GroupTreeView reference, and overrides Dispose so the designer's
' component container is released before the base form tears itself down.
Imports System.Threading
Imports System.Drawing.Printing
Imports System.Resources
Imports System.Xml.XPath

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to these controls; assigning a new control
    ''' to a field moves those handlers to it automatically.
    ''' </summary>
    Friend WithEvents ToolStripButtonUpdateList As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonCommSet As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbPortName As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents CommuatioPortToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SendToolStripStatusLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ReciveToolStripStatusLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Report As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItemCompare As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemComparePXF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemCList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButtonLimt_L As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonLimit_H As System.Windows.Forms.ToolStripButton
    Friend WithEvents PXRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PXGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemCommSet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox

#Region "Fields Private"
    ''' <summary>
    ''' This field is separate from components, so the Dispose below releases it only if it was also
    ''' added to that container.
    ''' </summary>
    Private m_groupTreeView As GroupTreeView


#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures the base form is still disposed even if releasing the container
        ' throws.
        Try
            ' The container is skipped on the finalizer path (disposing False) and when it was
            ' never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
