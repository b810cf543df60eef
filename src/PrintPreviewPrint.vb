''' <summary>
''' Mono's print preview toolbar only logs a line for its Print button. This hands that button on to
''' the document, which then prints to the default printer as the preview's Print does on Windows
''' (where the preview has no ToolBar, so nothing is added).
''' </summary>
Friend Module PrintPreviewPrint
    Friend Sub HandOnPrintButton(ByVal dlg As PrintPreviewDialog)
        For Each c As Control In dlg.Controls
            If TypeOf c Is ToolBar Then
                RemoveHandler CType(c, ToolBar).ButtonClick, AddressOf PrintButtonClick
                AddHandler CType(c, ToolBar).ButtonClick, AddressOf PrintButtonClick
            End If
        Next
    End Sub

    Private Sub PrintButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs)
        Dim bar As ToolBar = CType(sender, ToolBar)
        If e.Button Is bar.Buttons(0) Then
            Dim doc As Printing.PrintDocument = CType(bar.Parent, PrintPreviewDialog).Document
            doc.PrintController = New Printing.StandardPrintController
            doc.Print()
        End If
    End Sub
End Module
