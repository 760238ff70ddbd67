' Shows an editable property grid for one MasterControl element. loadProperties builds a
' collection of _Property rows that depends on the element's type, and _reloadList draws those
' rows into the list view, using _convertPropertyValue for the display text. Clicking a row places
' an editor over its value column: a text box, a multiline box, a combo or a browse button, chosen
' by the property type. Committing an edit writes into curProperty, and _updateCurrentProperty
' then copies that value to the element by caption, raises events and rebuilds every row from the
' element. The editor handlers rely on curProperty and _mc, which a row click and loadProperties
' set first.
Imports RenriDex._Property
Public Class PropertyList

    ''' <summary>
    ''' Rows for the current element, cleared and refilled on each load. The order of Add calls is
    ''' the display order within each list view group.
    ''' </summary>
    Dim cProperties As New Collection
    ''' <summary>
    ''' Row that was clicked last. The editor handlers write into it, so a row click must set it
    ''' before any editor can commit. After a reload it still refers to the old row object, which is
    ''' still enough for later commits because they work through its caption.
    ''' </summary>
    Dim curProperty As _Property = Nothing
    ''' <summary>
    ''' Element being edited; when it is Nothing, loadProperties leaves the list empty.
    ''' </summary>
    Dim _mc As MasterControl = Nothing

    ''' <summary>
    ''' Rebuilds all rows from the element. _updateCurrentProperty and cmdBrowse_Click call it after
    ''' each change, so the grid always shows the values the element actually holds.
    ''' </summary>
    Public Sub loadProperties(ByRef mc As MasterControl)
        _mc = mc

        ' Clearing first stops repeated loads from adding duplicate rows, which matters because
        ' _findProperty matches by caption and would return only the first of any duplicates.
        cProperties.Clear()

        If Not _mc Is Nothing Then
            cProperties.Add(New _Property(PropertyType.String, GroupKey.General, "Name", _mc.Name))

            ' Movie and Sound elements get no position rows. Every other type gets the four Rect
            ' rows ahead of its own rows.
            If (_mc.Type <> MasterControl.ControlType.Movie) And (_mc.Type <> MasterControl.ControlType.Sound) Then
                cProperties.Add(New _Property(PropertyType.Integer, GroupKey.Position, "Links", mc.Rect.X))
                cProperties.Add(New _Property(PropertyType.Integer, GroupKey.Position, "Oben", mc.Rect.Y))
                cProperties.Add(New _Property(PropertyType.Integer, GroupKey.Position, "Breite", mc.Rect.Width))
                cProperties.Add(New _Property(PropertyType.Integer, GroupKey.Position, "Höhe", mc.Rect.Height))
            End If

            ' Each case adds the object rows first and then the Boolean event rows in the Methods
            ' group. Every caption here must match a branch in _updateCurrentProperty, or edits to
            ' that row are never written back.
            Select Case _mc.Type
                Case MasterControl.ControlType.Button
                    cProperties.Add(New _Property(PropertyType.String, GroupKey.Object, "Beschriftung", mc.Value))

                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Fokus erhalten", mc.FocusGet))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Fokus verloren", mc.FocusLost))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Klick", mc.Click))
                Case MasterControl.ControlType.CharArea, MasterControl.ControlType.RowArea
                    cProperties.Add(New _Property(PropertyType.String, GroupKey.Object, "Inhalt", mc.Value))
                    cProperties.Add(New _Property(PropertyType.Font, GroupKey.Object, "Schriftart", mc.Font))

                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Fokus erhalten", mc.FocusGet))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Fokus verloren", mc.FocusLost))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Inhalt geändert", mc.ContentChanged))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Text markiert", mc.SelectionChanged))
                Case MasterControl.ControlType.Checkbox
                    cProperties.Add(New _Property(PropertyType.String, GroupKey.Object, "Beschriftung", mc.Value))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Object, "Aktiviert", mc.Checked))

                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Klick", mc.Click))
                Case MasterControl.ControlType.Combo
                    ' The combo's entries are held in Value as one string. The row shows a count
                    ' of entries and is edited in the multiline box.
                    cProperties.Add(New _Property(PropertyType.StringArray, GroupKey.Object, "Einträge", mc.Value))

                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Geändert", mc.Changed))
                Case MasterControl.ControlType.Image
                    Dim res As String = ""

                    ' Only the part after the last backslash is shown. For "img\logo.png",
                    ' InStrRev returns 4 and Mid from 5 gives "logo.png"; with no backslash
                    ' InStrRev returns 0, so Mid from 1 keeps the whole value.
                    If mc.Value <> "" Then res = Mid(mc.Value, InStrRev(mc.Value, "\") + 1)

                    cProperties.Add(New _Property(PropertyType.File, GroupKey.Object, "Bilddatei", res))
                Case MasterControl.ControlType.Sound, MasterControl.ControlType.Movie
                    Dim res As String = ""

                    If mc.Value <> "" Then res = Mid(mc.Value, InStrRev(mc.Value, "\") + 1)

                    ' The caption depends on the element type: a Movie gets "Videodatei" and a
                    ' Sound gets "Sounddatei". The row shows only the file name; the path itself
                    ' is changed through frmFile.
                    cProperties.Add(New _Property(PropertyType.File, GroupKey.Object, IIf(_mc.Type = MasterControl.ControlType.Movie, "Videodatei", "Sounddatei"), res))
                Case MasterControl.ControlType.Label
                    cProperties.Add(New _Property(PropertyType.String, GroupKey.Object, "Beschriftung", mc.Value))
                    cProperties.Add(New _Property(PropertyType.Align, GroupKey.Object, "Ausrichtung", mc.Align))
                Case MasterControl.ControlType.Password
                    cProperties.Add(New _Property(PropertyType.Char, GroupKey.Object, "Ersatzzeichen", mc.PassChar))
                    cProperties.Add(New _Property(PropertyType.Align, GroupKey.Object, "Ausrichtung", mc.Align))
                    cProperties.Add(New _Property(PropertyType.Font, GroupKey.Object, "Schriftart", mc.Font))

                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Fokus erhalten", mc.FocusGet))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Fokus verloren", mc.FocusLost))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Inhalt geändert", mc.ContentChanged))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Inhalt bestätigt", mc.ContentValidate))
                Case MasterControl.ControlType.Slider, MasterControl.ControlType.Progress
                    cProperties.Add(New _Property(PropertyType.Integer, GroupKey.Object, "Minimum", mc.Min))
                    cProperties.Add(New _Property(PropertyType.Integer, GroupKey.Object, "Maximum", mc.Max))
                    ' This Integer row is backed by Value, and _updateCurrentProperty writes it
                    ' back to Value.
                    cProperties.Add(New _Property(PropertyType.Integer, GroupKey.Object, "Wert", mc.Value))

                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Geändert", mc.Changed))
                Case MasterControl.ControlType.Radio
                    cProperties.Add(New _Property(PropertyType.String, GroupKey.Object, "Beschriftung", mc.Value))
                    cProperties.Add(New _Property(PropertyType.RadioGroup, GroupKey.Object, "Radiogruppe", mc.RadioGroup))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Object, "Aktiviert", mc.Checked))

                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Klick", mc.Click))
                Case MasterControl.ControlType.Table
                    cProperties.Add(New _Property(PropertyType.Integer, GroupKey.Object, "Zeilen", mc.Rows))
                    cProperties.Add(New _Property(PropertyType.Integer, GroupKey.Object, "Spalten", mc.Cols))
                    ' The column titles come from ComboValue. They can only be changed through
                    ' frmTable, because _updateCurrentProperty has no branch for this caption.
                    cProperties.Add(New _Property(PropertyType.TableCols, GroupKey.Object, "Spaltentitel", mc.ComboValue))

                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Fokus erhalten", mc.FocusGet))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Fokus verloren", mc.FocusLost))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Inhalt geändert", mc.ContentChanged))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Zelle markiert", mc.SelectionChanged))
                Case MasterControl.ControlType.Text
                    cProperties.Add(New _Property(PropertyType.String, GroupKey.Object, "Beschriftung", mc.Value))
                    cProperties.Add(New _Property(PropertyType.Align, GroupKey.Object, "Ausrichtung", mc.Align))
                    cProperties.Add(New _Property(PropertyType.Font, GroupKey.Object, "Schriftart", mc.Font))

                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Fokus erhalten", mc.FocusGet))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Fokus verloren", mc.FocusLost))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Inhalt geändert", mc.ContentChanged))
                    cProperties.Add(New _Property(PropertyType.Boolean, GroupKey.Methods, "Inhalt bestätigt", mc.ContentValidate))
            End Select
        End If

        _reloadList()
    End Sub

    Public Event PropertyChanged()
    Public Event PropertyChangedBefore()
    Public Event RadioClearStates(ByVal group As Integer)
    Public Event RadioGroupChange(ByVal group As Integer)

    ''' <summary>
    ''' The row under the mouse is found by hit test, and its caption is used to look up the
    ''' _Property. This works because item text is the caption, set in _reloadList.
    ''' </summary>
    Private Sub lstProperties_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstProperties.MouseClick
        Dim mitem As ListViewItem = lstProperties.HitTest(New Point(e.X, e.Y)).Item

        If (Not mitem Is Nothing) Then
            Dim cprop As _Property = _findProperty(mitem.Text)

            curProperty = cprop

            Select Case cprop.Type
                Case PropertyType.String, PropertyType.Integer, PropertyType.Double, PropertyType.Char
                    ' Editors sit at a fixed X of 98 over the value column, lined up with the
                    ' clicked row's Y position.
                    txtText.Left = 98 : txtText.Top = mitem.Position.Y + 1
                    txtText.Text = cprop.Value
                    txtText.Visible = True
                    txtText.Focus()
                Case PropertyType.StringArray
                    txtMultiline.Left = 98 : txtMultiline.Top = mitem.Position.Y + 1
                    txtMultiline.Text = cprop.Value
                    ' Puts the caret after the last entry so that typing adds to the end.
                    txtMultiline.SelectionStart = Len(txtMultiline.Text)
                    txtMultiline.Visible = True
                    txtMultiline.Focus()
                Case PropertyType.Boolean, PropertyType.Align, PropertyType.RadioGroup
                    cmbCombo.Items.Clear()

                    If cprop.Type = PropertyType.Boolean Then
                        cmbCombo.Items.Add("1 - Ja")
                        cmbCombo.Items.Add("2 - Nein")
                    ElseIf cprop.Type = PropertyType.Align Then
                        cmbCombo.Items.Add("1 - Links")
                        cmbCombo.Items.Add("2 - Mitte")
                        cmbCombo.Items.Add("3 - Rechts")
                    ElseIf cprop.Type = PropertyType.RadioGroup Then
                        cmbCombo.Items.Add("1. Gruppe")
                        cmbCombo.Items.Add("2. Gruppe")
                        cmbCombo.Items.Add("3. Gruppe")
                        cmbCombo.Items.Add("4. Gruppe")
                        cmbCombo.Items.Add("5. Gruppe")
                        cmbCombo.Items.Add("6. Gruppe")
                        cmbCombo.Items.Add("7. Gruppe")
                        cmbCombo.Items.Add("8. Gruppe")
                        cmbCombo.Items.Add("9. Gruppe")
                    End If

                    ' Choice values are stored as 1-based digit strings, so the item index is the
                    ' value minus one. For example, Align "3" selects index 2, "3 - Rechts". If
                    ' setting the index fires SelectedValueChanged, the handler sees the same
                    ' first character and writes nothing.
                    cmbCombo.SelectedIndex = CInt(cprop.Value) - 1
                    cmbCombo.Left = 98 : cmbCombo.Top = mitem.Position.Y
                    cmbCombo.Visible = True
                    cmbCombo.Focus()

                    ' Opens the list right away so that a single pick commits the value.
                    cmbCombo.DroppedDown = True
                Case PropertyType.File, PropertyType.Font, PropertyType.TableCols
                    ' The button position is the same for all three types. The dialog that opens
                    ' depends on the element's type, not on which row was clicked.
                    cmdBrowse.Left = 168 : cmdBrowse.Top = mitem.Position.Y
                    cmdBrowse.Visible = True
                    cmdBrowse.Focus()
            End Select
        End If
    End Sub

    Private Sub cmbCombo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCombo.KeyPress
        ' Every typed character is discarded, so the value can only change by picking an item from
        ' the list.
        e.KeyChar = ControlChars.NullChar
    End Sub

    ''' <summary>
    ''' Hiding on focus loss does not commit anything. Only a selection change commits.
    ''' </summary>
    Private Sub cmbCombo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCombo.LostFocus
        cmbCombo.Visible = False
    End Sub

    Private Sub cmbCombo_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCombo.SelectedValueChanged
        ' The first character of the item text is the stored code, as in "2 - Mitte" or "7.
        ' Gruppe". This works because every code is one digit from 1 to 9.
        If curProperty.Value <> Mid(sender.Text, 1, 1) Then
            curProperty.Value = Mid(sender.Text, 1, 1)
            _updateCurrentProperty()
        End If
    End Sub

    ''' <summary>
    ''' The element type decides the dialog: a font dialog for text-like types, the file dialog for
    ''' media and the table dialog for tables. Each dialog changes _mc itself, and the list is then
    ''' reloaded so it shows the result.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        If _mc.Type = MasterControl.ControlType.Text Or _
           _mc.Type = MasterControl.ControlType.Password Or _
           _mc.Type = MasterControl.ControlType.CharArea Or _
           _mc.Type = MasterControl.ControlType.RowArea Then

            Dim frmF As New frmFont
            frmF.SetMasterControl(_mc)
            frmF.ShowDialog(Me)
            frmF.Dispose()
            loadProperties(_mc)
        ElseIf _mc.Type = MasterControl.ControlType.Image Or _
               _mc.Type = MasterControl.ControlType.Movie Or _
               _mc.Type = MasterControl.ControlType.Sound Then

            ' frmFile is used through its default form instance rather than a new one, so it is
            ' not disposed after use.
            frmFile.SetMasterControl(_mc)
            frmFile.ShowDialog(Me)
            loadProperties(_mc)
        ElseIf _mc.Type = MasterControl.ControlType.Table Then

            Dim frmT As New frmTable
            frmT.SetMasterControl(_mc)
            frmT.ShowDialog(Me)
            frmT.Dispose()
            loadProperties(_mc)
        End If

        ' Raised after any browse click, whether or not one of the dialogs ran or changed
        ' anything.
        RaiseEvent PropertyChanged()

    End Sub

    Private Sub cmdBrowse_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.LostFocus
        cmdBrowse.Visible = False
    End Sub

    Private Sub txtText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtText.KeyPress

        ' Enter commits the value only if _checkInput accepts it. Either way, focus then goes to
        ' the list, and that hides the box through txtText_LostFocus.
        If e.KeyChar = ControlChars.Cr Then
            If _checkInput(sender.Text) = True Then
                curProperty.Value = sender.Text
                _updateCurrentProperty()
            End If

            lstProperties.Focus()
        Else
            ' Backspace is let through before the type filters run, so a Char row that already
            ' holds its one character can still be cleared.
            If e.KeyChar = ControlChars.Back Then Exit Sub

            Select Case curProperty.Type
                Case PropertyType.Integer
                    ' Only digits are allowed, so there is no minus sign and negative numbers
                    ' cannot be typed.
                    If InStr("0123456789" + ControlChars.Back, e.KeyChar) = 0 Then
                        e.KeyChar = ControlChars.NullChar
                    End If
                Case PropertyType.Double
                    If InStr("0123456789.," + ControlChars.Back, e.KeyChar) = 0 Then
                        e.KeyChar = ControlChars.NullChar
                    End If

                    ' A comma is turned into a dot, and the dot is dropped if the text already has
                    ' one. With "1.5" in the box, typing "," becomes "." and is then rejected.
                    If e.KeyChar = "," Then
                        e.KeyChar = "."
                    End If

                    If e.KeyChar = "." And InStr(txtText.Text, ".") <> 0 Then
                        e.KeyChar = ControlChars.NullChar
                    End If
                Case PropertyType.Char
                    ' At most one character is allowed; to replace it the user must delete it
                    ' first.
                    If Len(txtText.Text) > 0 Then
                        e.KeyChar = ControlChars.NullChar
                    End If
                Case PropertyType.String
                    ' Spaces are blocked only for the Name row. _updateCurrentProperty also strips
                    ' spaces from names.
                    If curProperty.Caption = "Name" And e.KeyChar = " " Then e.KeyChar = ControlChars.NullChar
            End Select
        End If
    End Sub

    Private Sub txtText_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtText.LostFocus
        txtText.Visible = False
    End Sub

    Private Sub txtMultiline_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMultiline.KeyDown
        ' A plain Enter is suppressed so that it does not insert a line break, while Ctrl+Enter
        ' adds a new entry line. The commit happens on key release in txtMultiline_KeyUp.
        If e.KeyCode = Keys.Enter Then
            If Not e.Control Then e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtMultiline_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMultiline.KeyUp
        If e.KeyCode = Keys.Enter Then
            If Not e.Control Then
                ' The box's own line breaks differ by platform; Value keeps entries apart with
                ' vbCrLf.
                curProperty.Value = Join(txtMultiline.Lines, vbCrLf)
                _updateCurrentProperty()

                lstProperties.Focus()
            End If
        End If
    End Sub

    Private Sub txtMultiline_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMultiline.LostFocus
        txtMultiline.Visible = False
    End Sub

    ''' <summary>
    ''' Checks text box input before a commit. An empty Integer or Double is rejected with a message
    ''' box; the digit ranges apply to Align and Boolean; all other types pass.
    ''' </summary>
    Private Function _checkInput(ByVal value As String) As Boolean
        Select Case curProperty.Type
            Case PropertyType.Align
                Return value = "1" Or value = "2" Or value = "3"
            Case PropertyType.Boolean
                Return value = "1" Or value = "2"
            Case PropertyType.Integer, PropertyType.Double
                If value = "" Then MsgBox("Der Wert ist ungültig. Bitte geben Sie einen gültigen Zahlenwert an.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Eingeschaft ungültig")

                Return Not value = ""
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Turns a row's stored value into its display text. Types that have no special branch, such as
    ''' String, Integer and Char, show the raw value.
    ''' </summary>
    Private Function _convertPropertyValue(ByVal p As _Property) As String
        If p.Type = PropertyType.Double Then
            ' One decimal place with no leading zero, so 0.5 shows as ".5". The decimal separator
            ' follows the current culture.
            Return FormatNumber(p.Value, 1, TriState.False)
        ElseIf p.Type = PropertyType.Boolean Then
            ' Any value other than "1" is shown as "2 - Nein".
            Return IIf(p.Value = "1", "1 - Ja", "2 - Nein")
        ElseIf p.Type = PropertyType.Align Then
            ' A value outside 1 to 3 falls through to the final Return and shows the raw value.
            If p.Value = "1" Then
                Return "1 - Links"
            ElseIf p.Value = "2" Then
                Return "2 - Mitte"
            ElseIf p.Value = "3" Then
                Return "3 - Rechts"
            End If
        ElseIf p.Type = PropertyType.RadioGroup Then
            Return p.Value & ". Gruppe"
        ElseIf p.Type = PropertyType.StringArray Then
            If p.Value <> "" Then
                ' Counts entries by splitting on vbNewLine, which matches the vbCrLf that
                ' txtMultiline_KeyUp joins with. For example, "a" & vbCrLf & "b" & vbCrLf & "c"
                ' shows "3 Einträge".
                Return Split(p.Value, vbNewLine).Length & " Einträge"
            Else
                Return "0 Einträge"
            End If
        End If

        Return p.Value
    End Function

    ''' <summary>
    ''' Copies curProperty onto the element member named by its caption. PropertyChangedBefore is
    ''' raised before any change so that listeners can record the old state, PropertyChanged is
    ''' raised after it, and the list is rebuilt last.
    ''' </summary>
    Private Sub _updateCurrentProperty()
        RaiseEvent PropertyChangedBefore()

        With curProperty
            If .Caption = "Name" Then
                ' Spaces are removed here as well as being blocked while typing, so a pasted name
                ' with spaces is still stored without them.
                _mc.Name = Replace(.Value, " ", "")
            ' These captions must match those in loadProperties exactly, because the caption is
            ' the only link between a row and the element member it writes. "Beschriftung",
            ' "Einträge", "Inhalt" and "Wert" all write to Value.
            ElseIf .Caption = "Beschriftung" Or .Caption = "Einträge" Or .Caption = "Inhalt" Then
                _mc.Value = .Value
            ElseIf .Caption = "Ersatzzeichen" Then
                _mc.PassChar = .Value
            ElseIf .Caption = "Links" Then
                ' Rectangle is a structure, so a new one is built with only this coordinate
                ' changed and the other three copied from the current Rect.
                _mc.Rect = New Rectangle(.Value, _mc.Rect.Y, _mc.Rect.Width, _mc.Rect.Height)
            ElseIf .Caption = "Oben" Then
                _mc.Rect = New Rectangle(_mc.Rect.X, .Value, _mc.Rect.Width, _mc.Rect.Height)
            ElseIf .Caption = "Breite" Then
                _mc.Rect = New Rectangle(_mc.Rect.X, _mc.Rect.Y, .Value, _mc.Rect.Height)
            ElseIf .Caption = "Höhe" Then
                _mc.Rect = New Rectangle(_mc.Rect.X, _mc.Rect.Y, _mc.Rect.Width, .Value)
            ElseIf .Caption = "Ausrichtung" Then
                _mc.Align = .Value
            ElseIf .Caption = "Minimum" Then
                _mc.Min = .Value
            ElseIf .Caption = "Maximum" Then
                _mc.Max = .Value
            ElseIf .Caption = "Wert" Then
                _mc.Value = .Value
            ElseIf .Caption = "Aktiviert" Then
                ' Checking a radio raises RadioClearStates for its group before setting Checked,
                ' so listeners can uncheck the other members first without clearing this one.
                If _mc.Type = MasterControl.ControlType.Radio And .Value = 1 Then
                    RaiseEvent RadioClearStates(_mc.RadioGroup)
                End If

                _mc.Checked = .Value
            ElseIf .Caption = "Radiogruppe" Then
                ' Moving a checked radio raises RadioGroupChange with the new group before
                ' RadioGroup is updated, so listeners can still read the old group from the
                ' element.
                If _mc.Type = MasterControl.ControlType.Radio And _mc.Checked = 1 Then
                    RaiseEvent RadioGroupChange(.Value)
                End If

                _mc.RadioGroup = .Value
            ElseIf .Caption = "Zeilen" Then
                _mc.Rows = .Value
            ElseIf .Caption = "Spalten" Then
                _mc.Cols = .Value
            ElseIf .Caption = "Klick" Then
                _mc.Click = .Value
            ElseIf .Caption = "Fokus erhalten" Then
                _mc.FocusGet = .Value
            ElseIf .Caption = "Fokus verloren" Then
                _mc.FocusLost = .Value
            ElseIf .Caption = "Inhalt geändert" Then
                _mc.ContentChanged = .Value
            ElseIf .Caption = "Inhalt bestätigt" Then
                _mc.ContentValidate = .Value
            ElseIf .Caption = "Text markiert" Or .Caption = "Zelle markiert" Then
                _mc.SelectionChanged = .Value
            ElseIf .Caption = "Geändert" Then
                _mc.Changed = .Value
            End If
        End With

        RaiseEvent PropertyChanged()

        ' Reloading shows the values as the element stored them, for example a name with its
        ' spaces removed.
        loadProperties(_mc)
    End Sub

    ''' <summary>
    ''' Linear search by caption that returns the first match, or Nothing if no row has that
    ''' caption.
    ''' </summary>
    Private Function _findProperty(ByVal text As String) As _Property
        For Each p As _Property In cProperties
            If p.Caption = text Then Return p
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Clears and refills the list view from cProperties. Each item goes into the list view group
    ''' looked up with p.Group, and its second column holds the display text.
    ''' </summary>
    Private Sub _reloadList()
        lstProperties.Items.Clear()

        Dim item As ListViewItem

        For Each p As _Property In cProperties
            item = lstProperties.Items.Add(p.Caption)
            item.Group = lstProperties.Groups(p.Group)
            ' The tooltip repeats the caption so that a name cut off in a narrow column can still
            ' be read.
            item.ToolTipText = p.Caption
            item.SubItems.Add(_convertPropertyValue(p))
        Next
    End Sub

End Class
