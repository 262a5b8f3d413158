' Starts the program's main window on the test thread as Sub Main does, and drives it the way a
' user does: key presses, taps on controls and the ticks of its timers.
Imports System.Reflection

Module App
    Private shown As Boolean = False

    ' The program's own default instance, the one that Globals reaches as Norraria.
    Public ReadOnly Property Main() As Global.Norraria.Norraria
        Get
            Return Global.Norraria.My.MyProject.Forms.Norraria
        End Get
    End Property

    ' Shows the main window once: the splash, the connectivity check and the login form.
    Public Function Started() As Global.Norraria.Norraria
        If Not shown Then
            shown = True
            ' A phone whose last channel was the first of the list, and nothing else stored.
            Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(Globals.m_strRegSoftware, False)
            Microsoft.Win32.Registry.LocalMachine.CreateSubKey(Globals.m_strRegSoftware).SetValue("LastChanID", "1")
            Main.Show()
            Pump(500)
        End If
        Return Main
    End Function

    ' Lets the message loop run for the given time.
    Public Sub Pump(ByVal milliseconds As Integer)
        WaitFor(Function() False, milliseconds)
    End Sub

    ' Lets the message loop run until the condition holds, at most the given time.
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 10000) As Boolean
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        While Date.Now < until
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(10)
        End While
        Return condition()
    End Function

    Private Function protectedCall(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim t As Type = target.GetType()
        While t IsNot Nothing
            Dim m As MethodInfo = t.GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly)
            If m IsNot Nothing Then Return m.Invoke(target, args)
            t = t.BaseType
        End While
        Throw New MissingMethodException(target.GetType().Name, name)
    End Function

    ' A key pressed on a window, as its key handling receives it.
    Public Sub Press(ByVal window As Form, ByVal key As Keys)
        protectedCall(window, "OnKeyDown", New KeyEventArgs(key))
        Application.DoEvents()
    End Sub

    ' A tap on a control.
    Public Sub Tap(ByVal control As Control)
        protectedCall(control, "OnClick", EventArgs.Empty)
        Application.DoEvents()
    End Sub

    ' One tick of a timer; without pump, nothing else waiting in the message loop runs.
    Public Sub Tick(ByVal timer As Timer, Optional ByVal pump As Boolean = True)
        protectedCall(timer, "OnTick", EventArgs.Empty)
        If pump Then Application.DoEvents()
    End Sub

    ' Moves through the channel list with Right until the given channel is selected, then lets the
    ' play timer launch it.
    Public Sub TuneTo(ByVal w As Global.Norraria.Norraria, ByVal name As String, Optional ByVal pump As Boolean = True)
        For i As Integer = 1 To Globals.m_aChannels.Count
            If Globals.GetChannelinfo(w.CurrentChannel, Globals.chanField.NAME, Globals.m_aChannels) = name Then Exit For
            Press(w, Keys.Right)
        Next
        Tick(w.tmrMessage)
        Tick(w.tmrPlay, pump)
    End Sub

    Public Function Playing(ByVal w As Global.Norraria.Norraria, ByVal name As String) As Boolean
        Return WaitFor(Function() w.presentChannel(1) = name And w.CurrentAxWMP.playState = WMPLib.WMPPlayState.wmppsPlaying)
    End Function

    ' The newest open window of a kind.
    Public Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ' A value the program stored in the registry.
    Public Function Stored(ByVal name As String) As Object
        Return Microsoft.Win32.Registry.LocalMachine.OpenSubKey(Globals.m_strRegSoftware).GetValue(name)
    End Function

    ' Calls a private method of a window.
    Public Function Invoke(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return protectedCall(target, name, args)
    End Function

    ' A private field of a window, read as the window holds it.
    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target)
    End Function

    ' What the server replacement has logged so far.
    Public Function ServerLog() As String
        Return IO.File.ReadAllText(Environment.GetEnvironmentVariable("NORRARIA_SERVER_LOG"))
    End Function

    ' The mail the server replacement has sent so far.
    Public Function Outbox() As String
        Return IO.File.ReadAllText(Environment.GetEnvironmentVariable("NORRARIA_OUTBOX"))
    End Function
End Module
