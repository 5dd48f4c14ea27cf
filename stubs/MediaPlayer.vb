' Stand-in for the Windows Media Player ActiveX control (AxWMPLib/WMPLib), which can't be had here.
' A plain control: it keeps the URL and a play position that moves with a clock while playing.
Imports System.ComponentModel

Namespace Global.WMPLib
    Public Class Ctlcontrols
        Private ReadOnly _clock As New Stopwatch
        Private _offset As Double

        Public Property currentPosition As Double
            Get
                ' The position grows with the clock alone and has no upper limit, because no file
                ' is read; Windows Media Player instead stops at the end of the media.
                Return _offset + _clock.Elapsed.TotalSeconds
            End Get
            Set(value As Double)
                _offset = value
                If _clock.IsRunning Then _clock.Restart() Else _clock.Reset()
            End Set
        End Property

        Public ReadOnly Property currentPositionString As String
            Get
                Dim seconds As Integer = CInt(Math.Floor(currentPosition))
                Return String.Format("{0:00}:{1:00}", seconds \ 60, seconds Mod 60)
            End Get
        End Property

        Public Sub play()
            _clock.Start()
        End Sub

        Public Sub pause()
            _clock.Stop()
        End Sub

        Public Sub [stop]()
            _clock.Reset()
            _offset = 0
        End Sub
    End Class
End Namespace

Namespace Global.AxWMPLib
    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Private _url As String = ""
        Public ReadOnly Property Ctlcontrols As New WMPLib.Ctlcontrols
        Public Property uiMode As String = "full"
        Public Property stretchToFit As Boolean
        Public Property OcxState As AxHost.State

        Public Sub New()
            BackColor = Color.Black
        End Sub

        ''' <summary>Setting the URL opens the file and starts it, as the player does.</summary>
        Public Property URL As String
            Get
                Return _url
            End Get
            Set(value As String)
                _url = value
                Ctlcontrols.stop()
                If value <> "" Then Ctlcontrols.play()
                Invalidate()
            End Set
        End Property

        Public Sub close()
            Ctlcontrols.stop()
            _url = ""
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, IO.Path.GetFileName(_url) & " " & Ctlcontrols.currentPositionString, Font, ClientRectangle, Color.White)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
