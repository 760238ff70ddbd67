''' <summary>
''' Drives the main form through its menu and toolbar items with PerformClick and checks what a user
''' would see: the title, the highlighted tool, the toolbar's display style, and which files are
''' written when saving, loading and starting a new project. Each test builds its window with
''' MainWindow(). The file dialog, message and form hooks are registered before the click that
''' raises them, so they answer in place of a user.
''' </summary>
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
            ' Only the clicked button carries the highlight colour (153, 204, 255), and every
            ' other toolbar button must not have it.
            Assert.Equal(button Is main.tsbToolbarCombo, button.BackColor = Color.FromArgb(153, 204, 255))
        Next
        Mouse(main.wbControls, "Down", 20, 20)
        ' Placed elements sit in a 1-based collection, so on an empty board index 1 is the element
        ' just placed with the combo tool.
        Assert.Equal(MasterControl.ControlType.Combo, main.wbControls.WorkBoardControls(1).Type)

        ' The switch toggles: one click shows images only, and a second click brings the text
        ' back.
        main.tsSwitchToolbar.PerformClick()
        Assert.All(buttons, Sub(b) Assert.Equal(ToolStripItemDisplayStyle.Image, b.DisplayStyle))
        main.tsSwitchToolbar.PerformClick()
        Assert.All(buttons, Sub(b) Assert.Equal(ToolStripItemDisplayStyle.ImageAndText, b.DisplayStyle))
    End Sub

    <Fact>
    Sub RejectedFileAndNewProjectLeaveSavedProjectFileAlone()
        Dim main As frmMain = MainWindow()
        ' A GUID in the folder name keeps separate runs from sharing files.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "renridex-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim saved As String = IO.Path.Combine(folder, "Etikett.bgc"), notes As String = IO.Path.Combine(folder, "Notizen.bgc")
        ' The file holds plain text that is not a project, so loading it has to fail.
        IO.File.WriteAllText(notes, "Notizen, keine Projektdatei")
        _currentTool = MasterControl.ControlType.Label
        Mouse(main.wbControls, "Down", 40, 40)
        WhenFileDialogShown(saved)
        main.mnuFileSaveAs.PerformClick()
        ' The saved content is kept to prove that later saves never write different content into
        ' this file.
        Dim project As String = IO.File.ReadAllText(saved)

        ' A file that fails its check is refused and does not become the project's file.
        Dim message As String = Nothing
        WhenFileDialogShown(notes)
        WhenMessageShown(Sub(title) message = title)
        main.mnuFileLoad.PerformClick()
        Assert.Equal("Fehler", message)
        ' After the refused load, Save still goes to Etikett.bgc, and the notes file keeps its
        ' text.
        main.mnuFileSave.PerformClick()
        Assert.Equal("Notizen, keine Projektdatei", IO.File.ReadAllText(notes))
        Assert.Equal(project, IO.File.ReadAllText(saved))

        ' A new project has no file yet, so saving it asks for one.
        main.mnuFileNewStandard.PerformClick()
        _currentTool = MasterControl.ControlType.Button
        Mouse(main.wbControls, "Down", 40, 100)
        Dim asked As Boolean = False
        WhenShown(Function(f) f.GetType().Name = "DialogForm", Sub(f)
                                                                 asked = True
                                                                 ' Cancelling the file dialog means nothing is
                                                                 ' written, so Etikett.bgc keeps the first project.
                                                                 f.CancelButton.PerformClick()
                                                             End Sub)
        main.mnuFileSave.PerformClick()
        Assert.True(asked)
        Assert.Equal(project, IO.File.ReadAllText(saved))
    End Sub

    <Fact>
    Sub ExitItemClosesMainWindow()
        Dim main As frmMain = MainWindow()
        main.mnuFileExit.PerformClick()
        ' Exit disposes the form rather than only hiding it.
        Assert.True(main.IsDisposed)
    End Sub

End Class
