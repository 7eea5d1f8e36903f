' Stand-in for the Windows Media Player ActiveX control (AxWMPLib), which can't be had here. It
' decodes no video: it keeps the URL, the position and the play state, advances the position with
' the clock while playing, and paints the file name, position and state as text; a click on it plays
' or pauses.
Imports System.ComponentModel

Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State
        Public ReadOnly Property settings As New PlayerSettings
        Public ReadOnly Property Ctlcontrols As PlayerControls

        Private _URL As String = ""
        Public Property URL As String
            Get
                Return _URL
            End Get
            Set(value As String)
                _URL = value
                Ctlcontrols.currentPosition = 0
                If settings.autoStart Then Ctlcontrols.play() Else Ctlcontrols.pause()
            End Set
        End Property

        Public Sub New()
            Ctlcontrols = New PlayerControls(Me)
            DoubleBuffered = True
            BackColor = Color.Black
            ForeColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' A click plays or pauses, as the player's own button does, so a start can be picked for Set.
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If _URL = "" Then Return
            If Ctlcontrols.playing Then Ctlcontrols.pause() Else Ctlcontrols.play()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim state = If(_URL = "", "no movie", If(Ctlcontrols.playing, "playing", "paused"))
            Dim text = IO.Path.GetFileName(_URL) & vbCrLf & Ctlcontrols.currentPosition.ToString("0.00") & " s" & vbCrLf & state
            Using brush As New SolidBrush(ForeColor)
                e.Graphics.DrawString(text, Font, brush, 8, 8)
            End Using
        End Sub
    End Class

    Public Class PlayerSettings
        Public Property autoStart As Boolean = True
    End Class

    Public Class PlayerControls
        Private ReadOnly owner As Control
        Private ReadOnly clock As New Stopwatch
        Private ReadOnly repaint As New Timer With {.Interval = 100}
        Private startPosition As Double

        Friend Sub New(pOwner As Control)
            owner = pOwner
            AddHandler repaint.Tick, Sub() owner.Invalidate()
        End Sub

        Friend ReadOnly Property playing As Boolean
            Get
                Return clock.IsRunning
            End Get
        End Property

        Public Property currentPosition As Double
            Get
                Return startPosition + clock.Elapsed.TotalSeconds
            End Get
            Set(value As Double)
                startPosition = value
                If clock.IsRunning Then clock.Restart() Else clock.Reset()
                owner.Invalidate()
            End Set
        End Property

        Public Sub play()
            clock.Start()
            repaint.Start()
        End Sub

        Public Sub pause()
            startPosition = currentPosition
            clock.Reset()
            repaint.Stop()
            owner.Invalidate()
        End Sub
    End Class

End Namespace
