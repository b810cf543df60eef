''' <summary>
''' Confirmation dialog whose OK button tries to open a fixed web address in the default browser
''' and, if launching fails, shows that address in a message box instead.
''' </summary>
Public Class dlgdx

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Set before the launch attempt, so the caller still sees OK even when the browser could
        ' not be opened.
        Me.DialogResult = DialogResult.OK
        Try
            System.Diagnostics.Process.Start("https://shopper.mycommerce.com/checkout/cart/add/PRODUCT-ID")
        Catch ex As Exception
            MsgBox("Could not open your Web browser. To visit the site please go to ""https://shopper.mycommerce.com/checkout/cart/add/PRODUCT-ID.""", MsgBoxStyle.Exclamation, "Error")
        End Try
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
