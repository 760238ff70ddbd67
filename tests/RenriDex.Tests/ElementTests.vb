''' <summary>
''' Checks single elements through the main window. Each test picks a tool through _currentTool and
''' presses on the empty board, so the board places and selects a new element there. It then edits
''' that element's rows by their captions with EditRow. It asserts on the element's fields, the row
''' texts, the generated Java code or a save and load round trip. Elements are read back by their
''' 1-based place in WorkBoardControls, which follows the order of placing.
''' </summary>
Public Class ElementTests

    <Fact>
    Sub SavedTableAndSliderLoadBackAsSaved()
        Dim main As frmMain = MainWindow()
        _currentTool = MasterControl.ControlType.Table
        ' Each press selects the element it places, so the rows edited after it belong to that
        ' element until the next press.
        Mouse(main.wbControls, "Down", 20, 20)
        ' Four columns give the titles A to D, which are checked after the reload.
        EditRow(main.proList, "Spalten", "4")
        _currentTool = MasterControl.ControlType.Slider
        Mouse(main.wbControls, "Down", 20, 250)
        EditRow(main.proList, "Maximum", "200")
        EditRow(main.proList, "Minimum", "150")
        EditRow(main.proList, "Wert", "170")

        Dim saved As String = main.GenerateSaveCode()
        ' The new-project menu empties the board first, so the elements read after LoadCode come
        ' only from the save text.
        main.mnuFileNewStandard.PerformClick()
        main.LoadCode(saved)

        Dim table As MasterControl = main.wbControls.WorkBoardControls(1)
        Dim slider As MasterControl = main.wbControls.WorkBoardControls(2)
        Assert.Equal("A" & vbCrLf & "B" & vbCrLf & "C" & vbCrLf & "D", table.Value)
        Assert.Equal({150, 200, 170}, {slider.Min, slider.Max, CInt(slider.Value)})
        ' The slider is placed at 20,250 at its default size of 150 by 30. RealRect is one pixel
        ' smaller each way, 149 by 29, so loading must keep RealRect in step with Rect.
        Assert.Equal(New Rectangle(20, 250, 149, 29), slider.RealRect)
        ' Saving the loaded project gives the same text again, so no field changes on the way
        ' through.
        Assert.Equal(saved, main.GenerateSaveCode())
    End Sub

    <Fact>
    Sub EntriesTypedAsLinesStayEntries()
        Dim main As frmMain = MainWindow()
        Dim list As PropertyList = main.proList
        _currentTool = MasterControl.ControlType.Combo
        Mouse(main.wbControls, "Down", 20, 20)
        ' Typed lines as Mono's box separates them.
        OpenRow(list, "Einträge")
        list.txtMultiline.Text = "Rot" & vbLf & "Gruen" & vbLf & "Blau"
        ' KeyUp with Enter commits the editor's text; the row then counts the three entries.
        Invoke(list, GetType(PropertyList), "txtMultiline_KeyUp", list.txtMultiline, New KeyEventArgs(Keys.Enter))
        Assert.Equal("3 Einträge", RowText(list, "Einträge"))
        main.cbCode.GenerateCode(main.wbControls.WorkBoardControls)
        ' Each entry becomes one haengeAn call, and every call after the first is indented by
        ' eight spaces.
        Assert.Contains("hatAuswahl1.haengeAn(""Rot"");" & vbLf & "        hatAuswahl1.haengeAn(""Gruen"");" & vbLf & "        hatAuswahl1.haengeAn(""Blau"");", main.cbCode.rtfCode.Text)

        Dim saved As String = main.GenerateSaveCode()
        main.mnuFileNewStandard.PerformClick()
        main.LoadCode(saved)
        ' After the reload, Value holds the entries joined by vbCrLf.
        Assert.Equal("Rot" & vbCrLf & "Gruen" & vbCrLf & "Blau", main.wbControls.WorkBoardControls(1).Value)
        ' 25,25 lies inside the combo at 20,20, so the press selects it instead of placing a new
        ' one. The editor is emptied first, so the lines checked can only come from opening the
        ' row.
        Mouse(main.wbControls, "Down", 25, 25)
        list.txtMultiline.Text = ""
        OpenRow(list, "Einträge")
        Assert.Equal({"Rot", "Gruen", "Blau"}, list.txtMultiline.Lines)
    End Sub

    ''' <summary>
    ''' 0 columns become 1, with title A; 30 become 26, ending in Z; 2 stays 2, ending in B.
    ''' </summary>
    <Theory>
    <InlineData(0, 1, "A")>
    <InlineData(30, 26, "Z")>
    <InlineData(2, 2, "B")>
    Sub ColumnsKeepToOneToTwentySix(ByVal entered As Integer, ByVal cols As Integer, ByVal lastTitle As String)
        Dim main As frmMain = MainWindow()
        _currentTool = MasterControl.ControlType.Table
        Mouse(main.wbControls, "Down", 20, 20)
        EditRow(main.proList, "Spalten", entered)

        Dim table As MasterControl = main.wbControls.WorkBoardControls(1)
        ' Value must hold exactly Cols lines, the last being Chr(64 + Cols), for example Chr(90)
        ' "Z" for 26.
        Dim titles() As String = Split(table.Value, vbCrLf)
        Assert.Equal(cols, table.Cols)
        Assert.Equal(cols, titles.Length)
        Assert.Equal(lastTitle, titles(cols - 1))
    End Sub

    <Fact>
    Sub ContentAndPasswordCharRowsReachElement()
        Dim main As frmMain = MainWindow()
        _currentTool = MasterControl.ControlType.RowArea
        Mouse(main.wbControls, "Down", 20, 20)
        EditRow(main.proList, "Inhalt", "Hallo")
        Assert.Equal("Hallo", main.wbControls.WorkBoardControls(1).Value)
        Assert.Equal("Hallo", RowText(main.proList, "Inhalt"))

        _currentTool = MasterControl.ControlType.Password
        Mouse(main.wbControls, "Down", 20, 200)
        EditRow(main.proList, "Ersatzzeichen", "#")
        Assert.Equal("#"c, main.wbControls.WorkBoardControls(2).PassChar)
        main.cbCode.GenerateCode(main.wbControls.WorkBoardControls)
        ' The constructor gets the position, the size of 120 by 22, and the replacement character
        ' as a Java char literal.
        Assert.Contains("new Kennwortfeld(20, 200, 120, 22, '#');", main.cbCode.rtfCode.Text)

        ' An emptied row leaves no character: the code carries it as an escape and goes on, and the
        ' saved project still loads field by field.
        EditRow(main.proList, "Ersatzzeichen", "")
        main.cbCode.GenerateCode(main.wbControls.WorkBoardControls)
        ' With the row emptied, the character is written as the escape \0.
        Assert.Contains("new Kennwortfeld(20, 200, 120, 22, '\0');", main.cbCode.rtfCode.Text)
        ' The generated text still ends with the class's closing brace.
        Assert.EndsWith("}", main.cbCode.rtfCode.Text)
        main.LoadCode(main.GenerateSaveCode())
        Dim loaded As MasterControl = main.wbControls.WorkBoardControls(2)
        Assert.Equal(vbNullChar, loaded.PassChar.ToString())
        ' Max 100 and Rows 5 are the defaults from _newControl; finding them after the reload
        ' shows that the fields after PassChar were read in their places.
        Assert.Equal({100, 5}, {loaded.Max, loaded.Rows})
    End Sub

    <Fact>
    Sub QuotesBackslashesAndLinesStayInsideJavaStrings()
        Dim main As frmMain = MainWindow()
        _currentTool = MasterControl.ControlType.Label
        Mouse(main.wbControls, "Down", 20, 20)
        EditRow(main.proList, "Beschriftung", "Sag ""Hallo"" C:\Daten")
        _currentTool = MasterControl.ControlType.CharArea
        Mouse(main.wbControls, "Down", 20, 100)
        EditRow(main.proList, "Inhalt", "Zeile eins" & vbCrLf & "Zeile zwei")
        main.cbCode.GenerateCode(main.wbControls.WorkBoardControls)
        ' The quote is escaped as \" and the backslash as \\; the doubled quotes are only the VB
        ' source's way of writing one.
        Assert.Contains("new Etikett(20, 20, 100, 20, ""Sag \""Hallo\"" C:\\Daten"");", main.cbCode.rtfCode.Text)
        ' A vbCrLf line break becomes a single \n inside the Java string.
        Assert.Contains("new Zeichenbereich(20, 100, 150, 80, ""Zeile eins\nZeile zwei"");", main.cbCode.rtfCode.Text)
    End Sub

    <Fact>
    Sub SliderAndProgressWithMaximumZeroStillDraw()
        Dim main As frmMain = MainWindow()
        For Each tool As MasterControl.ControlType In {MasterControl.ControlType.Slider, MasterControl.ControlType.Progress}
            _currentTool = tool
            ' Tool minus Slider is 0 for the slider and 1 for the progress bar, giving x 20 and
            ' 220. The slider is 150 wide and ends at 170, so the second press falls on empty
            ' board.
            Mouse(main.wbControls, "Down", 20 + (tool - MasterControl.ControlType.Slider) * 200, 20)
            ' Wert is set to 50 while Maximum is still 100, and Maximum then drops to 0 below it;
            ' the rows must show both 0 and 50.
            EditRow(main.proList, "Wert", "50")
            EditRow(main.proList, "Maximum", "0")
            Assert.Equal({"0", "50"}, {RowText(main.proList, "Maximum"), RowText(main.proList, "Wert")})
        Next
    End Sub

    <Fact>
    Sub LineCommentIsColoured()
        Dim main As frmMain = MainWindow()
        _currentTool = MasterControl.ControlType.Checkbox
        Mouse(main.wbControls, "Down", 20, 20)
        EditRow(main.proList, "Aktiviert", "1")
        main.cbCode.GenerateCode(main.wbControls.WorkBoardControls)
        ' Highlight colours the code that GenerateCode has just written.
        main.cbCode.Highlight()

        Dim box As RichTextBoxEx = main.cbCode.rtfCode
        Dim comment As Integer = box.Text.IndexOf("// Schalter aktivieren")
        ' Five characters into the comment lies inside it, so that character must be the comment
        ' grey 160,160,160.
        box.Select(comment + 5, 1)
        Assert.Equal(Color.FromArgb(160, 160, 160).ToArgb(), box.SelectionColor.ToArgb())
        ' The comment ends with its line.
        box.Select(box.Text.IndexOf(vbLf, comment) + 1, 1)
        ' The first character of the next line must not carry the comment grey.
        Assert.NotEqual(Color.FromArgb(160, 160, 160).ToArgb(), box.SelectionColor.ToArgb())
    End Sub

End Class
