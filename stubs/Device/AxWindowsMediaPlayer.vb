' Stand-in for the Windows Media Player control (AxWMPLib and WMPLib). It decodes no video:
' setting URL fetches the stream over HTTP through the process's default proxy and reads the
' line "frameRate=N" that the stream's body states; on success the player goes Buffering, then
' Playing, and a failed fetch raises MediaError. Its events reach the form on the UI thread,
' after the call that caused them returns, as a real player's do.
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Threading

Namespace WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPlaying = 3
        wmppsBuffering = 6
        wmppsTransitioning = 9
    End Enum

End Namespace

Namespace AxWMPLib

    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer

        Public Sub New(ByVal newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Class _WMPOCXEvents_BufferingEvent
        Public start As Boolean

        Public Sub New(ByVal start As Boolean)
            Me.start = start
        End Sub
    End Class

    Public Class _WMPOCXEvents_MediaErrorEvent
        Public pMediaObject As Object

        Public Sub New(ByVal pMediaObject As Object)
            Me.pMediaObject = pMediaObject
        End Sub
    End Class

    Public Class _WMPOCXEvents_WarningEvent
    End Class

    Public Class _WMPOCXEvents_DisconnectEvent
    End Class

    Public Class _WMPOCXEvents_MediaChangeEvent
    End Class

    Public Class PlayerSettings
        Public volume As Integer = 50
        Public mute As Boolean = False
        Public enableErrorDialogs As Boolean = True
    End Class

    Public Class PlayerNetwork
        Public frameRate As Integer = 0
    End Class

    Public Class PlayerControls
        Private ReadOnly player As AxWindowsMediaPlayer

        Public Sub New(ByVal player As AxWindowsMediaPlayer)
            Me.player = player
        End Sub

        Public Sub [stop]()
            player.stopPlayback()
        End Sub
    End Class

    Public Class AxWindowsMediaPlayer
        Inherits Control

        Public ReadOnly settings As New PlayerSettings()
        Public ReadOnly network As New PlayerNetwork()
        Public ReadOnly Ctlcontrols As PlayerControls
        Public fullScreen As Boolean = False
        Public enableContextMenu As Boolean = True
        Public Ctlenabled As Boolean = True
        Public ParentContainer As Control

        Private urlValue As String = ""
        Private stateValue As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsUndefined
        Private statusValue As String = ""
        ' Counts opens and stops: a fetch that ends after a newer one has begun is dropped.
        Private opening As Integer = 0
        Private context As SynchronizationContext

        Public Event MediaError(ByVal sender As Object, ByVal e As _WMPOCXEvents_MediaErrorEvent)
        Public Event StatusChange(ByVal sender As Object, ByVal e As EventArgs)
        Public Event Buffering(ByVal sender As Object, ByVal e As _WMPOCXEvents_BufferingEvent)
        Public Event PlayStateChange(ByVal sender As Object, ByVal e As _WMPOCXEvents_PlayStateChangeEvent)
        Public Event Warning(ByVal sender As Object, ByVal e As _WMPOCXEvents_WarningEvent)
        Public Event Disconnect(ByVal sender As Object, ByVal e As _WMPOCXEvents_DisconnectEvent)
        Public Event MediaChange(ByVal sender As Object, ByVal e As _WMPOCXEvents_MediaChangeEvent)
        Public Event ErrorEvent(ByVal sender As Object, ByVal e As EventArgs)

        Public Sub New()
            Ctlcontrols = New PlayerControls(Me)
            BackColor = Color.Black
            ForeColor = Color.White
        End Sub

        Public ReadOnly Property playState() As WMPLib.WMPPlayState
            Get
                Return stateValue
            End Get
        End Property

        Public ReadOnly Property status() As String
            Get
                Return statusValue
            End Get
        End Property

        Public Property URL() As String
            Get
                Return urlValue
            End Get
            Set(ByVal value As String)
                urlValue = value
                Dim ticket As Integer = Interlocked.Increment(opening)
                changeState(WMPLib.WMPPlayState.wmppsTransitioning, "Connecting...")
                Dim fetch As New Thread(Sub() open(value, ticket))
                fetch.IsBackground = True
                fetch.Start()
            End Set
        End Property

        Friend Sub stopPlayback()
            Interlocked.Increment(opening)
            If stateValue <> WMPLib.WMPPlayState.wmppsStopped Then
                changeState(WMPLib.WMPPlayState.wmppsStopped, "Stopped")
            End If
        End Sub

        ' Runs on its own thread: fetches the stream and hands the result to the UI thread.
        Private Sub open(ByVal address As String, ByVal ticket As Integer)
            Dim rate As Integer = -1
            Try
                Dim request As WebRequest = WebRequest.Create(address)
                request.Timeout = 90000
                Using response As WebResponse = request.GetResponse()
                    Using reader As New StreamReader(response.GetResponseStream())
                        Dim found As Match = Regex.Match(reader.ReadToEnd(), "frameRate=(\d+)")
                        rate = If(found.Success, CInt(found.Groups(1).Value), 0)
                    End Using
                End Using
            Catch ex As Exception
                rate = -1
            End Try
            post(Sub()
                     If ticket <> opening Then Return
                     If rate < 0 Then
                         RaiseEvent MediaError(Me, New _WMPOCXEvents_MediaErrorEvent(Nothing))
                         Return
                     End If
                     network.frameRate = rate
                     changeState(WMPLib.WMPPlayState.wmppsBuffering, "Buffering 0%")
                     RaiseEvent Buffering(Me, New _WMPOCXEvents_BufferingEvent(True))
                     post(Sub()
                              If ticket = opening Then changeState(WMPLib.WMPPlayState.wmppsPlaying, "Playing")
                          End Sub)
                 End Sub)
        End Sub

        Private Sub changeState(ByVal state As WMPLib.WMPPlayState, ByVal text As String)
            stateValue = state
            statusValue = text
            Invalidate()
            post(Sub()
                     RaiseEvent StatusChange(Me, EventArgs.Empty)
                     RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(CInt(state)))
                 End Sub)
        End Sub

        ' Queues an action on the UI thread's message loop, so that it runs after the current call.
        Private Sub post(ByVal action As Action)
            If context Is Nothing Then
                context = If(SynchronizationContext.Current, New WindowsFormsSynchronizationContext())
            End If
            context.Post(Sub(o)
                             If Not IsDisposed Then action()
                         End Sub, Nothing)
        End Sub

        ' Keeps the player inside its parent's client area: Mono's layout grows a control that is
        ' anchored on four sides and overhangs a scrolling form on every layout pass.
        Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
            If Parent IsNot Nothing Then
                width = Math.Min(width, Math.Max(0, Parent.ClientSize.Width - x))
                height = Math.Min(height, Math.Max(0, Parent.ClientSize.Height - y))
            End If
            MyBase.SetBoundsCore(x, y, width, height, specified)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawString(statusValue & vbCrLf & urlValue, Font, Brushes.White, 4, 4)
        End Sub
    End Class

End Namespace
