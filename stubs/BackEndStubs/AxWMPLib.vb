' Stand-in for the Windows Media Player ActiveX control (AxWMPLib), which can't be had here. It
' plays no sound: setting URL reports the play states 3 (Playing) and then 8 (MediaEnded).
Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Private urlValue As String

        Public Event PlayStateChange(ByVal sender As Object, ByVal e As _WMPOCXEvents_PlayStateChangeEvent)
        Public Event StatusChange As EventHandler

        Public Property OcxState As AxHost.State

        Public Property URL() As String
            Get
                Return urlValue
            End Get
            Set(ByVal value As String)
                urlValue = value
                RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(3))
                RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(8))
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer

        Public Sub New(ByVal newState As Integer)
            Me.newState = newState
        End Sub
    End Class

End Namespace
