''' <summary>
''' Checks the dialogs end to end through the main window. Each test registers its answer with
''' WhenShown before the click that shows the dialog, as WhenShown requires. It then asserts on the
''' board's elements, the property list's rows, the generated code or the save text. The project
''' test also runs a save and load round trip on the module's project fields. The table tests hold
''' frmTable to exactly Cols titles.
''' </summary>
Public Class DialogTests

    <Fact>
    Sub ProjectPropertiesReachTabsCodeAndSaveFile()
        Dim main As frmMain = MainWindow()
        ' Accepting stores the three texts in the module's project fields and calls
        ' frmMain._refreshTabNames before closing.
        WhenShown(Of frmProject)(Sub(f)
                                     f.txtName.Text = "Adressbuch"
                                     f.txtAuthor.Text = "Kim"
                                     f.txtVersion.Text = "1.5"
                                     f.cmdAccept.PerformClick()
                                 End Sub)
        main.mnuProjectSettings.PerformClick()

        ' Both tab captions change at once; the code tab adds its suffix to the name.
        Assert.Equal("Adressbuch", main.tbpProject.Text)
        Assert.Equal("Adressbuch [Code]", main.tbpCode.Text)
        ' The code header takes the author from the module field, and its line ends in vbLf.
        main.cbCode.GenerateCode(main.wbControls.WorkBoardControls)
        Assert.Contains(" *  Autor: Kim" & vbLf, main.cbCode.rtfCode.Text)

        ' The round trip checks that the save text carries all three project values, and that
        ' loading restores both the module fields and the tab caption.
        Dim saved As String = main.GenerateSaveCode()
        ResetProject()
        main.LoadCode(saved)
        Assert.Equal({"Adressbuch", "Kim", "1.5"}, {_project_name, _project_author, _project_version})
        Assert.Equal("Adressbuch", main.tbpProject.Text)

        ' The dialog opens again with the values now in force.
        _project_author = "Lou"
        ' frmProject_Load copies the module fields into the boxes, so an author set directly here
        ' must show in the reopened dialog.
        Dim shown As String = Nothing
        WhenShown(Of frmProject)(Sub(f)
                                     shown = f.txtAuthor.Text
                                     f.cmdAccept.PerformClick()
                                 End Sub)
        main.mnuProjectSettings.PerformClick()
        Assert.Equal("Lou", shown)
    End Sub

    <Fact>
    Sub TableTitlesFromDialogReachBoardAndCode()
        Dim main As frmMain = MainWindow()
        ' _newControl gives a new table Value "A" and Cols 3, so the first element on the empty
        ' board is hatTabelle1 with three titles.
        _currentTool = MasterControl.ControlType.Table
        Mouse(main.wbControls, "Down", 20, 20)
        Dim table As MasterControl = main.wbControls.WorkBoardControls(1)

        Dim shown() As String = Nothing
        WhenShown(Of frmTable)(Sub(f)
                                   shown = f.txtTitles.Lines
                                   f.txtTitles.Lines = {"Name", "Alter", "Ort"}
                                   f.cmdAccept.PerformClick()
                               End Sub)
        ' cmdBrowse_Click is private and is reached by reflection; it shows the dialog that the
        ' WhenShown above answers.
        Invoke(main.proList, GetType(PropertyList), "cmdBrowse_Click", Nothing, EventArgs.Empty)

        ' The dialog splits Value on vbCrLf, so the three titles that Cols 3 gives arrive as the
        ' lines A, B and C.
        Assert.Equal({"A", "B", "C"}, shown)
        Assert.Equal("Name" & vbCrLf & "Alter" & vbCrLf & "Ort", table.Value)
        Assert.Equal("Name", RowText(main.proList, "Spaltentitel"))
        main.cbCode.GenerateCode(main.wbControls.WorkBoardControls)
        ' The generated calls number the columns from 1, in the order of the lines in Value.
        Assert.Contains("hatTabelle1.setzeSpaltentitelAn(""Name"", 1);", main.cbCode.rtfCode.Text)
        Assert.Contains("hatTabelle1.setzeSpaltentitelAn(""Alter"", 2);", main.cbCode.rtfCode.Text)
        Assert.Contains("hatTabelle1.setzeSpaltentitelAn(""Ort"", 3);", main.cbCode.rtfCode.Text)
    End Sub

    <Fact>
    Sub FontDialogSetsChosenFontAndKeepsOneItDoesNotList()
        Dim main As frmMain = MainWindow()
        _currentTool = MasterControl.ControlType.Text
        Mouse(main.wbControls, "Down", 20, 20)
        ' A font that an older file brings, which neither list holds.
        Dim field As MasterControl = main.wbControls.WorkBoardControls(1)
        ' Accepting with no choice made must leave this font as it is, which the row's "13pt,
        ' Courier" shows.
        field.FontName = "Courier"
        field.FontSize = 13
        WhenShown(Of frmFont)(Sub(f) f.cmdAccept.PerformClick())
        Invoke(main.proList, GetType(PropertyList), "cmdBrowse_Click", Nothing, EventArgs.Empty)
        Assert.Equal("13pt, Courier", RowText(main.proList, "Schriftart"))

        WhenShown(Of frmFont)(Sub(f)
                                  ' Bold does not appear in the row text; it is only seen as
                                  ' FontMode 1.
                                  f.lstFont.SelectedItem = "Arial"
                                  f.lstFontSize.SelectedItem = "16"
                                  f.chkBold.Checked = True
                                  f.cmdAccept.PerformClick()
                              End Sub)
        Invoke(main.proList, GetType(PropertyList), "cmdBrowse_Click", Nothing, EventArgs.Empty)
        Assert.Equal("16pt, Arial", RowText(main.proList, "Schriftart"))
        Assert.Equal(1, field.FontMode)
    End Sub

    <Fact>
    Sub SoundFileChosenInDialogIsKept()
        Dim main As frmMain = MainWindow()
        ' Only the path matters here: the test checks that the element's Value ends up holding it.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "renridex-ton.wav")
        IO.File.WriteAllBytes(file, New Byte(2047) {})
        _currentTool = MasterControl.ControlType.Sound
        Mouse(main.wbControls, "Down", 20, 20)
        ' Inside the frmFile answer, the file dialog's answer is registered before cmdBrowse opens
        ' that dialog; cmdAccept then closes frmFile.
        WhenShown(Of frmFile)(Sub(f)
                                  WhenFileDialogShown(file)
                                  f.cmdBrowse.PerformClick()
                                  f.cmdAccept.PerformClick()
                              End Sub)
        Invoke(main.proList, GetType(PropertyList), "cmdBrowse_Click", Nothing, EventArgs.Empty)
        Assert.Equal(file, main.wbControls.WorkBoardControls(1).Value)
    End Sub

    <Theory>
    <InlineData("Name|Alter|Ort|Extra", "Name|Alter|Ort")>
    <InlineData("Name", "Name|B|C")>
    Sub TableDialogKeepsExactlyColsTitles(ByVal entered As String, ByVal kept As String)
        ' Built without a board: Value "A" followed by Cols 3 gives three titles, as on a new
        ' table.
        Dim table As New MasterControl With {.Value = "A"}
        table.Cols = 3
        Dim dialog As New frmTable
        dialog.SetMasterControl(table)
        WhenShown(Of frmTable)(Sub(f)
                                   f.txtTitles.Lines = Split(entered, "|")
                                   f.cmdAccept.PerformClick()
                               End Sub)
        ' With Cols 3, ReDim Preserve cuts four lines to indexes 0 to 2, so "Extra" is lost. A
        ' single line "Name" grows to three entries with Nothing at 1 and 2, and those become
        ' Chr(66) "B" and Chr(67) "C".
        dialog.ShowDialog()
        Assert.Equal(Replace(kept, "|", vbCrLf), table.Value)
    End Sub

End Class
