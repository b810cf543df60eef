''' <summary>
''' Modal choice dialog that records whether the user picked appending or a new list, exposing that
''' choice through SpecialDialogResult alongside the standard DialogResult. Cancel never writes
''' SpecialDialogResult, so it keeps its previous value (append, the enum's zero, on a fresh
''' dialog); callers should read it only when DialogResult is OK.
''' </summary>
Public Class dlgclipappend
    Public Enum CustomDialogResult
        append
        newlist
    End Enum
    Private m_CustomResult As CustomDialogResult

    Public Property SpecialDialogResult() As CustomDialogResult
        Get
            Return m_CustomResult
        End Get
        Set(ByVal Value As CustomDialogResult)
            m_CustomResult = Value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        ' Any state other than rbappend being checked, including no option selected, falls through
        ' to newlist.
        If rbappend.Checked = True Then
            Me.SpecialDialogResult = CustomDialogResult.append
        Else
            Me.SpecialDialogResult = CustomDialogResult.newlist
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
