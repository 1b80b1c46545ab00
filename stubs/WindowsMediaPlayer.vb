' Stand-in for the Windows Media Player ActiveX control (AxWMPLib / WMPLib interop): it keeps the
' player's URL and play state and raises PlayStateChange, but decodes no media; it paints only its
' background and the name of the loaded file. A WAV file's duration is read from its header, and the
' position follows the clock while the player is Playing.

Namespace WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsReady = 10
    End Enum

    Public Class WMPSettings
        Public Property volume As Integer = 50
        Public Property mute As Boolean
    End Class

    Public Class WMPMedia
        Private ReadOnly _player As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(player As AxWMPLib.AxWindowsMediaPlayer)
            _player = player
        End Sub

        ' No tags are read: "Title" is the file name without extension, anything else is "".
        Public Function getItemInfo(name As String) As String
            If String.Equals(name, "Title", StringComparison.OrdinalIgnoreCase) AndAlso _player.URL <> "" Then
                Return IO.Path.GetFileNameWithoutExtension(_player.URL)
            End If
            Return ""
        End Function

        ' A WAV file's length in seconds from its header: the data chunk's size over the byte rate of
        ' its fmt chunk. Any other file, or one that can't be read, gives 0.
        Public ReadOnly Property duration As Double
            Get
                Try
                    Using r As New IO.BinaryReader(IO.File.OpenRead(_player.URL))
                        If Not Text.Encoding.ASCII.GetString(r.ReadBytes(12)) Like "RIFF????WAVE" Then Return 0
                        Dim byteRate As Integer = 0
                        Do
                            Dim id As String = Text.Encoding.ASCII.GetString(r.ReadBytes(4))
                            Dim size As Integer = r.ReadInt32()
                            If id = "data" Then Return If(byteRate > 0, size / byteRate, 0)
                            If id = "fmt " Then
                                r.ReadBytes(8)
                                byteRate = r.ReadInt32()
                                size -= 12
                            End If
                            ' chunks are padded to an even size
                            r.BaseStream.Seek(size + (size And 1), IO.SeekOrigin.Current)
                        Loop
                    End Using
                Catch
                    Return 0
                End Try
            End Get
        End Property
    End Class

    Public Class WMPPlaylist
        Private ReadOnly _player As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(player As AxWMPLib.AxWindowsMediaPlayer)
            _player = player
        End Sub

        ' Removes the loaded media from the player.
        Public Sub clear()
            _player.URL = ""
        End Sub
    End Class

    Public Class WMPControls
        Private ReadOnly _player As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(player As AxWMPLib.AxWindowsMediaPlayer)
            _player = player
        End Sub

        ' Seconds from the start: the position set last, plus the time spent Playing since then.
        Private ReadOnly _clock As New Diagnostics.Stopwatch()
        Private _from As Double

        Public Property currentPosition As Double
            Get
                Return _from + _clock.Elapsed.TotalSeconds
            End Get
            Set(value As Double)
                _from = value
                If _clock.IsRunning Then _clock.Restart() Else _clock.Reset()
            End Set
        End Property

        ' The clock runs while the player is Playing and holds the position in any other state.
        Friend Sub Follow(state As WMPPlayState)
            If state = WMPPlayState.wmppsPlaying Then _clock.Start() Else _clock.Stop()
        End Sub

        Public Sub play()
            If _player.URL <> "" Then _player.SetState(WMPPlayState.wmppsPlaying)
        End Sub

        Public Sub pause()
            If _player.URL <> "" Then _player.SetState(WMPPlayState.wmppsPaused)
        End Sub

        Public Sub [stop]()
            If _player.URL <> "" Then _player.SetState(WMPPlayState.wmppsStopped)
            currentPosition = 0
        End Sub
    End Class

End Namespace

Namespace AxWMPLib

    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer

        Public Sub New(newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ComponentModel.ISupportInitialize

        Private _url As String = ""
        Private _state As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsUndefined
        Public ReadOnly settings As New WMPLib.WMPSettings()
        Public ReadOnly currentMedia As WMPLib.WMPMedia
        Public ReadOnly currentPlaylist As WMPLib.WMPPlaylist
        Public ReadOnly Ctlcontrols As WMPLib.WMPControls

        Public Event PlayStateChange(sender As Object, e As _WMPOCXEvents_PlayStateChangeEvent)

        Public Sub New()
            currentMedia = New WMPLib.WMPMedia(Me)
            currentPlaylist = New WMPLib.WMPPlaylist(Me)
            Ctlcontrols = New WMPLib.WMPControls(Me)
            BackColor = Color.Black : ForeColor = Color.White
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property OcxState As AxHost.State
        Public Property Ctlenabled As Boolean = True

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                Return _state
            End Get
        End Property

        ' Loading a file leaves the player Ready (nothing starts on its own); "" unloads it.
        Public Property URL As String
            Get
                Return _url
            End Get
            Set(value As String)
                _url = If(value, "")
                SetState(If(_url = "", WMPLib.WMPPlayState.wmppsUndefined, WMPLib.WMPPlayState.wmppsReady))
                Ctlcontrols.currentPosition = 0
                Invalidate()
            End Set
        End Property

        ' Stops playback; a loaded file stays loaded and ready to be played again.
        Public Sub close()
            SetState(If(_url = "", WMPLib.WMPPlayState.wmppsUndefined, WMPLib.WMPPlayState.wmppsReady))
            Ctlcontrols.currentPosition = 0
        End Sub

        Friend Sub SetState(state As WMPLib.WMPPlayState)
            If state = _state Then Return
            _state = state
            Ctlcontrols.Follow(state)
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(CInt(state)))
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _url = "" Then Return
            TextRenderer.DrawText(e.Graphics, IO.Path.GetFileName(_url), Font, ClientRectangle, ForeColor,
                TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
