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

    ''' <summary>
    ''' A fresh loader as FirstForm's offline choice opens it, talking to the stand-in. The one
    ''' loader of a run fills the module's hash tables, so the previous one goes first.
    ''' </summary>
    Public Function OpenLoader() As mainForm
        StartUp()
        If m_mainForm IsNot Nothing Then
            m_mainForm.Close()
            m_AdressHashtable.Clear()
            m_AbbrNameHashtable.Clear()
        End If
        SelectStationItem = "1"
        m_ModeSelect = 1
        m_mainForm = New mainForm()
        m_mainForm.Show()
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

    ''' <summary>Calls a private member of the program's own classes (a handler, say) by name.</summary>
    Public Function CallPrivate(target As Object, name As String, ParamArray args() As Object) As Object
        Dim m = target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Return m.Invoke(target, args)
    End Function

    ''' <summary>A key pressed on a control as the message loop delivers it: preprocessed, else sent on.</summary>
    Public Sub Press(c As Control, key As Keys)
        Dim m = Message.Create(c.Handle, &H100, New IntPtr(key), IntPtr.Zero)
        If Not c.PreProcessMessage(m) Then c.WindowTarget.OnMessage(m)
    End Sub

    ''' <summary>Runs a click handler of a form as the user's click does.</summary>
    Public Sub Click(target As Object, handler As String)
        CallPrivate(target, handler, Nothing, EventArgs.Empty)
    End Sub

End Module

''' <summary>
''' The test's own hand on the program's message boxes: while it lives, every box that opens is
''' answered with the given result, and its caption is kept.
''' </summary>
Public Class BoxAnswerer
    Implements IDisposable

    Public ReadOnly Answered As New List(Of String)
    Private ReadOnly m_result As DialogResult
    Private WithEvents m_timer As New Timer With {.Interval = 50}

    Public Sub New(result As DialogResult)
        m_result = result
        m_timer.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles m_timer.Tick
        For Each f As Form In New ArrayList(Application.OpenForms)
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Answered.Add(f.Text)
                f.DialogResult = m_result
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_timer.Dispose()
    End Sub

End Class
