''' <summary>
''' Lets the user pick the interface language, a screen font and a fixed-pitch printer font, and
''' saves them to My.Settings. The constructor loads the working fonts, then fills the captions from
''' m_newFont, m_prtNewFont and GetXMLMessage. Each font button opens a FontDialog seeded with its
''' working font and replaces that font only on OK. Load fills the language list, and OK writes the
''' language and both working fonts back before closing.
''' </summary>
Public Class UserOptionsForm

    ''' <summary>
    ''' Working copies of the chosen fonts; they change only through the dialogs and reach
    ''' My.Settings only on OK.
    ''' </summary>
    Private m_tFont As Font
    Private m_tPrtFont As Font

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        InitializeSettings()
        ResetControlValues()
    End Sub

    Private Sub ResetControlValues()


        Me.Icon = My.Resources.PXFLoader

        ' Shows name and point size, so a 9-point font named X appears as "X, 9".
        FontNameTextBox.Text = m_newFont.Name + ", " & m_newFont.SizeInPoints

        PrtFontNameTextBox.Text = m_prtNewFont.Name + ", " & m_prtNewFont.SizeInPoints

        Me.LanguageLabel.Font = m_newFont
        Me.FontLabel.Font = m_newFont
        Me.DiscriptLabel.Font = m_newFont
        Me.LanguageLabel.Text = GetXMLMessage("fontLanguage")
        Me.FontLabel.Text = GetXMLMessage("fontMessage")
        Me.PrtFontLabel.Text = GetXMLMessage("prtFontMessage")
        Me.DiscriptLabel.Text = GetXMLMessage("fontDiscriptMessage")
    End Sub

    Private Sub prtFontSelectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrtFontSelectButton.Click

        Dim mFontDia As New FontDialog

        With mFontDia
            .ShowColor = False
            .ShowEffects = False
            .ShowApply = False
            .AllowVerticalFonts = False
            .FontMustExist = True
            ' Only monospaced fonts are offered for printing.
            .FixedPitchOnly = True
            .Font = m_tPrtFont
            If (.ShowDialog = DialogResult.OK) Then
                m_tPrtFont = .Font
                Me.PrtFontNameTextBox.Text = m_tPrtFont.Name + ", " & m_tPrtFont.SizeInPoints
            End If
        End With


    End Sub
    Private Sub FontSelectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontSelectButton.Click

        Dim mFontDia As New FontDialog

        With mFontDia
            ' Minimum and maximum are both 9, so 9 points is the only size that can be chosen.
            .MaxSize = 9 : .MinSize = 9
            .ShowColor = False
            .ShowEffects = False
            .ShowApply = False
            .AllowVectorFonts = True
            .AllowVerticalFonts = False
            .FontMustExist = True
            .ScriptsOnly = True
            .Font = m_tFont
            If (.ShowDialog = DialogResult.OK) Then
                m_tFont = .Font
                Me.FontNameTextBox.Text = m_tFont.Name + ", " & m_tFont.SizeInPoints
            End If
        End With


    End Sub
    Private Sub Ok_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok_Button.Click
        With My.Settings

            ' If no item is selected, SelectedItem is Nothing, so Language is set to Nothing.
            .Language = CType(Me.ComboBoxLanguage.SelectedItem, String)

            .Font = m_tFont
            ' Also updates m_prtNewFont, which InitializeSettings reads as the starting printer
            ' font, so the next opening of this form starts from this choice.
            m_prtNewFont = m_tPrtFont
            .prtFont = m_prtNewFont
        End With
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Nothing is written, so the working fonts are dropped with the form.
        Me.Close()
    End Sub

    Private Sub InitializeSettings()

        m_tFont = My.Settings.Font
        m_tPrtFont = m_prtNewFont
    End Sub


    Private Sub UserOptionsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim mCount As Integer
        Me.ComboBoxLanguage.Items.Clear()
        ' Empty slots are skipped, so an item's index matches its slot only when every earlier
        ' slot is filled; the second slot's item is therefore looked up by its text.
        If (My.Settings.Language1 <> "") Then
            Me.ComboBoxLanguage.Items.Add(My.Settings.Language1)
        End If
        If (My.Settings.Language2 <> "") Then
            Me.ComboBoxLanguage.Items.Add(My.Settings.Language2)
        End If
        If (My.Settings.Language3 <> "") Then
            Me.ComboBoxLanguage.Items.Add(My.Settings.Language3)
        End If
        mCount = Me.ComboBoxLanguage.Items.Count
        If (mCount > 0) Then
            If (My.Settings.Language = My.Settings.Language1) Then
                Me.ComboBoxLanguage.SelectedIndex = 0
            ElseIf (My.Settings.Language = My.Settings.Language2) Then
                Me.ComboBoxLanguage.SelectedIndex = Me.ComboBoxLanguage.Items.IndexOf(My.Settings.Language2)
            ElseIf (mCount = 3) Then
                Me.ComboBoxLanguage.SelectedIndex = 2
            End If
        End If
        Me.ActiveControl() = ComboBoxLanguage
    End Sub
End Class
