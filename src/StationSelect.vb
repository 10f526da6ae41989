''' <summary>
''' Lets the user pick a station number from 1 to 255 and stores the choice as text in
''' SelectStationItem, which Load also reads to preselect the current value. Load fills the combo
''' box with "1" to "255", so a list index is always the station number minus one. Both the OK click
''' and loss of focus parse the combo text and reset to the first item when it falls outside 1–255.
''' Cancel closes without changing SelectStationItem.
''' </summary>
Public Class StationSelect

#Region "Class variables"
    Private m_tFont As Font
#End Region

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        InitializeSettings()
        ' ResetControlValues applies m_tFont, so InitializeSettings must run first or the controls
        ' get no settings font.
        ResetControlValues()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

#Region "Class methods"
    Private Sub ResetControlValues()
        Icon = My.Resources.PXFLoader
        StationLabel.Font = m_tFont
        StationLabel.Text = GetXMLMessage("StationLabel")
        Font = m_tFont
        Text = GetXMLMessage("StationSelectFormTitle")
    End Sub

    Private Sub Ok_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok_Button.Click
        Dim intstationname As Integer
        Try
            ' Non-numeric text, including an empty box, makes CInt throw; mapping that to -1 lets
            ' the range check reject it.
            intstationname = CInt(ComboBoxStation.Text)
        Catch ex As Exception
            intstationname = -1
        End Try
        If intstationname <= 0 Or intstationname > 255 Then
            ComboBoxStation.SelectedIndex = 0
            ComboBoxStation.Focus()
            Exit Sub
        End If
        ' Saving the parsed value normalizes the text, so "007" is stored as "7".
        SelectStationItem = CStr(intstationname)
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub InitializeSettings()
        m_tFont = My.Settings.Font
    End Sub

    Private Sub StationSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBoxStation.Items.Clear()
        ComboBoxStation.BeginUpdate()
        For i As Integer = 0 To 254
            ComboBoxStation.Items.Add(CStr(i + 1))
        Next
        ComboBoxStation.EndUpdate()
        Dim intstationno As Integer
        If Not SelectStationItem.Equals("") Then
            ' A saved "12" gives index 11, which is the item "12".
            intstationno = CInt(SelectStationItem) - 1
        Else
            intstationno = 0
        End If
        ComboBoxStation.SelectedIndex = intstationno
        ActiveControl = ComboBoxStation
    End Sub

    Private Sub ComboBoxStation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxStation.LostFocus
        Dim intstationname As Integer
        Try
            intstationname = CInt(ComboBoxStation.Text)
        Catch ex As Exception
            intstationname = -1
        End Try
        If intstationname <= 0 Or intstationname > 255 Then
            ' Unlike the OK path, this one warns before resetting to station 1.
            MsgBox(GetXMLMessage("errorSelectStationNo"), MsgBoxStyle.Critical, Text)
            ComboBoxStation.SelectedIndex = 0
            ComboBoxStation.Focus()
            Exit Sub
        End If
    End Sub
#End Region

End Class
