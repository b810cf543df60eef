''' <summary>
''' Modal prompt asking whether to append to the current list or start a new one. OK stores the
''' radio choice in SpecialDialogResult and closes with DialogResult.OK. Cancel closes without
''' touching it, so callers should read SpecialDialogResult only after an OK result.
''' </summary>
Public Class dlgfileappend

    Private m_CustomResult As CustomDialogResult
    Public Enum CustomDialogResult
        append = 0
        newlist = 1
    End Enum

    Public Property SpecialDialogResult() As CustomDialogResult

        Get
            Return Me.m_CustomResult
        End Get

        Set(ByVal Value As CustomDialogResult)
            Me.m_CustomResult = Value
        End Set

    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        If rbappend.Checked = True Then
            SpecialDialogResult = CustomDialogResult.append
        Else
            SpecialDialogResult = CustomDialogResult.newlist
        End If

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
