''' <summary>
''' xUnit tests that each call Start first, then read Main's state through Run and catch a shown
''' dialog through the OnDialog callback.
''' </summary>
Public Class StartTest
    <Fact>
    Sub StartCreatesForm1AndWritesItsFiles()
        Start()
        Assert.Equal(16, Run(Function() Main.DataGridView1.RowCount))
        For Each Name In {"Language", "Config.ini", "default.dac"}
            Assert.True(File.Exists(Path.Combine(Folder, Name)), Name)
        Next
    End Sub

    <Fact>
    Sub AboutBoxShowsItsVersion()
        Start()
        Dim Version As String = Nothing
        ' The handler records the version label only for the about box, closing it and returning
        ' True; other dialogs return False.
        OnDialog = Function(Dialog)
                       If TypeOf Dialog IsNot AboutBox关于 Then Return False
                       Version = CType(Dialog, AboutBox关于).LabelVersion.Text
                       Dialog.Close()
                       Return True
                   End Function
        Run(Sub() Main.关于TCToolStripMenuItem.PerformClick())
        Assert.Equal("V 2.2.3", Version)
    End Sub
End Class
