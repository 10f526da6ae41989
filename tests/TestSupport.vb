Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs the program's own start-up once (settings, messages, tables) for the tests.</summary>
Public Module TestSupport

    Private m_started As Boolean

    Public Sub StartUp()
        If m_started Then Return
        m_started = True
        Dim app As New Global.PXFAdjLoader.My.MyApplication()
        For Each name In {"SetXMLFileName", "loadXmlFile", "SetXMLMessage", "loadAdjXmlFile"}
            Dim m = GetType(Global.PXFAdjLoader.My.MyApplication).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic)
            m.Invoke(app, If(m.GetParameters().Length = 1, New Object() {"English"}, Nothing))
        Next
        m_newFont = Global.PXFAdjLoader.My.MySettings.Default.Font
        m_Language = "English"
        m_prtNewFont = Global.PXFAdjLoader.My.MySettings.Default.prtFont
        ' Messages go to the status bar only, so no test waits on a message box.
        MessageOutNum = MessageOutKind.OutPutOnly
    End Sub

    ''' <summary>The loader as FirstForm's offline choice opens it.</summary>
    Public Function OpenLoader() As mainForm
        StartUp()
        If m_mainForm Is Nothing Then
            m_ModeSelect = 1
            m_mainForm = New mainForm()
            m_mainForm.Show()
        End If
        Return m_mainForm
    End Function

End Module
