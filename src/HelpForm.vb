''' <summary>The About box that both Help menus open: product title and version.</summary>
Public Class HelpForm

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ResetControlValues()
    End Sub

    Private Sub ResetControlValues()
        Icon = My.Resources.PXFLoader
        Font = My.Settings.Font
        Text = GetXMLMessage("FormTitle")
        TitleLabel.Text = GetXMLMessage("FormTitle")
        VersionLabel.Text = CONSTVER
        CopyrightLabel.Text = My.Application.Info.Copyright
    End Sub

    Private Sub Ok_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok_Button.Click
        Me.Close()
    End Sub

End Class
