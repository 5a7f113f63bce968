' Stand-in for the Windows Media Player ActiveX control (AxWMPLib.AxWindowsMediaPlayer), which
' cannot run here. It keeps the file it is given, raises the player's play-state numbers
' (3 playing, 2 paused, 1 stopped) and paints the file's name; it decodes no video.
Namespace AxWMPLib
    Public Delegate Sub _WMPOCXEvents_PlayStateChangeEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_PlayStateChangeEvent)

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private P_URL As String = ""
        Public Event PlayStateChange As _WMPOCXEvents_PlayStateChangeEventHandler
        Public Property uiMode As String = "FULL"
        Public Property OcxState As AxHost.State
        Public ReadOnly Property Ctlcontrols As PlayerControls

        Public Sub New()
            Ctlcontrols = New PlayerControls(Me)
            Me.BackColor = Color.Black
            Me.ForeColor = Color.White
        End Sub

        Public Property URL As String
            Get
                Return P_URL
            End Get
            Set(ByVal value As String)
                ' This stub only stores the path and repaints; the real control opens the media
                ' and, since autoStart defaults to true, starts playing it.
                P_URL = If(value, "")
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' These are empty here; in the real control this AxHost pair creates the ActiveX control
        ''' and applies OcxState.
        ''' </summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' The stub paints only the file name, whereas the real control renders the video.
            TextRenderer.DrawText(e.Graphics, IO.Path.GetFileName(P_URL), Me.Font, Me.ClientRectangle, Me.ForeColor)
        End Sub

        Private Sub SetPlayState(ByVal newState As Integer)
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(newState))
        End Sub

        Public Class PlayerControls
            Private ReadOnly P_Player As AxWindowsMediaPlayer

            Friend Sub New(ByVal player As AxWindowsMediaPlayer)
                P_Player = player
            End Sub

            Public Sub play()
                ' The stub raises the state at once, on the caller's thread, with no media behind
                ' it; the real control reports states as the media opens and plays, including
                ' intermediate ones.
                P_Player.SetPlayState(3)
            End Sub

            Public Sub pause()
                P_Player.SetPlayState(2)
            End Sub

            Public Sub [stop]()
                P_Player.SetPlayState(1)
            End Sub
        End Class
    End Class
End Namespace
