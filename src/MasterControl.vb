' Holds the designer state of one form control (bounds, shared Value text, font, numeric range,
' table size and per-event flags) and uses it three ways: PaintControl draws a preview onto a
' Graphics, Code emits Java source for one of three sections, and GenerateSaveCode and LoadCode
' write and read a NUL-separated record. PaintControl and Code both pick a private routine by
' Type. Value is reinterpreted per type: a caption, CRLF-separated combo entries or column titles,
' a media path, or a number for Slider and Progress. Several paint routines swap _value for a
' moment so the shared _getTextPosition measures the text actually drawn. An event flag takes
' effect only when it is 1, and the generated registration and stub must share the name Name &
' eventName.
Partial Public Class MasterControl
    ''' <summary>
    ''' _rect positions every drawn element and bounds the clip in PaintControl; _realrect bounds
    ''' the background fills, outlines and HitTest.
    ''' </summary>
    Private _rect, _realrect As Rectangle
    Private _name As String
    ''' <summary>
    ''' Selects both the paint routine in PaintControl and the generator in Code.
    ''' </summary>
    Private _type As ControlType
    ''' <summary>
    ''' Caption text, CRLF-separated list, file path or number, depending on _type; the Min, Max and
    ''' Cols setters also rewrite it.
    ''' </summary>
    Private _value As String
    ''' <summary>
    ''' _align is 1 left, 2 centred or 3 right in _getTextPosition; _fontmode 0 to 3 is turned into
    ''' a FontStyle by _convertFontMode.
    ''' </summary>
    Private _align, _fontsize As Integer, _fontname As String, _fontmode As Integer
    Private _passchar As Char
    ''' <summary>
    ''' _checked counts as checked only when it equals 1; _min and _max bound Slider and Progress
    ''' values, _rows and _cols size a Table.
    ''' </summary>
    Private _checked, _min, _max, _rows, _cols As Integer
    ''' <summary>
    ''' Apart from saving and loading, none of these members read it.
    ''' </summary>
    Private _radiogroup As Integer

    ' Events
    Private _selected As Boolean, _focusget, _focuslost, _click, _contentchanged, _contentvalidate, _selectionchanged, _changed As Integer

    ''' <summary>
    ''' GenerateSaveCode writes these numbers and LoadCode converts them back, so changing a value
    ''' breaks records saved earlier.
    ''' </summary>
    Public Enum ControlType
        Label = 1
        Button = 2
        Text = 3
        CharArea = 4
        RowArea = 5
        Password = 6
        Checkbox = 7
        Radio = 8
        Combo = 9
        Slider = 10
        Progress = 11
        Table = 12
        Image = 13
        Sound = 14
        Movie = 15
    End Enum

    Public Property Type() As ControlType
        Get
            Return _type
        End Get
        Set(ByVal Value As ControlType)
            _type = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter hands the new bounds to RectInternalAccess instead of writing _rect itself, and
    ''' LoadCode goes through this setter as well.
    ''' </summary>
    Public Property Rect() As Rectangle
        Get
            Return _rect
        End Get
        Set(ByVal value As Rectangle)
            RectInternalAccess = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only here; paint fills, outlines and HitTest use this rectangle rather than Rect.
    ''' </summary>
    Public ReadOnly Property RealRect() As Rectangle
        Get
            Return _realrect
        End Get
    End Property

    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal Value As String)
            _name = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored without conversion or check, so a Slider or Progress value that is not numeric only
    ''' fails where it is used as a number.
    ''' </summary>
    Public Property Value() As String
        Get
            Return _value
        End Get
        Set(ByVal Value As String)
            _value = Value
        End Set
    End Property

    ''' <summary>
    ''' The first CRLF-separated line of Value, which a Combo shows: "Rot" &amp; vbCrLf &amp; "Blau"
    ''' gives "Rot". An empty Value gives an empty string, because Split then returns one empty
    ''' element.
    ''' </summary>
    Public ReadOnly Property ComboValue() As String
        Get
            Dim t As String() = Split(Value, vbCrLf)
            Return t(0)
        End Get
    End Property

    ''' <summary>
    ''' 1 left, 2 centred, 3 right; _generateAlignString emits RECHTS for any value other than 1 and
    ''' 2.
    ''' </summary>
    Public Property Align() As Integer
        Get
            Return _align
        End Get
        Set(ByVal value As Integer)
            _align = value
        End Set
    End Property

    Public Property FontSize() As Integer
        Get
            Return _fontsize
        End Get
        Set(ByVal value As Integer)
            _fontsize = value
            ' A negative size becomes 8 and one above 120 becomes 120; 0 through 120 are kept as
            ' given, so -3 gives 8 and 200 gives 120.
            If _fontsize < 0 Then _fontsize = 8
            If _fontsize > 120 Then _fontsize = 120
        End Set
    End Property

    Public Property FontName() As String
        Get
            Return _fontname
        End Get
        Set(ByVal value As String)
            _fontname = value
        End Set
    End Property

    Public Property FontMode() As Integer
        Get
            Return _fontmode
        End Get
        Set(ByVal value As Integer)
            _fontmode = value
        End Set
    End Property

    ''' <summary>
    ''' Display text such as "12pt, Arial", built from the already clamped size.
    ''' </summary>
    Public ReadOnly Property Font() As String
        Get
            Return _fontsize & "pt, " & _fontname
        End Get
    End Property

    ''' <summary>
    ''' Repeated eight times when a Password control is painted, and passed as a char literal to the
    ''' generated constructor.
    ''' </summary>
    Public Property PassChar() As Char
        Get
            Return _passchar
        End Get
        Set(ByVal value As Char)
            _passchar = value
        End Set
    End Property

    ''' <summary>
    ''' Only the value 1 draws the checked image and emits schalteAn or waehle; any other number
    ''' counts as unchecked.
    ''' </summary>
    Public Property Checked() As Integer
        Get
            Return _checked
        End Get
        Set(ByVal Value As Integer)
            _checked = Value
        End Set
    End Property

    Public Property Min() As Integer
        Get
            Return _min
        End Get
        Set(ByVal value As Integer)
            _min = value
            ' Raising Min past Max pushes Max one above it and resets Value: with Max 10, setting
            ' Min to 15 gives Max 16 and Value "15".
            If _min > _max Then
                _max = _min + 1
                _value = _min
            End If
        End Set
    End Property

    Public Property Max() As Integer
        Get
            Return _max
        End Get
        Set(ByVal value As Integer)
            _max = value
            ' Lowering Max below Min pulls Min one below it and resets Value: with Min 10, setting
            ' Max to 5 gives Min 4 and Value "5".
            If _max < _min Then
                _min = _max - 1
                _value = _max
            End If
        End Set
    End Property

    Public Property Rows() As Integer
        Get
            Return _rows
        End Get
        Set(ByVal value As Integer)
            ' Clamped to 1..64, so 0 gives one row and 100 gives 64.
            If value < 1 Then value = 1
            If value > 64 Then value = 64
            _rows = value
        End Set
    End Property

    ''' <summary>
    ''' Value holds one column title per column, separated by CRLF. Changing the count trims or
    ''' extends that list so the table painter and the generator always find at least Cols titles.
    ''' The new count and the stored count are clamped to 1..26 before the comparison.
    ''' </summary>
    Public Property Cols() As Integer
        Get
            Return _cols
        End Get
        Set(ByVal value As Integer)
            Dim t() As String
            If value < 1 Then value = 1
            If value > 26 Then value = 26
            If _cols < 1 Then _cols = 1
            If _cols > 26 Then _cols = 26
            ' Shrinking cuts the title list to the new count: "A", "B", "C" with value 2 keeps "A"
            ' and "B".
            If value < _cols Then
                t = Split(_value, vbCrLf)
                ' ReDim Preserve keeps the first value elements and drops the rest.
                ReDim Preserve t(value - 1)
                _value = Join(t, vbCrLf)
            ElseIf value > _cols Then
                ' Growing appends a letter per new column, Chr(65 + i - 1): going from 2 to 4
                ' appends CRLF "C" and CRLF "D".
                For i As Integer = _cols + 1 To value
                    _value &= vbCrLf & Chr(65 + (i - 1))
                Next
            End If
            ' Stored last, because both branches above compare the new count against the old one.
            _cols = value
        End Set
    End Property

    Public Property RadioGroup() As Integer
        Get
            Return _radiogroup
        End Get
        Set(ByVal value As Integer)
            _radiogroup = value
        End Set
    End Property

    ''' <summary>
    ''' Kept only in memory; GenerateSaveCode does not write it and LoadCode does not restore it.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            Return _selected
        End Get
        Set(ByVal Value As Boolean)
            _selected = Value
        End Set
    End Property

    ''' <summary>
    ''' This flag and the ones below enable an event when they equal 1: _generateWorkerString then
    ''' registers a handler in the Init section and _generateMethodString emits its stub in Methods.
    ''' </summary>
    Public Property FocusGet() As Integer
        Get
            Return _focusget
        End Get
        Set(ByVal value As Integer)
            _focusget = value
        End Set
    End Property

    Public Property FocusLost() As Integer
        Get
            Return _focuslost
        End Get
        Set(ByVal value As Integer)
            _focuslost = value
        End Set
    End Property

    Public Property Click() As Integer
        Get
            Return _click
        End Get
        Set(ByVal value As Integer)
            _click = value
        End Set
    End Property

    Public Property ContentChanged() As Integer
        Get
            Return _contentchanged
        End Get
        Set(ByVal value As Integer)
            _contentchanged = value
        End Set
    End Property

    Public Property ContentValidate() As Integer
        Get
            Return _contentvalidate
        End Get
        Set(ByVal value As Integer)
            _contentvalidate = value
        End Set
    End Property

    Public Property SelectionChanged() As Integer
        Get
            Return _selectionchanged
        End Get
        Set(ByVal value As Integer)
            _selectionchanged = value
        End Set
    End Property

    Public Property Changed() As Integer
        Get
            Return _changed
        End Get
        Set(ByVal value As Integer)
            _changed = value
        End Set
    End Property

#Region "Draw Controls"
    ''' <summary>
    ''' Draws the control's preview onto g inside its bounds, passing g to the routine chosen by
    ''' Type.
    ''' </summary>
    Public Sub PaintControl(ByVal g As Graphics)
        ' Intersects the current clip with _rect, so no routine can draw outside the control's
        ' bounds.
        g.SetClip(_rect, Drawing2D.CombineMode.Intersect)
        ' Password shares _paintText and both text areas share _paintTextArea; a Type outside the
        ' enum draws nothing.
        Select Case Type
            Case ControlType.Button : _paintButton(g)
            Case ControlType.CharArea : _paintTextArea(g)
            Case ControlType.Checkbox : _paintCheck(g)
            Case ControlType.Combo : _paintCombo(g)
            Case ControlType.Image : _paintImage(g)
            Case ControlType.Label : _paintLabel(g)
            Case ControlType.Movie : _paintMovie(g)
            Case ControlType.Password : _paintText(g)
            Case ControlType.Progress : _paintProgress(g)
            Case ControlType.Radio : _paintRadio(g)
            Case ControlType.RowArea : _paintTextArea(g)
            Case ControlType.Slider : _paintSlider(g)
            Case ControlType.Sound : _paintSound(g)
            Case ControlType.Table : _paintTable(g)
            Case ControlType.Text : _paintText(g)
        End Select
        ' ResetClip removes every clip from g, including one the caller had set before this call.
        g.ResetClip()
    End Sub

#Region "Private Paint Functions"
    ''' <summary>
    ''' Builds a stretchable button from image pieces: a stretched face, four 3 px edges stretched
    ''' along their sides, then four corner images drawn over the ends at their own size.
    ''' </summary>
    Private Sub _paintButton(ByVal g As Graphics)
        Dim textBrush As New SolidBrush(Color.Black), textFont As New Font("Verdana", 8, FontStyle.Regular, GraphicsUnit.Point)

        ' Clears _realrect to white first, so an earlier drawing at this spot does not show
        ' through.
        g.FillRectangle(New SolidBrush(Color.White), _realrect)

        ' Nearest-neighbour scaling with half-pixel offset keeps the stretched edges sharp;
        ' _unsetStretchMode must follow before the unscaled corners.
        _setStretchMode(g)
        g.DrawImage(My.Resources.button_inside, _rect.X, _rect.Y, _rect.Width, _rect.Height)

        g.DrawImage(My.Resources.button_o, _rect.X, _rect.Y, _rect.Width, 3)
        g.DrawImage(My.Resources.button_r, _rect.X + _rect.Width - 3, _rect.Y, 3, _rect.Height)
        g.DrawImage(My.Resources.button_u, _rect.X, _rect.Y + _rect.Height - 3, _rect.Width, 3)
        g.DrawImage(My.Resources.button_l, _rect.X, _rect.Y, 3, _rect.Height)

        _unsetStretchMode(g)

        ' Corners go last, at their own size, so they cover the ends of the stretched edges.
        g.DrawImage(My.Resources.button_lo, _rect.X, _rect.Y)
        g.DrawImage(My.Resources.button_ro, _rect.X + _rect.Width - 3, _rect.Y)
        g.DrawImage(My.Resources.button_lu, _rect.X, _rect.Y + _rect.Height - 3)
        g.DrawImage(My.Resources.button_ru, _rect.X + _rect.Width - 3, _rect.Y + _rect.Height - 3)

        ' Writes Align, so a Button always keeps centred alignment afterwards, including in saved
        ' records and generated code.
        Align = 2

        Dim loc As Point = _getTextPosition(g, "Verdana")
        ' The font matches _getTextPosition's default 8 pt Verdana, so the measured width fits the
        ' drawn text.
        g.DrawString(Value, textFont, textBrush, loc.X, loc.Y)
    End Sub

    Private Sub _paintCheck(ByVal g As Graphics)
        Dim textBrush As New SolidBrush(Color.Black), textFont As New Font("Verdana", 8, FontStyle.Regular, GraphicsUnit.Point)

        g.FillRectangle(New SolidBrush(Color.White), _realrect)

        ' Centres the 13 px check image vertically: a height of 21 gives an offset of CInt(8 / 2)
        ' = 4.
        If (Checked = 1) Then
            g.DrawImage(My.Resources.check_checked, _rect.X + 2, _rect.Y + CInt((_rect.Height - 13) / 2))
        Else
            g.DrawImage(My.Resources.check_unchecked, _rect.X + 2, _rect.Y + CInt((_rect.Height - 13) / 2))
        End If

        Dim loc As Point = _getTextPosition(g, "Verdana")
        ' The caption always starts 17 px in, to the right of the box, whatever Align says; only
        ' its Y comes from _getTextPosition.
        g.DrawString(Value, textFont, textBrush, _rect.X + 17, loc.Y)
    End Sub

    ''' <summary>
    ''' Same button frame as _paintButton plus a drop-down arrow; only the first entry of Value is
    ''' drawn, left-aligned.
    ''' </summary>
    Private Sub _paintCombo(ByVal g As Graphics)
        Dim textBrush As New SolidBrush(Color.Black), textFont As New Font("Verdana", 8, FontStyle.Regular, GraphicsUnit.Point)

        g.FillRectangle(New SolidBrush(Color.White), _realrect)

        _setStretchMode(g)
        g.DrawImage(My.Resources.button_inside, _rect.X, _rect.Y, _rect.Width, _rect.Height)

        g.DrawImage(My.Resources.button_o, _rect.X, _rect.Y, _rect.Width, 3)
        g.DrawImage(My.Resources.button_r, _rect.X + _rect.Width - 3, _rect.Y, 3, _rect.Height)
        g.DrawImage(My.Resources.button_u, _rect.X, _rect.Y + _rect.Height - 3, _rect.Width, 3)
        g.DrawImage(My.Resources.button_l, _rect.X, _rect.Y, 3, _rect.Height)

        _unsetStretchMode(g)

        g.DrawImage(My.Resources.button_lo, _rect.X, _rect.Y)
        g.DrawImage(My.Resources.button_ro, _rect.X + _rect.Width - 3, _rect.Y)
        g.DrawImage(My.Resources.button_lu, _rect.X, _rect.Y + _rect.Height - 3)
        g.DrawImage(My.Resources.button_ru, _rect.X + _rect.Width - 3, _rect.Y + _rect.Height - 3)

        ' Pfeil rechts
        g.DrawImage(My.Resources.combo_dropdown, _rect.X + _rect.Width - 12, _rect.Y + CInt(_rect.Height / 2))

        ' _getTextPosition measures Value, so _value is briefly set to the first entry, placement
        ' computed at Align 1, and the full list restored.
        Dim tmptext As String = _value
        _value = ComboValue
        Align = 1
        Dim tmppos As Point = _getTextPosition(g, "Verdana")
        _value = tmptext

        ' ComboValue is read again here because _value already holds the full list once more.
        g.DrawString(ComboValue, textFont, textBrush, tmppos.X, tmppos.Y)
    End Sub

    ''' <summary>
    ''' White background with Value placed by _getTextPosition at the stored Align.
    ''' </summary>
    Private Sub _paintLabel(ByVal g As Graphics)
        Dim textBrush As New SolidBrush(Color.Black), textFont As New Font("Verdana", 8, FontStyle.Regular, GraphicsUnit.Point)

        g.FillRectangle(New SolidBrush(Color.White), _realrect)

        Dim loc As Point = _getTextPosition(g, "Verdana")
        g.DrawString(Value, textFont, textBrush, loc.X, loc.Y)
    End Sub

    ''' <summary>
    ''' A fixed 50 x 50 icon at the control's origin; the rest of the rectangle is left untouched.
    ''' </summary>
    Private Sub _paintMovie(ByVal g As Graphics)
        g.DrawImage(My.Resources.movie, _rect.X, _rect.Y, 50, 50)
    End Sub

    ''' <summary>
    ''' Stretches the track and the value bar under nearest-neighbour scaling, then adds a grey
    ''' outline and unscaled corner images.
    ''' </summary>
    Private Sub _paintProgress(ByVal g As Graphics)
        _setStretchMode(g)

        g.DrawImage(My.Resources.progress_fill, _rect.X, _rect.Y, _rect.Width, _rect.Height)
        ' The fill width is proportional to Value / Max inside a 4 px margin on each side. With a
        ' width of 108, Max 100 and Value 25, it is 100 / 100 * 25 = 25 px; Max 0 gives no fill.
        g.DrawImage(My.Resources.progress_value, _rect.X + 4, _rect.Y + 2, If(Max = 0, 0, CInt((_rect.Width - 8) / Max * Value)), Rect.Height - 4)

        _unsetStretchMode(g)

        ' The outline follows _realrect while the fill and corners follow _rect.
        g.DrawRectangle(New Pen(Color.FromArgb(178, 178, 178)), _realrect)

        g.DrawImage(My.Resources.progress_lo, _rect.X, _rect.Y)
        g.DrawImage(My.Resources.progress_ro, _rect.X + _rect.Width - 3, _rect.Y)
        g.DrawImage(My.Resources.progress_lu, _rect.X, _rect.Y + _rect.Height - 3)
        g.DrawImage(My.Resources.progress_ru, _rect.X + _rect.Width - 3, _rect.Y + _rect.Height - 3)
    End Sub

    ''' <summary>
    ''' Radio image drawn unscaled at a fixed offset of 1 and 3 px, the caption placed by alignment
    ''' and moved 16 px right to clear it.
    ''' </summary>
    Private Sub _paintRadio(ByVal g As Graphics)
        Dim textBrush As New SolidBrush(Color.Black), textFont As New Font("Verdana", 8, FontStyle.Regular, GraphicsUnit.Point)

        g.FillRectangle(New SolidBrush(Color.White), _realrect)

        If (Checked = 1) Then
            g.DrawImageUnscaled(My.Resources.radio_checked, _rect.X + 1, _rect.Y + 3)
        Else
            g.DrawImageUnscaled(My.Resources.radio_unchecked, _rect.X + 1, _rect.Y + 3)
        End If

        Dim loc As Point = _getTextPosition(g, "Verdana")
        ' The 16 px shift applies on top of the aligned X, so centred or right-aligned text also
        ' moves right.
        g.DrawString(Value, textFont, textBrush, loc.X + 16, loc.Y)
    End Sub

    ''' <summary>
    ''' Draws a horizontal track through the vertical middle of the control and a 6 x 19 px thumb at
    ''' the position Value takes in 0.._max.
    ''' </summary>
    Private Sub _paintSlider(ByVal g As Graphics)
        Dim bgColor As New Pen(Color.FromArgb(231, 234, 234)), seperatorColor As New Pen(Color.FromArgb(176, 176, 176))

        g.FillRectangle(New SolidBrush(Color.White), _realrect)

        ' Two light lines at mid-height and mid-height + 1 form the track; the darker line above
        ' and the short vertical tick at the left end follow.
        g.DrawLine(bgColor, _rect.X, _rect.Y + CInt(_rect.Height / 2), _rect.X + _rect.Width, _rect.Y + CInt(_rect.Height / 2))
        g.DrawLine(bgColor, _rect.X, _rect.Y + CInt(_rect.Height / 2) + 1, _rect.X + _rect.Width, _rect.Y + CInt(_rect.Height / 2) + 1)

        g.DrawLine(seperatorColor, _rect.X, _rect.Y + CInt(_rect.Height / 2) - 1, _rect.X + _rect.Width, _rect.Y + CInt(_rect.Height / 2) - 1)
        g.DrawLine(seperatorColor, _rect.X, _rect.Y + CInt(_rect.Height / 2) - 1, _rect.X, _rect.Y + CInt(_rect.Height / 2) + 1)

        ' The thumb is 6 px wide, so its left edge ranges over Width - 6. With a width of 206,
        ' _max 100 and _value 50, X is offset by 100; with _max 0 the thumb stays at the left.
        g.DrawImage(My.Resources.slider_slider, _rect.X + If(_max = 0, 0, CInt((_rect.Width - 6) / _max * _value)), _rect.Y + CInt(_rect.Height / 2) - 10, 6, 19)
    End Sub

    ''' <summary>
    ''' A fixed 50 x 50 icon at the control's origin, whatever the control's size.
    ''' </summary>
    Private Sub _paintSound(ByVal g As Graphics)
        g.DrawImage(My.Resources.sound, _rect.X, _rect.Y, 50, 50)
    End Sub

    ''' <summary>
    ''' Draws a grid of _cols header cells and _rows lines of 20 px below a 25 px header, with a 16
    ''' px scroll bar on the right and along the bottom.
    ''' </summary>
    Private Sub _paintTable(ByVal g As Graphics)
        Dim myW As Integer, seperator As Pen = New Pen(Color.FromArgb(128, 128, 128)), text As String() = Split(Value, vbCrLf)
        Dim textBrush As New SolidBrush(Color.Black), textFont As New Font("Verdana", 8, FontStyle.Regular, GraphicsUnit.Point)

        ' Column width excludes the 16 px vertical scroll bar: a width of 216 and 4 columns give
        ' (216 - 16) / 4 = 50 px.
        myW = CInt((_rect.Width - 16) / _cols)

        g.FillRectangle(New SolidBrush(Color.FromArgb(240, 240, 240)), _realrect)
        ' The white cell area is as tall as header plus rows, 25 + 3 * 20 = 85 px for three rows;
        ' the rest stays grey.
        g.FillRectangle(New SolidBrush(Color.White), New Rectangle(_rect.X, _rect.Y, _rect.Width - 16, 25 + (_rows * 20)))

        _setStretchMode(g)

        ' Per column: a vertical separator at its right edge, a stretched header image, the
        ' separator image and its title.
        For i As Integer = 1 To _cols
            g.DrawLine(seperator, _rect.X + (i * myW), _rect.Y, _rect.X + (i * myW), _rect.Y + 25 + (_rows * 20))

            g.DrawImage(My.Resources.table_columnheader, _rect.X + ((i - 1) * myW), _rect.Y, myW, 25)

            g.DrawImageUnscaled(My.Resources.table_columnseperator, _rect.X + (i * myW) - 1, _rect.Y)

            ' Reads title i - 1 of Value; the Cols setter keeps at least _cols titles, so this
            ' index is in range for data set through it.
            g.DrawString(text(i - 1), textFont, textBrush, _rect.X + ((i - 1) * myW) + 3, _rect.Y + 5)
        Next

        ' One horizontal line under each row, at 25 + i * 20 px, stopping before the vertical
        ' scroll bar.
        For i As Integer = 1 To _rows
            g.DrawLine(seperator, _rect.X, _rect.Y + 25 + (i * 20), _rect.X + _rect.Width - 16, _rect.Y + 25 + (i * 20))
        Next

        ' I. Controlls
        g.FillRectangle(New SolidBrush(Color.FromArgb(240, 240, 240)), _rect.X, _rect.Y + _rect.Height - 16, _rect.Width, 16)

        ' The vertical bar runs from below the header down to just above the 16 px horizontal bar.
        g.DrawImage(My.Resources.textarea_fill, _rect.X + _rect.Width - 16, _rect.Y + 25, 16, _rect.Height - 25 - 16)

        g.DrawImageUnscaled(My.Resources.textarea_up, _rect.X + _rect.Width - 16, _rect.Y + 25)
        ' The down arrow sits 32 px above the bottom, directly on top of the horizontal bar; the
        ' right arrow likewise sits 32 px in from the right.
        g.DrawImageUnscaled(My.Resources.textarea_down, _rect.X + _rect.Width - 16, _rect.Y + _rect.Height - 32)

        g.DrawImage(My.Resources.table_scrollfill, _rect.X, _rect.Y + _rect.Height - 16, _rect.Width - 16, 16)
        g.DrawImageUnscaled(My.Resources.table_left, _rect.X, _rect.Y + _rect.Height - 16)
        g.DrawImageUnscaled(My.Resources.table_right, _rect.X + _rect.Width - 32, _rect.Y + _rect.Height - 16)

        _unsetStretchMode(g)

        ' The outline is drawn last so it covers the edges of everything inside.
        g.DrawRectangle(seperator, _realrect)
    End Sub

    ''' <summary>
    ''' Single-line field in the control's own font, with pixel units to match _getTextPosition's
    ''' measurement for fonts other than Verdana.
    ''' </summary>
    Private Sub _paintText(ByVal g As Graphics)
        Dim seperator As Pen = New Pen(Color.FromArgb(171, 173, 179))
        Dim textBrush As New SolidBrush(Color.Black), textFont As New Font(FontName, FontSize, _convertFontMode, GraphicsUnit.Pixel)

        g.FillRectangle(New SolidBrush(Color.White), _realrect)

        Dim tmptext As String = _value
        ' A Password control shows eight PassChar characters instead of its content, whatever its
        ' length; _value is swapped so measuring and drawing both use them.
        If (Type = ControlType.Password) Then _value = StrDup(8, PassChar)

        Dim loc As Point = _getTextPosition(g, FontName, FontSize)
        g.DrawString(Value, textFont, textBrush, loc.X, loc.Y)
        ' Restores the real content, so painting leaves Value unchanged.
        _value = tmptext

        g.DrawRectangle(seperator, _realrect)
    End Sub

    ''' <summary>
    ''' Multi-line text drawn from a fixed 3 px inset with no alignment, beside a 17 px scroll bar
    ''' at the right edge.
    ''' </summary>
    Private Sub _paintTextArea(ByVal g As Graphics)
        Dim seperator As Pen = New Pen(Color.FromArgb(171, 173, 179))
        Dim textBrush As New SolidBrush(Color.Black), textFont As New Font(FontName, FontSize, _convertFontMode, GraphicsUnit.Pixel)

        g.FillRectangle(New SolidBrush(Color.White), _realrect)
        ' DrawString at a point does not wrap, so only the line breaks in Value split the text.
        g.DrawString(Value, textFont, textBrush, _rect.X + 3, _rect.Y + 3)

        _setStretchMode(g)
        ' Only the bar is stretched; the arrow images are drawn after stretch mode has been turned
        ' off.
        g.DrawImage(My.Resources.textarea_fill, _rect.X + _rect.Width - 17, _rect.Y, 17, _rect.Height)
        _unsetStretchMode(g)

        g.DrawImage(My.Resources.textarea_up, _rect.X + _rect.Width - 17, _rect.Y + 1)
        g.DrawImage(My.Resources.textarea_down, _rect.X + _rect.Width - 17, _rect.Y + _rect.Height - 17)

        g.DrawRectangle(seperator, _realrect)
    End Sub
#End Region
#End Region

#Region "Code-Generation"
    ''' <summary>
    ''' The three parts of the generated Java class: field declarations, statements run at
    ''' construction time, and handler method stubs. Each control is asked once per part.
    ''' </summary>
    Public Enum CodeType
        Decleration
        Init
        Methods
    End Enum

    ''' <summary>
    ''' Dispatches to the generator for Type; a Type outside the enum yields an empty string for
    ''' every section.
    ''' </summary>
    Public Overloads Function Code(ByVal codeType As CodeType)
        Select Case Type
            Case ControlType.Button : Return _codeButton(codeType)
            Case ControlType.CharArea : Return _codeCharArea(codeType)
            Case ControlType.Checkbox : Return _codeCheckbox(codeType)
            Case ControlType.Combo : Return _codeCombo(codeType)
            Case ControlType.Image : Return _codeImage(codeType)
            Case ControlType.Label : Return _codeLabel(codeType)
            Case ControlType.Movie : Return _codeMovie(codeType)
            Case ControlType.Password : Return _codePassword(codeType)
            Case ControlType.Progress : Return _codeProgress(codeType)
            Case ControlType.Radio : Return _codeRadio(codeType)
            Case ControlType.RowArea : Return _codeRowArea(codeType)
            Case ControlType.Slider : Return _codeSlider(codeType)
            Case ControlType.Sound : Return _codeSound(codeType)
            Case ControlType.Table : Return _codeTable(codeType)
            Case ControlType.Text : Return _codeText(codeType)
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Declaration emits a Knopf field; Init emits the constructor with bounds and caption plus
    ''' handler registrations; Methods emits the stubs. Init and Methods list the same three events,
    ''' so each registered handler has a stub.
    ''' </summary>
    Private Function _codeButton(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Knopf " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            ' With Name "ok", bounds 10, 20, 80, 25 and Value "Los", this gives ok = new Knopf(10,
            ' 20, 80, 25, "Los"); after eight spaces.
            tmp &= "        " & Name & " = new Knopf(" & Rect.X & ", " & Rect.Y & ", " & Rect.Width & ", " & Rect.Height & ", """ & _javaText(Value) & """);" & vbLf
            tmp += _generateWorkerString("Geklickt", Click)
            tmp += _generateWorkerString("FokusErhalten", FocusGet)
            tmp += _generateWorkerString("FokusVerloren", FocusLost)
        ElseIf codeType = CodeType.Methods Then
            tmp += _generateMethodString("Geklickt", "Mausklick", Click)
            tmp += _generateMethodString("FokusErhalten", "Fokus erhalten", FocusGet)
            tmp += _generateMethodString("FokusVerloren", "Fokus verloren", FocusLost)
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' A Zeichenbereich with its initial text, non-default font settings and four events, listed
    ''' alike in Init and Methods.
    ''' </summary>
    Private Function _codeCharArea(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Zeichenbereich " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            tmp &= "        " & Name & " = new Zeichenbereich(" & Rect.X & ", " & Rect.Y & ", " & Rect.Width & ", " & Rect.Height & ", """ & _javaText(Value) & """);" & vbLf
            tmp += _generateFontString()
            tmp += _generateWorkerString("InhaltGeaendert", ContentChanged)
            tmp += _generateWorkerString("MarkierungGeaendert", SelectionChanged)
            tmp += _generateWorkerString("FokusErhalten", FocusGet)
            tmp += _generateWorkerString("FokusVerloren", FocusLost)
        ElseIf codeType = CodeType.Methods Then
            tmp += _generateMethodString("InhaltGeaendert", "Inhalt geändert", ContentChanged)
            tmp += _generateMethodString("MarkierungGeaendert", "Markierung geändert", SelectionChanged)
            tmp += _generateMethodString("FokusErhalten", "Fokus erhalten", FocusGet)
            tmp += _generateMethodString("FokusVerloren", "Fokus verloren", FocusLost)
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' A Schalter with its caption; it is switched on in the generated code only when Checked is 1.
    ''' </summary>
    Private Function _codeCheckbox(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Schalter " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            tmp &= "        " & Name & " = new Schalter(" & Rect.X & ", " & Rect.Y & ", " & Rect.Width & ", " & Rect.Height & ", """ & _javaText(Value) & """);" & vbLf
            If Checked = 1 Then tmp &= "        " & Name & ".schalteAn(); // Schalter aktivieren" & vbLf
            tmp += _generateWorkerString("Geklickt", Click)
            tmp += _generateWorkerString("FokusErhalten", FocusGet)
            tmp += _generateWorkerString("FokusVerloren", FocusLost)
        ElseIf codeType = CodeType.Methods Then
            tmp += _generateMethodString("Geklickt", "An- / Ausgeschaltet", Click)
            tmp += _generateMethodString("FokusErhalten", "Fokus erhalten", FocusGet)
            tmp += _generateMethodString("FokusVerloren", "Fokus verloren", FocusLost)
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' An Auswahl whose constructor takes only bounds; each CRLF-separated line of Value is
    ''' appended as an entry.
    ''' </summary>
    Private Function _codeCombo(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Auswahl " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            tmp &= "        " & Name & " = new Auswahl(" & Rect.X & ", " & Rect.Y & ", " & Rect.Width & ", " & Rect.Height & ");" & vbLf
            Dim splitted() As String = Split(Value, vbCrLf)
            ' Without this test an empty Value would still emit one haengeAn("") call, because
            ' Split returns one empty element.
            If (Value <> "") Then
                For i As Integer = 0 To splitted.Count - 1
                    tmp &= "        " & Name & ".haengeAn(""" & _javaText(splitted(i)) & """);" & vbLf
                Next
            End If
            tmp += _generateWorkerString("Geaendert", Changed)
            tmp += _generateWorkerString("FokusErhalten", FocusGet)
            tmp += _generateWorkerString("FokusVerloren", FocusLost)
        ElseIf codeType = CodeType.Methods Then
            tmp += _generateMethodString("Geaendert", "Eintrag geändert", Changed)
            tmp += _generateMethodString("FokusErhalten", "Fokus erhalten", FocusGet)
            tmp += _generateMethodString("FokusVerloren", "Fokus verloren", FocusLost)
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' A Bild with bounds; the image path from Value is loaded only when set. No events are
    ''' generated, so Methods yields nothing.
    ''' </summary>
    Private Function _codeImage(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Bild " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            tmp &= "        " & Name & " = new Bild(" & Rect.X & ", " & Rect.Y & ", " & Rect.Width & ", " & Rect.Height & ");" & vbLf
            If (Value <> "") Then
                tmp &= "        " & Name & ".ladeBild(""" & _javaText(Value) & """);" & vbLf
            End If
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' An Etikett with caption and alignment; it has no events, so the Methods section is empty.
    ''' </summary>
    Private Function _codeLabel(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Etikett " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            tmp &= "        " & Name & " = new Etikett(" & Rect.X & ", " & Rect.Y & ", " & Rect.Width & ", " & Rect.Height & ", """ & _javaText(Value) & """);" & vbLf
            tmp += _generateAlignString()
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' A Film constructor takes no bounds, so Rect does not appear in generated code for this type.
    ''' </summary>
    Private Function _codeMovie(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Film " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            tmp &= "        " & Name & " = new Film();" & vbLf
            If (Value <> "") Then
                tmp &= "        " & Name & ".ladeFilm(""" & _javaText(Value) & """);" & vbLf
            End If
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' A Kennwortfeld gets PassChar instead of content; _javaText escapes it for the single-quoted
    ''' literal, and a NUL PassChar becomes '\0'.
    ''' </summary>
    Private Function _codePassword(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Kennwortfeld " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            tmp &= "        " & Name & " = new Kennwortfeld(" & Rect.X & ", " & Rect.Y & ", " & Rect.Width & ", " & Rect.Height & ", '" & _javaText(PassChar) & "');" & vbLf
            tmp += _generateAlignString()
            tmp += _generateFontString()
            tmp += _generateWorkerString("InhaltGeaendert", ContentChanged)
            tmp += _generateWorkerString("InhaltBestaetigt", ContentValidate)
            tmp += _generateWorkerString("FokusErhalten", FocusGet)
            tmp += _generateWorkerString("FokusVerloren", FocusLost)
        ElseIf codeType = CodeType.Methods Then
            tmp += _generateMethodString("InhaltGeaendert", "Inhalt geändert", ContentChanged)
            tmp += _generateMethodString("InhaltBestaetigt", "Inhalt bestätigt", ContentValidate)
            tmp += _generateMethodString("FokusErhalten", "Fokus erhalten", FocusGet)
            tmp += _generateMethodString("FokusVerloren", "Fokus verloren", FocusLost)
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' A Fortschrittsbalken takes bounds, Min and Max in its constructor and its value in a
    ''' separate setzeWert call.
    ''' </summary>
    Private Function _codeProgress(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Fortschrittsbalken " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            tmp &= "        " & Name & " = new Fortschrittsbalken(" & Rect.X & ", " & Rect.Y & ", " & Rect.Width & ", " & Rect.Height & ", " & Min & ", " & Max & ");" & vbLf
            ' Value is written without quotes or escaping, so the generated call is valid only
            ' when Value holds a number.
            tmp &= "        " & Name & ".setzeWert(" & Value & ");" & vbLf
            tmp += _generateWorkerString("FokusErhalten", FocusGet)
            tmp += _generateWorkerString("FokusVerloren", FocusLost)
        ElseIf codeType = CodeType.Methods Then
            tmp += _generateMethodString("FokusErhalten", "Fokus erhalten", FocusGet)
            tmp += _generateMethodString("FokusVerloren", "Fokus verloren", FocusLost)
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' A Radioknopf with its caption, selected in the generated code only when Checked is 1.
    ''' </summary>
    Private Function _codeRadio(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Radioknopf " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            tmp &= "        " & Name & " = new Radioknopf(" & Rect.X & ", " & Rect.Y & ", " & Rect.Width & ", " & Rect.Height & ", """ & _javaText(Value) & """);" & vbLf
            If Checked = 1 Then
                tmp &= "        " & Name & ".waehle();" & vbLf
            End If
            tmp += _generateWorkerString("Geklickt", Click)
            tmp += _generateWorkerString("FokusErhalten", FocusGet)
            tmp += _generateWorkerString("FokusVerloren", FocusLost)
        ElseIf codeType = CodeType.Methods Then
            tmp += _generateMethodString("Geklickt", "Mausklick", Click)
            tmp += _generateMethodString("FokusErhalten", "Fokus erhalten", FocusGet)
            tmp += _generateMethodString("FokusVerloren", "Fokus verloren", FocusLost)
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' Same layout as _codeCharArea, but for a Zeilenbereich.
    ''' </summary>
    Private Function _codeRowArea(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Zeilenbereich " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            tmp &= "        " & Name & " = new Zeilenbereich(" & Rect.X & ", " & Rect.Y & ", " & Rect.Width & ", " & Rect.Height & ", """ & _javaText(Value) & """);" & vbLf
            tmp += _generateFontString()
            tmp += _generateWorkerString("InhaltGeaendert", ContentChanged)
            tmp += _generateWorkerString("MarkierungGeaendert", SelectionChanged)
            tmp += _generateWorkerString("FokusErhalten", FocusGet)
            tmp += _generateWorkerString("FokusVerloren", FocusLost)
        ElseIf codeType = CodeType.Methods Then
            tmp += _generateMethodString("InhaltGeaendert", "Inhalt geändert", ContentChanged)
            tmp += _generateMethodString("MarkierungGeaendert", "Markierung geändert", SelectionChanged)
            tmp += _generateMethodString("FokusErhalten", "Fokus erhalten", FocusGet)
            tmp += _generateMethodString("FokusVerloren", "Fokus verloren", FocusLost)
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' A Regler takes bounds followed by value, Min and Max; Value is written raw as a number, as
    ''' in _codeProgress.
    ''' </summary>
    Private Function _codeSlider(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Regler " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            tmp &= "        " & Name & " = new Regler(" & Rect.X & ", " & Rect.Y & ", " & Rect.Width & ", " & Rect.Height & ", " & Value & ", " & Min & ", " & Max & ");" & vbLf
            tmp += _generateWorkerString("Geaendert", Changed)
            tmp += _generateWorkerString("FokusErhalten", FocusGet)
            tmp += _generateWorkerString("FokusVerloren", FocusLost)
        ElseIf codeType = CodeType.Methods Then
            tmp += _generateMethodString("Geaendert", "Eintrag geändert", Changed)
            tmp += _generateMethodString("FokusErhalten", "Fokus erhalten", FocusGet)
            tmp += _generateMethodString("FokusVerloren", "Fokus verloren", FocusLost)
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' A Ton takes no bounds; the sound path is loaded only when Value is set, and no events are
    ''' generated.
    ''' </summary>
    Private Function _codeSound(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Ton " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            tmp &= "        " & Name & " = new Ton();" & vbLf
            If (Value <> "") Then
                tmp &= "        " & Name & ".ladeTon(""" & _javaText(Value) & """);" & vbLf
            End If
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' A Tabelle is built with Rows and Cols, then each column gets its title, numbered from 1 in
    ''' the generated call.
    ''' </summary>
    Private Function _codeTable(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Tabelle " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            Dim ctext() As String = Split(Value, vbCrLf), i As Integer
            tmp &= "        " & Name & " = new Tabelle(" & Rect.X & ", " & Rect.Y & ", " & Rect.Width & ", " & Rect.Height & ", " & Rows & ", " & Cols & ");" & vbLf
            ' Reads ctext(0) to ctext(Cols - 1), relying on Value holding at least Cols titles as
            ' the Cols setter keeps it.
            For i = 1 To Cols
                tmp &= "        " & Name & ".setzeSpaltentitelAn(""" & _javaText(ctext(i - 1)) & """, " & i & ");" & vbLf
            Next
            tmp += _generateWorkerString("InhaltGeaendert", ContentChanged)
            tmp += _generateWorkerString("MarkierungGeaendert", SelectionChanged)
            tmp += _generateWorkerString("FokusErhalten", FocusGet)
            tmp += _generateWorkerString("FokusVerloren", FocusLost)
        ElseIf codeType = CodeType.Methods Then
            tmp += _generateMethodString("InhaltGeaendert", "Inhalt geändert", ContentChanged)
            tmp += _generateMethodString("MarkierungGeaendert", "Zelle(n) markiert", SelectionChanged)
            tmp += _generateMethodString("FokusErhalten", "Fokus erhalten", FocusGet)
            tmp += _generateMethodString("FokusVerloren", "Fokus verloren", FocusLost)
        End If

        Return tmp
    End Function

    ''' <summary>
    ''' A Textfeld with its initial text, alignment, non-default font settings and four events.
    ''' </summary>
    Private Function _codeText(ByVal codeType As CodeType)
        Dim tmp As String = ""

        If codeType = CodeType.Decleration Then
            tmp &= "    private Textfeld " & Name & ";" & vbLf
        ElseIf codeType = CodeType.Init Then
            tmp &= "        " & Name & " = new Textfeld(" & Rect.X & ", " & Rect.Y & ", " & Rect.Width & ", " & Rect.Height & ", """ & _javaText(Value) & """);" & vbLf
            tmp += _generateAlignString()
            tmp += _generateFontString()
            tmp += _generateWorkerString("InhaltGeaendert", ContentChanged)
            tmp += _generateWorkerString("InhaltBestaetigt", ContentValidate)
            tmp += _generateWorkerString("FokusErhalten", FocusGet)
            tmp += _generateWorkerString("FokusVerloren", FocusLost)
        ElseIf codeType = CodeType.Methods Then
            tmp += _generateMethodString("InhaltGeaendert", "Inhalt geändert", ContentChanged)
            tmp += _generateMethodString("InhaltBestaetigt", "Inhalt bestätigt", ContentValidate)
            tmp += _generateMethodString("FokusErhalten", "Fokus erhalten", FocusGet)
            tmp += _generateMethodString("FokusVerloren", "Fokus verloren", FocusLost)
        End If

        Return tmp
    End Function
#End Region

#Region "Handle with strings"
    ''' <summary>
    ''' Writes every stored field in the order LoadCode reads them, NUL-separated, so the two
    ''' methods must change together.
    ''' </summary>
    Public Function GenerateSaveCode() As String
        Dim tmp As String = ""

        ' Bounds go into one field as X/Y/Width/Height, e.g. "10/20/80/25".
        tmp += _rect.X & "/" & _rect.Y & "/" & _rect.Width & "/" & _rect.Height & vbNullChar

        tmp += _name & vbNullChar
        ' The enum is written as its number, e.g. 2 for Button.
        tmp += _type & vbNullChar
        tmp += _value & vbNullChar
        tmp += _align & vbNullChar
        tmp += _fontsize & vbNullChar
        tmp += _fontname & vbNullChar
        tmp += _fontmode & vbNullChar
        ' A PassChar that is NUL, as an emptied row leaves it, is written as an empty field.
        tmp += Replace(_passchar, vbNullChar, "") & vbNullChar
        tmp += _checked & vbNullChar
        tmp += _min & vbNullChar
        tmp += _max & vbNullChar
        tmp += _rows & vbNullChar
        tmp += _cols & vbNullChar
        tmp += _radiogroup & vbNullChar

        ' Events
        tmp += _focusget & vbNullChar
        tmp += _focuslost & vbNullChar
        tmp += _click & vbNullChar
        tmp += _contentchanged & vbNullChar
        tmp += _contentvalidate & vbNullChar
        tmp += _selectionchanged & vbNullChar
        ' The last field is followed by Chr(1) instead of NUL, closing the record.
        tmp += _changed & Chr(1)

        Return tmp
    End Function

    ''' <summary>
    ''' Expects the GenerateSaveCode layout with at least 22 NUL-separated fields. Strings become
    ''' numbers through implicit conversion, so a non-numeric field throws. Every field but Min, Max
    ''' and Cols goes through its property setter, so the clamps on FontSize and Rows apply on load.
    ''' </summary>
    Public Sub LoadCode(ByVal code As String)
        Dim zeile() As String, teil() As String

        ' Field positions 0 to 21 match the order written by GenerateSaveCode.
        zeile = Split(code, vbNullChar)
        ' The first field splits on "/" into X, Y, Width and Height.
        teil = Split(zeile(0), "/")

        ' Goes through the Rect setter, so RectInternalAccess also handles loaded bounds.
        Rect = New Rectangle(teil(0), teil(1), teil(2), teil(3))
        Name = zeile(1)
        ' The number converts back into a ControlType, the same values listed in the enum.
        Type = zeile(2)
        Value = zeile(3)

        Align = zeile(4)
        FontSize = zeile(5)
        FontName = zeile(6)
        FontMode = zeile(7)
        ' The field is converted to a single Char.
        PassChar = zeile(8)

        Checked = zeile(9)
        ' Min, Max and Cols are stored as saved: their setters would rewrite Value and each other.
        _min = zeile(10)
        _max = zeile(11)
        Rows = zeile(12)
        _cols = zeile(13)
        RadioGroup = zeile(14)

        ' Events
        FocusGet = zeile(15)
        FocusLost = zeile(16)
        Click = zeile(17)
        ContentChanged = zeile(18)
        ContentValidate = zeile(19)
        SelectionChanged = zeile(20)
        Changed = zeile(21)

    End Sub
#End Region

#Region "Private Utility Functions"
    ''' <summary>
    ''' True when Value names a file that exists; a relative path is resolved against the current
    ''' directory.
    ''' </summary>
    Private Function _checkImage() As Boolean
        Return IO.File.Exists(Value)
    End Function

    Private Function _convertFontMode() As FontStyle 'Schriftstil int zu Fontstyle.
        ' 0 regular, 1 bold, 2 italic, 3 both. Any other value reaches End Function and returns
        ' the enum default, FontStyle.Regular.
        Select Case FontMode
            Case 0 : Return FontStyle.Regular
            Case 1 : Return FontStyle.Bold
            Case 2 : Return FontStyle.Italic
            Case 3 : Return FontStyle.Bold Or FontStyle.Italic
        End Select
    End Function

    ''' <summary>
    ''' Nearest-neighbour sampling and half-pixel offset make stretched images repeat their pixels
    ''' sharply; every call is paired with _unsetStretchMode.
    ''' </summary>
    Private Sub _setStretchMode(ByVal g As Graphics)
        g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
        g.PixelOffsetMode = Drawing2D.PixelOffsetMode.Half
    End Sub

    ''' <summary>
    ''' Restores bilinear sampling and the default pixel offset, which the unscaled images and text
    ''' drawn later use.
    ''' </summary>
    Private Sub _unsetStretchMode(ByVal g As Graphics)
        g.InterpolationMode = Drawing2D.InterpolationMode.Bilinear
        g.PixelOffsetMode = Drawing2D.PixelOffsetMode.Default
    End Sub

    ''' <summary>
    ''' Returns where Value's top-left corner goes so it sits at the stored alignment and centred
    ''' vertically in _rect.
    ''' </summary>
    Private Function _getTextPosition(ByVal g As Graphics, Optional ByVal fname As String = "Verdana", Optional ByVal fsize As Integer = 8) As Point
        ' Verdana is measured in points and any other font in pixels, matching how each paint
        ' routine creates its font.
        Dim loc As Point, textFont As New Font(fname, fsize, FontStyle.Regular, IIf(fname = "Verdana", GraphicsUnit.Point, GraphicsUnit.Pixel)), textlen As SizeF = g.MeasureString(Value, textFont)

        ' With X 10, width 100 and text 40 px wide: 1 gives 13, 2 gives 10 + 30 = 40, 3 gives 67.
        ' Any other Align leaves X at 0, the left of the surface.
        Select Case _align
            Case 1 : loc.X = _rect.X + 3
            Case 2 : loc.X = _rect.X + ((_rect.Width - textlen.Width) / 2)
            Case 3 : loc.X = _rect.X + _rect.Width - 3 - textlen.Width
        End Select

        ' With Y 20, height 30 and text 14 px tall, Y is 20 + 8 = 28.
        loc.Y = _rect.Y + ((_rect.Height - textlen.Height) / 2)

        Return loc
    End Function

    Private Function _generateWorkerString(ByVal eventName As String, ByVal enabled As Integer)
        ' With Name "ok" and Click 1, "Geklickt" gives ok.setzeBearbeiterGeklickt("okGeklickt");.
        ' Any flag other than 1 gives an empty string.
        If (enabled = 1) Then Return "        " & Name & ".setzeBearbeiter" & eventName & "(""" & Name & eventName & """);" & vbLf
        Return ""
    End Function

    ''' <summary>
    ''' Text as it stands inside a Java string or char literal: backslashes, quotes and apostrophes
    ''' are escaped, each line break becomes \n and a NUL, as an emptied PassChar, \0. Sag "Hallo"
    ''' becomes Sag \"Hallo\".
    ''' </summary>
    Private Function _javaText(ByVal text As String) As String
        ' Backslashes are doubled first, so the backslashes added before quotes and apostrophes
        ' are not doubled again.
        text = Replace(Replace(Replace(text, "\", "\\"), """", "\"""), "'", "\'")
        ' CRLF is replaced before CR and LF, so a Windows line break becomes one \n rather than
        ' two.
        Return Replace(Replace(Replace(Replace(text, vbCrLf, "\n"), vbCr, "\n"), vbLf, "\n"), vbNullChar, "\0")
    End Function

    ''' <summary>
    ''' Produces the empty Java method whose name _generateWorkerString registers. Both use Name
    ''' &amp; eventName, so the two must stay in step.
    ''' </summary>
    Private Function _generateMethodString(ByVal eventName As String, ByVal description As String, ByVal enabled As Integer)
        ' With Name "ok", "Geklickt" produces public void okGeklickt() { holding one comment line
        ' with the description, then a blank line.
        If (enabled = 1) Then Return "    public void " & Name & eventName & "() {" & vbLf & "        // Methodeninhalt für das Ereignis """ & description & """" _
                & vbLf & "    }" & vbLf & vbLf
        Return ""
    End Function

    Private Function _generateAlignString()
        ' Align 1 is the default and emits nothing; 2 gives MITTE, and any other value, 0
        ' included, gives RECHTS.
        If (Align <> 1) Then Return "        " & Name & ".setzeAusrichtung(Ausrichtung." & IIf(Align = 2, "MITTE", "RECHTS") & "); // " & IIf(Align = 2, "Mittig", "Rechtsbündig") & " ausrichten" & vbLf
        Return ""
    End Function

    Private Function _generateFontString()
        Dim tmp As String = ""
        ' Helvetica is treated as the default and emits nothing; Arial gives ARIAL and every other
        ' name gives TIMESROMAN.
        If (FontName <> "Helvetica") Then tmp = "        " & Name & ".setzeSchriftart(Schrift." & IIf(FontName = "Arial", "ARIAL", "TIMESROMAN") & "); // Schriftart: " & IIf(FontName = "Arial", "Arial", "Times New Roman") & vbLf
        ' Size 12 is the default; any other size is written as a setzeSchriftgroesse call.
        If (FontSize <> 12) Then tmp &= "        " & Name & ".setzeSchriftgroesse(" & FontSize & "); // Schriftgröße " & FontSize & " setzen" & vbLf
        ' Mode 0 emits nothing; 1 gives FETT, 2 KURSIV, and any other value KURSIVFETT.
        If (FontMode <> 0) Then tmp += "        " & Name & ".setzeSchriftstil(Schrift." & IIf(FontMode = 1, "FETT", IIf(FontMode = 2, "KURSIV", "KURSIVFETT")) & "); // Schriftstil festlegen" & vbLf
        Return tmp
    End Function
#End Region

#Region "Other functions"
    ''' <summary>
    ''' Tests the mouse position against _realrect, the same rectangle the paint routines fill.
    ''' </summary>
    Public Function HitTest(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        Return _realrect.Contains(e.Location)
    End Function

    ''' <summary>
    ''' MemberwiseClone gives a shallow copy: value fields such as the rectangles are duplicated and
    ''' string fields share their instances.
    ''' </summary>
    Public Function Clone()
        Return MemberwiseClone()
    End Function
#End Region
End Class
