''' <summary>
''' Exercises the design board through simulated mouse input and menu clicks, then checks the
''' element collection, the rows of the property list and the pixels of the painted board. The
''' current tool decides what a mouse-down does: a tool value places a new element, while 0 selects
''' the element under the pointer, and the property list then shows that element's rows. Edits made
''' in the list feed back into the board, and the hit-test, naming and radio-group tests rely on
''' that.
''' </summary>
Public Class WorkBoardTests

    <Fact>
    Sub PlacesDrawsAndShowsEachType()
        Dim main As frmMain = MainWindow()
        Dim board As WorkBoard = main.wbControls

        ' Tools 1 to 15 are laid out four per row, 230 px apart across and 90 px apart down: tool
        ' 1 lands at (10, 10), tool 5 at (10, 100) and tool 15 at (470, 280).
        For tool As Integer = 1 To 15
            _currentTool = tool
            Mouse(board, "Down", 10 + ((tool - 1) Mod 4) * 230, 10 + ((tool - 1) \ 4) * 90)
            ' Each press is followed by a release before the next placement, and the release
            ' position plays no part.
            Mouse(board, "Up", 0, 0)
        Next
        Assert.Equal(15, board.WorkBoardControls.Count)

        ' Clicking each shows its own rows; the code generator takes every one.
        _currentTool = 0
        For Each mc As MasterControl In board.WorkBoardControls
            ' A click 5 px inside each element's corner hits that element rather than empty board.
            Mouse(board, "Down", mc.Rect.X + 5, mc.Rect.Y + 5)
            Assert.Equal(mc.Name, RowText(main.proList, "Name"))
            Assert.True(mc.Selected)
        Next
        ' Code is generated from the whole collection, so the output must hold the table's
        ' creation and the radio button added to its group.
        main.cbCode.GenerateCode(board.WorkBoardControls)
        Assert.Contains("hatTabelle1 = new Tabelle(", main.cbCode.rtfCode.Text)
        Assert.Contains("hatRadiogruppe1.fuegeEin(hatRadioknopf1);", main.cbCode.rtfCode.Text)

        ' The elements are drawn: the label's white fill covers the grid point under it.
        Assert.Equal(Color.White.ToArgb(), Painted(board).GetPixel(10, 10).ToArgb())
    End Sub

    <Fact>
    Sub ImageShowsItsPictureFile()
        Dim main As frmMain = MainWindow()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "renridex-bild.png")
        Using bmp As New Bitmap(80, 60), g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Orange)
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
        _currentTool = MasterControl.ControlType.Image
        Mouse(main.wbControls, "Down", 40, 40)
        Dim image As MasterControl = main.wbControls.WorkBoardControls(1)
        ' Before a picture file is set, the element's area does not show orange.
        Assert.NotEqual(Color.Orange.ToArgb(), Painted(main.wbControls).GetPixel(45, 45).ToArgb())

        image.Value = file
        ' The rectangle is set to the picture's 80 x 60 size, so the element spans x 40 to 119 and
        ' y 40 to 99, which contains (110, 95).
        image.RectInternalAccess = New Rectangle(40, 40, 80, 60)
        main.wbControls.SaveSnapshot()
        Assert.Equal(Color.Orange.ToArgb(), Painted(main.wbControls).GetPixel(110, 95).ToArgb())
    End Sub

    <Fact>
    Sub MovedElementLandsOnGridAndUndoRedoMovesIt()
        Dim main As frmMain = MainWindow()
        Dim board As WorkBoard = main.wbControls
        _currentTool = MasterControl.ControlType.Button

        ' With a 10 px grid, (33, 47) snaps to the nearest multiple, (30, 50).
        Mouse(board, "Down", 33, 47)
        Mouse(board, "Up", 33, 47)
        Dim mc As MasterControl = board.WorkBoardControls(1)
        Assert.Equal(New Point(30, 50), mc.Rect.Location)

        ' The drag moves by (17, 26), which gives (47, 76), and that snaps to (50, 80).
        Drag(board, New Point(35, 55), New Point(52, 81))
        Assert.Equal(New Point(50, 80), board.WorkBoardControls(1).Rect.Location)
        Assert.Equal("50", RowText(main.proList, "Links"))

        ' One undo restores the placed position and clears the property list, so no Name row is
        ' left.
        main.mnuEditUndo.PerformClick()
        Assert.Equal(New Point(30, 50), board.WorkBoardControls(1).Rect.Location)
        Assert.Null(RowText(main.proList, "Name"))
        main.mnuEditRedo.PerformClick()
        Assert.Equal(New Point(50, 80), board.WorkBoardControls(1).Rect.Location)
        main.mnuEditUndo.PerformClick()
        ' The first undo takes back the redone move and the second takes back the placement, which
        ' leaves the board empty.
        main.mnuEditUndo.PerformClick()
        Assert.Equal(0, board.WorkBoardControls.Count)
    End Sub

    <Fact>
    Sub WithoutAlignOnGridElementsStayWhereDropped()
        Dim main As frmMain = MainWindow()
        main.wbControls.AlignOnGrid = False
        _currentTool = MasterControl.ControlType.Label
        Try
            Drag(main.wbControls, New Point(33, 47), New Point(44, 58))
            ' Without alignment, (44, 58) is kept as is instead of snapping to (40, 60).
            Assert.Equal(New Point(44, 58), main.wbControls.WorkBoardControls(1).Rect.Location)
        Finally
            ' Alignment is switched back on in Finally so the board leaves this test with its grid
            ' snapping restored.
            main.wbControls.AlignOnGrid = True
        End Try
    End Sub

    <Fact>
    Sub SelectAllShowsMarksAndUnselectHidesThem()
        Dim main As frmMain = MainWindow()
        Dim board As WorkBoard = main.wbControls
        _currentTool = MasterControl.ControlType.Label
        Mouse(board, "Down", 40, 40)
        Mouse(board, "Down", 40, 100)
        _currentTool = 0
        ' A click on empty board with no tool clears the selection left over from the placements.
        Mouse(board, "Down", 300, 300)

        ' The mark is drawn 2 px outside the element.
        Assert.NotEqual(Color.FromArgb(51, 153, 255).ToArgb(), Painted(board).GetPixel(38, 38).ToArgb())
        main.mnuEditSelectAll.PerformClick()
        Dim marked As Bitmap = Painted(board)
        ' Both labels, at (40, 40) and (40, 100), get their mark 2 px up and 2 px left of their
        ' corner.
        Assert.Equal(Color.FromArgb(51, 153, 255).ToArgb(), marked.GetPixel(38, 38).ToArgb())
        Assert.Equal(Color.FromArgb(51, 153, 255).ToArgb(), marked.GetPixel(38, 98).ToArgb())
        main.mnuEditUnSelectAll.PerformClick()
        Assert.NotEqual(Color.FromArgb(51, 153, 255).ToArgb(), Painted(board).GetPixel(38, 38).ToArgb())
    End Sub

    <Fact>
    Sub NewStandardProjectEmptiesBoardAndList()
        Dim main As frmMain = MainWindow()
        _currentTool = MasterControl.ControlType.Text
        Mouse(main.wbControls, "Down", 40, 40)
        ' A new text field gets its type's name with the number 1.
        Assert.Equal("hatTextfeld1", RowText(main.proList, "Name"))

        main.mnuFileNewStandard.PerformClick()
        Assert.Equal(0, main.wbControls.WorkBoardControls.Count)
        Assert.Equal(0, main.proList.lstProperties.Items.Count)
    End Sub

    <Fact>
    Sub NewNamesAreUniquePerType()
        Dim main As frmMain = MainWindow()
        _currentTool = MasterControl.ControlType.Label
        Mouse(main.wbControls, "Down", 40, 40)
        EditRow(main.proList, "Name", "hatEtikett2")
        ' The rename takes hatEtikett2 before two more labels are placed, and the check on the
        ' third label shows that names stay unique within the type.
        Mouse(main.wbControls, "Down", 40, 100)
        Mouse(main.wbControls, "Down", 40, 160)
        Assert.Equal("hatEtikett3", RowText(main.proList, "Name"))
    End Sub

    <Fact>
    Sub HitTestFollowsSizeEditedInList()
        Dim main As frmMain = MainWindow()
        _currentTool = MasterControl.ControlType.Label
        Mouse(main.wbControls, "Down", 40, 40)
        EditRow(main.proList, "Breite", "300")

        ' A click inside the new width selects the element instead of placing another.
        Mouse(main.wbControls, "Down", 320, 45)
        Assert.Equal(1, main.wbControls.WorkBoardControls.Count)
        Assert.Equal(New Rectangle(40, 40, 299, 19), main.wbControls.WorkBoardControls(1).RealRect)
    End Sub

    <Fact>
    Sub CheckingRadioUnchecksOthersOfItsGroupOnly()
        Dim main As frmMain = MainWindow()
        _currentTool = MasterControl.ControlType.Radio
        ' The four radios sit at y 20, 60, 100 and 140, and each is checked as it is placed. Each
        ' check unchecks the earlier radios of the same group, so only the last one stays checked.
        For y As Integer = 20 To 140 Step 40
            Mouse(main.wbControls, "Down", 20, y)
            EditRow(main.proList, "Aktiviert", "1")
        Next
        Dim radios As Collection = main.wbControls.WorkBoardControls
        ' Checked holds 0 or 1 rather than a Boolean.
        Assert.Equal({0, 0, 0, 1}, {radios(1).Checked, radios(2).Checked, radios(3).Checked, radios(4).Checked})

        ' Radio 3 goes to group 2 while unchecked; checking it there leaves radio 4 checked.
        Mouse(main.wbControls, "Down", 25, 105)
        EditRow(main.proList, "Radiogruppe", "2")
        EditRow(main.proList, "Aktiviert", "1")
        Assert.Equal(1, radios(4).Checked)

        ' Radio 4, checked, moves into group 2, so radio 3 there is unchecked.
        Mouse(main.wbControls, "Down", 25, 145)
        EditRow(main.proList, "Radiogruppe", "2")
        Assert.Equal({0, 1}, {radios(3).Checked, radios(4).Checked})
    End Sub

    <Fact>
    Sub GridMenuStartsCheckedAndSwitchesGrid()
        Dim main As frmMain = MainWindow()
        ' The menu check mark and the board's grid flag both start on.
        Assert.True(main.mnuViewGrid.Checked And main.wbControls.ShowGrid)
        ' The pixel at (200, 200) is a grid point while the grid is shown.
        Dim gridPoint As Integer = Painted(main.wbControls).GetPixel(200, 200).ToArgb()

        main.mnuViewGrid.PerformClick()
        Try
            Assert.False(main.mnuViewGrid.Checked Or main.wbControls.ShowGrid)
            Assert.NotEqual(gridPoint, Painted(main.wbControls).GetPixel(200, 200).ToArgb())
        Finally
            ' Clicking again in Finally shows the grid again, whatever the assertions did.
            main.mnuViewGrid.PerformClick()
        End Try
    End Sub

End Class
