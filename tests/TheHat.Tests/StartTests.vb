Public Class StartTests
    <Fact>
    Public Sub LoadBringsBackTheLastUnsavedList()
        Ui.Run(Sub()
                   Dim m = NewMain(Sub()
                                       My.Settings.autoloadlist = True
                                       My.Settings.lastlist = New Specialized.StringCollection From {"Cy", "Ann", "Bo"}
                                   End Sub)
                   Assert.Equal({"Cy", "Ann", "Bo"}, Names(m))
                   Assert.Equal("3 items", m.Panel2.Text)
               End Sub)
    End Sub

    Public Shared Function Names(m As frmMain) As String()
        Return m.lvnames.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()
    End Function
End Class
