''' <summary>
''' Shows the specification that the uploaded PILC code means, position by position from the
''' Spac resource (m_SpecTable), with the serial number and the firmware version, so the operator
''' can confirm it before Initialization writes the parameter set derived from the same code.
''' </summary>
Public Class SpecForm
    Inherits Form

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitializeSettings()
        ResetControlValues()
    End Sub

    Private Sub ResetControlValues()
        Me.Icon = My.Resources.PXFLoader
        Me.Font = m_newFont
        Me.TitLabel.Font = m_newFont
        Me.LblPilc.Font = m_newFont
        Me.LblSerNo.Font = m_newFont
        Me.LblVer.Font = m_newFont
        Me.DataGridView1.Font = m_newFont
        Me.Ok_Button.Font = m_newFont
    End Sub
    Private Sub InitializeSettings()
        m_tFont = My.Settings.Font
    End Sub

    Private m_tFont As System.Drawing.Font

    ''' <summary>
    ''' One grid row per position listed in m_SpecTable (POS, ITEM, CODE, MEAN): the code found at
    ''' that position of the PILC, as long as the listed codes, and the meaning of the row with that
    ''' code, or "(not listed)".
    ''' </summary>
    Private Sub SpecForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pilc As String = (g_Pilc.m_pilcstr & Space(MOD_PILC_LEN)).Substring(0, MOD_PILC_LEN)
        Dim shown As New List(Of String)
        Me.Text = "Specification"
        Me.TitLabel.Text = Me.Text
        LblPilc.Text = "PILC: " + pilc
        LblSerNo.Text = "Serial No.: " + g_Pilc.m_serinostr
        LblVer.Text = "Version: " + g_Pilc.m_ver
        For Each spec As DataRow In m_SpecTable.Rows
            Dim pos As String = spec("POS").ToString()
            If shown.Contains(pos) Then Continue For
            shown.Add(pos)
            Dim code As String = pilc.Substring(CInt(pos), spec("CODE").ToString().Length)
            Dim found() As DataRow = m_SpecTable.Select("POS = '" + pos + "' AND CODE = '" + code.Replace("'", "''") + "'")
            DataGridView1.Rows.Add(pos, spec("ITEM"), code, If(found.Length > 0, found(0)("MEAN"), "(not listed)"))
        Next
        Me.ActiveControl = Ok_Button
    End Sub

    Private Sub Ok_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok_Button.Click
        Me.Close()
    End Sub
End Class
