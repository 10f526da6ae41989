Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's own start-up once (settings, messages, tables) for the tests, opens the
''' loader as FirstForm does, and restarts the device stand-in (stubs/) with other presets.
''' test.sh starts the stand-in with its defaults before the tests run.
''' </summary>
Public Module TestSupport

    Private m_started As Boolean

    ''' <summary>The program's end of the stand-in's serial link.</summary>
    Public ReadOnly DevicePort As String = If(Environment.GetEnvironmentVariable("PXFDEV_LINK"), "/dev/ttyUSB9")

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

    ''' <summary>The loader as FirstForm's offline choice opens it, talking to the stand-in.</summary>
    Public Function OpenLoader() As mainForm
        StartUp()
        If m_mainForm Is Nothing Then
            m_ModeSelect = 1
            m_mainForm = New mainForm()
            m_mainForm.Show()
        End If
        m_sendMBC.portNo = DevicePort
        Return m_mainForm
    End Function

    ''' <summary>Restarts the stand-in with the given options (none: its defaults).</summary>
    Public Sub RestartDevice(ParamArray args() As String)
        Dim stubs = IO.Path.Combine(Environment.GetEnvironmentVariable("PXF_ROOT"), "stubs")
        If m_mainForm IsNot Nothing AndAlso m_mainForm.SerialPort1.IsOpen Then m_mainForm.SerialPort1.Close()
        RunScript(IO.Path.Combine(stubs, "stop-device.sh"), "")
        RunScript(IO.Path.Combine(stubs, "start-device.sh"), String.Join(" ", args.Select(Function(a) """" & a & """")))
    End Sub

    Private Sub RunScript(script As String, args As String)
        Dim psi As New ProcessStartInfo("bash", """" & script & """ " & args)
        psi.UseShellExecute = False
        ' The scripts' own children must not inherit the modem-line shim of the test process.
        psi.EnvironmentVariables.Remove("LD_PRELOAD")
        Using p = Process.Start(psi)
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException(script & " failed")
        End Using
    End Sub

End Module
