' Stand-in for the Windows Media Player ActiveX control, which can't be had here. It keeps the
' URL, the loop mode and whether it is playing, and plays nothing. Only what frmHat calls is here.
Imports System.Windows.Forms

Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As AxHost.State
        Public Property URL As String = ""
        Public ReadOnly Property settings As New PlayerSettings
        Public ReadOnly Property Ctlcontrols As New PlayerControls

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PlayerSettings
        Public Property Looping As Boolean

        Public Sub setMode(mode As String, value As Boolean)
            If String.Equals(mode, "loop", StringComparison.OrdinalIgnoreCase) Then Looping = value
        End Sub
    End Class

    Public Class PlayerControls
        Public Property Playing As Boolean

        Public Sub play()
            Playing = True
        End Sub

        Public Sub [stop]()
            Playing = False
        End Sub
    End Class
End Namespace
