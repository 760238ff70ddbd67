Imports System.Drawing.Printing

Public Class PrintTests

    ''' <summary>
    ''' Runs a print job through the code board's own print handlers on Letter pages with 1 inch
    ''' margins, drawn into a bitmap, and returns the first character of each page and, last, where
    ''' the job ended.
    ''' </summary>
    Private Function PageStarts(ByVal board As CodeBoard) As List(Of Integer)
        Dim starts As New List(Of Integer)
        Dim firstChar As Reflection.FieldInfo = GetType(CodeBoard).GetField("m_nFirstCharOnPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using page As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(page)
            Dim e As New PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing)
            Invoke(board, GetType(CodeBoard), "pdDocument_BeginPrint", Nothing, New PrintEventArgs())
            Do
                starts.Add(firstChar.GetValue(board))
                Invoke(board, GetType(CodeBoard), "pdDocument_PrintPage", Nothing, e)
            Loop While e.HasMorePages And starts.Count < 100
            starts.Add(firstChar.GetValue(board))
            Invoke(board, GetType(CodeBoard), "pdDocument_EndPrint", Nothing, New PrintEventArgs())
        End Using
        Return starts
    End Function

    <Fact>
    Sub GeneratedCodePrintsOverPagesBreakingAtLines()
        Dim main As frmMain = MainWindow()
        _currentTool = MasterControl.ControlType.Button
        For i As Integer = 1 To 40
            Mouse(main.wbControls, "Down", 10 + (i Mod 4) * 110, 10 + (i \ 4) * 30)
        Next
        main.cbCode.GenerateCode(main.wbControls.WorkBoardControls)
        Dim text As String = main.cbCode.rtfCode.Text

        Dim starts As List(Of Integer) = PageStarts(main.cbCode)
        Assert.True(starts.Count >= 3, "two or more pages")
        Assert.Equal(0, starts(0))
        Assert.Equal(text.Length, starts(starts.Count - 1))
        For i As Integer = 1 To starts.Count - 2
            Assert.True(starts(i) > starts(i - 1))
            Assert.Equal(vbLf, text.Substring(starts(i) - 1, 1))
        Next

        ' Printing again starts at the first line and breaks the same way.
        Assert.Equal(starts, PageStarts(main.cbCode))
    End Sub

    <Fact>
    Sub LineLongerThanPageStillMovesOn()
        Dim board As New CodeBoard
        board.rtfCode.Text = StrDup(40000, "x") & vbLf & "Ende"
        Assert.Equal({0, 40001, 40005}, PageStarts(board))
    End Sub

End Class
