''' <summary>
''' The start window: the parameter loader offline (m_ModeSelect 1), the parameter loader that
''' uploads from the controller as it opens (m_ModeSelect 2), or the adjustment window. It closes
''' itself once the chosen window is up; closing that window ends the program.
''' </summary>
Public Class FirstForm

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ResetControlValues()
    End Sub

    Private Sub ResetControlValues()
        Icon = My.Resources.PXFLoader
        Font = My.Settings.Font
        Text = GetXMLMessage("FormTitle")
    End Sub

    Private Sub BtnLoader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoader.Click
        OpenLoader(1)
    End Sub

    Private Sub BtnLoaderUpLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoaderUpLoad.Click
        OpenLoader(2)
    End Sub

    ''' <summary>
    ''' The adjustment window. The one mainForm of the run is loaded (its Load builds the grid and
    ''' the hash tables that Initialization needs) but kept out of sight.
    ''' </summary>
    Private Sub BtnAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjust.Click
        m_ModeSelect = 0
        m_mainForm = New mainForm()
        m_mainForm.ShowInTaskbar = False
        m_mainForm.Opacity = 0
        m_mainForm.Show()
        m_mainForm.Hide()
        m_AdjMainForm = New AdjmainForm()
        m_AdjMainForm.Show()
        Me.Close()
    End Sub

    ''' <summary>Opens the one mainForm of the run as the visible parameter loader.</summary>
    Private Sub OpenLoader(ByVal mode As Integer)
        m_ModeSelect = mode
        m_mainForm = New mainForm()
        m_mainForm.Show()
        Me.Close()
    End Sub

End Class
