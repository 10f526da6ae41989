''' <summary>
''' Shows a waiting dialog whose progress bar is driven by Timer1: Load sets the range 0 to
''' mTimerMaximum and zeroes mCount, and each tick raises mCount by one and moves the bar to it.
''' </summary>
Public Class WaitingForm

    Private m_tFont As Font

    Private mCount As Integer

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        InitializeSettings()
        ResetControlValues()
    End Sub

    Private Sub ResetControlValues()


        Me.Icon = My.Resources.PXFLoader
        Me.Font = m_newFont

    End Sub

    Private Sub Ok_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub InitializeSettings()

        m_tFont = My.Settings.Font
    End Sub


    Private Sub WaitingForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = mTimerMaximum
        ProgressBar1.Value = 0
        mCount = 0
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        mCount = mCount + 1
        ' Value stays below Maximum: with Maximum 10, ticks 1 to 9 set Value 1 to 9 and later
        ' ticks leave it at 9.
        If (mCount < ProgressBar1.Maximum) Then
            ProgressBar1.Value = mCount
        End If
    End Sub

End Class
