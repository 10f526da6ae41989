''' <summary>
''' Lets the user choose a fixed-pitch font for the given RichTextBox. The constructor copies the
''' shared m_prtNewFont into the working font m_tFont, and the select button changes only that copy
''' through a FontDialog. OK commits the copy to m_prtNewFont, My.Settings.prtFont and the text box.
''' Cancel closes the form and drops the copy.
''' </summary>
Public Class prtFontForm

    ''' <summary>
    ''' Text box whose Font is replaced when OK is pressed.
    ''' </summary>
    Private m_rTextBox As RichTextBox
    ''' <summary>
    ''' Working copy of the font, committed only on OK.
    ''' </summary>
    Private m_tFont As Font

    Public Sub New(ByVal rTextBox As RichTextBox)
        m_rTextBox = rTextBox
        ' This call is required by the designer.
        InitializeComponent()
        ' Seeds m_tFont so that pressing OK without choosing a font re-commits the current font.
        InitializeSettings()
        ResetControlValues()
    End Sub

    Private Sub ResetControlValues()
        Me.Icon = My.Resources.PXFLoader
        PrtFontNameTextBox.Text = m_prtNewFont.Name & ", " & m_prtNewFont.SizeInPoints
        PrtFontLabel.Text = GetXMLMessage("prtFontMessage")
    End Sub

    Private Sub prtFontSelectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrtFontSelectButton.Click
        Dim prtFontDiag = New FontDialog
        prtFontDiag.ShowColor = False
        prtFontDiag.ShowEffects = False
        prtFontDiag.ShowApply = False
        prtFontDiag.AllowVerticalFonts = False
        prtFontDiag.FontMustExist = True
        ' Only monospaced fonts are listed.
        prtFontDiag.FixedPitchOnly = True
        ' Preselects the current working font in the dialog.
        prtFontDiag.Font = m_tFont

        If prtFontDiag.ShowDialog = Windows.Forms.DialogResult.OK Then
            m_tFont = prtFontDiag.Font
            PrtFontNameTextBox.Text = m_tFont.Name & ", " & m_tFont.SizeInPoints
        End If
        ' Disposed whether the dialog was accepted or cancelled.
        prtFontDiag.Dispose()

    End Sub

    Private Sub Ok_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok_Button.Click
        m_prtNewFont = m_tFont
        My.Settings.prtFont = m_prtNewFont
        m_rTextBox.Font = m_prtNewFont
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub InitializeSettings()
        m_tFont = m_prtNewFont
    End Sub

    Private Sub prtFontForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' OK starts with focus, so pressing Enter accepts.
        Me.ActiveControl = Ok_Button
    End Sub

End Class
