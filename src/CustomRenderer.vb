''' <summary>
''' Only the border step is overridden, and left empty, so nothing is drawn there; all other
''' painting falls through to ToolStripSystemRenderer unchanged.
''' </summary>
Public Class CustomRenderer
    Inherits ToolStripSystemRenderer
    ' Fore lack of a better place to put this, here is the reason why.
    ' The ToolStrip (Right-click menu) has a 1px border around the whole thing.
    ' By default, the border is the same colour as the background, however I've changed the colour.
    ' As the colours don't match, the highlight bar doesn't overlap the ToolStrip and thus there's a 1px black border around the highlight bar too.
    ' I've decided I want that to be gone, but I don't want the ToolStrip to have no border.
    ' Therefore, I've borked the rendering of the border.
    Protected Overrides Sub OnRenderToolStripBorder(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
    End Sub
End Class
