Public Class MainWindowTests

    <Fact>
    Sub OpensWithVersionInTitle()
        Dim main As frmMain = MainWindow()
        Assert.Equal("RenriDex - Version 2.0.0", main.Text)
        Assert.Equal("Unbenanntes Projekt [Code]", main.tbpCode.Text)
    End Sub

    <Fact>
    Sub ChosenToolAloneIsHighlightedAndPlacedAndToolbarCollapses()
        Dim main As frmMain = MainWindow()
        Dim buttons As New List(Of ToolStripButton)(main.tsToolbar.Items.OfType(Of ToolStripButton)())
        main.tsbToolbarCombo.PerformClick()
        For Each button As ToolStripButton In buttons
            Assert.Equal(button Is main.tsbToolbarCombo, button.BackColor = Color.FromArgb(153, 204, 255))
        Next
        Mouse(main.wbControls, "Down", 20, 20)
        Assert.Equal(MasterControl.ControlType.Combo, main.wbControls.WorkBoardControls(1).Type)

        main.tsSwitchToolbar.PerformClick()
        Assert.All(buttons, Sub(b) Assert.Equal(ToolStripItemDisplayStyle.Image, b.DisplayStyle))
        main.tsSwitchToolbar.PerformClick()
        Assert.All(buttons, Sub(b) Assert.Equal(ToolStripItemDisplayStyle.ImageAndText, b.DisplayStyle))
    End Sub

    <Fact>
    Sub ExitItemClosesMainWindow()
        Dim main As frmMain = MainWindow()
        main.mnuFileExit.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub

End Class
