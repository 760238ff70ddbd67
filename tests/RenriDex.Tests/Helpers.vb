Imports System.Reflection

' One UI thread for all tests: the forms share the program's module state and default instances.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user would: the main window as the program starts it, mouse presses
''' on the board, edits in the property list, and dialogs answered while they are shown.
''' </summary>
Module Helpers

    ''' <summary>
    ''' The program's main window, shown, on the designer tab, with an empty project.
    ''' </summary>
    Function MainWindow() As frmMain
        Dim main As frmMain = RenriDex.My.MyProject.Forms.frmMain
        main.Show()
        main.tabProjects.SelectTab(1)
        main.mnuFileNewStandard.PerformClick()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>
    ''' Presses, moves or releases the left mouse button at x, y on a control.
    ''' </summary>
    Sub Mouse(ByVal target As Control, ByVal action As String, ByVal x As Integer, ByVal y As Integer)
        Invoke(target, GetType(Control), "OnMouse" & action, New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    ''' <summary>
    ''' Presses at from, drags to [to] and releases there.
    ''' </summary>
    Sub Drag(ByVal target As Control, ByVal from As Point, ByVal [to] As Point)
        Mouse(target, "Down", from.X, from.Y)
        Mouse(target, "Move", [to].X, [to].Y)
        Mouse(target, "Up", [to].X, [to].Y)
    End Sub

    ''' <summary>
    ''' Commits value into the property list's row caption, as Enter in its editor does.
    ''' </summary>
    Sub EditRow(ByVal list As PropertyList, ByVal caption As String, ByVal value As String)
        Dim row As Object = Invoke(list, GetType(PropertyList), "_findProperty", caption)
        row.Value = value
        GetType(PropertyList).GetField("curProperty", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(list, row)
        Invoke(list, GetType(PropertyList), "_updateCurrentProperty")
    End Sub

    ''' <summary>
    ''' Clicks the property list's row caption, which opens its editor.
    ''' </summary>
    Sub OpenRow(ByVal list As PropertyList, ByVal caption As String)
        For Each item As ListViewItem In list.lstProperties.Items
            If item.Text = caption Then Mouse(list.lstProperties, "Click", item.Bounds.X + 5, item.Bounds.Y + 5)
        Next
    End Sub

    ''' <summary>
    ''' The text of the property list's row caption.
    ''' </summary>
    Function RowText(ByVal list As PropertyList, ByVal caption As String) As String
        For Each item As ListViewItem In list.lstProperties.Items
            If item.Text = caption Then Return item.SubItems(1).Text
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs answer on the first form of type T once it is shown; call it before what shows it.
    ''' </summary>
    Sub WhenShown(Of T As Form)(ByVal answer As Action(Of T))
        WhenShown(Function(f) TypeOf f Is T, Sub(f) answer(DirectCast(f, T)))
    End Sub

    ''' <summary>
    ''' Runs answer on the first shown form that fits; call it before what shows it.
    ''' </summary>
    Sub WhenShown(ByVal fits As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If fits(f) AndAlso f.Visible Then
                                           timer.Stop()
                                           answer(f)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Answers the next file dialog, a form of its own under Mono, with path, as typing it as the
    ''' file name and pressing Open or Save does.
    ''' </summary>
    Sub WhenFileDialogShown(ByVal path As String)
        WhenShown(Function(f) f.GetType().Name = "DialogForm",
                  Sub(f)
                      f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                      f.AcceptButton.PerformClick()
                  End Sub)
    End Sub

    ''' <summary>
    ''' Hands the title of the next message box to answer and closes the box with its button.
    ''' </summary>
    Sub WhenMessageShown(ByVal answer As Action(Of String))
        WhenShown(Function(f) f.GetType().Name = "MessageBoxForm",
                  Sub(f)
                      answer(f.Text)
                      f.Controls.OfType(Of Button)().First().PerformClick()
                  End Sub)
    End Sub

    Function Invoke(ByVal target As Object, ByVal type As Type, ByVal name As String, ParamArray args() As Object) As Object
        Return type.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>
    ''' The board as it paints itself.
    ''' </summary>
    Function Painted(ByVal board As WorkBoard) As Bitmap
        Dim bmp As New Bitmap(board.Width, board.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            Invoke(board, GetType(Control), "OnPaint", New PaintEventArgs(g, board.ClientRectangle))
        End Using
        Return bmp
    End Function

End Module
