Public Class MainWindowTests

    <Fact>
    Sub OpensWithVersionInTitle()
        Dim main As frmMain = MainWindow()
        Assert.Equal("RenriDex - Version 2.0.0", main.Text)
        Assert.Equal("Unbenanntes Projekt [Code]", main.tbpCode.Text)
    End Sub

End Class
