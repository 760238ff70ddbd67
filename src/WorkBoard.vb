''' <summary>
''' The design board. It shows the placed elements over a grid, places a new element of the current
''' tool where the empty board is clicked, and selects and moves elements with the mouse.
''' </summary>
Public Class WorkBoard

    ' Abstand der Gitterpunkte in Pixeln
    Private Const GridSize As Integer = 10

    ' The Java class of each ControlType number; new elements are named "hat" & class & number.
    Private Shared ReadOnly _typeNames() As String = {"", "Etikett", "Knopf", "Textfeld", "Zeichenbereich", "Zeilenbereich", "Kennwortfeld", "Schalter", "Radioknopf", "Auswahl", "Regler", "Fortschrittsbalken", "Tabelle", "Bild", "Ton", "Film"}
    Private Shared ReadOnly _typeSizes() As Size = {Size.Empty, New Size(100, 20), New Size(100, 25), New Size(120, 22), New Size(150, 80), New Size(150, 80), New Size(120, 22), New Size(120, 23), New Size(120, 23), New Size(120, 22), New Size(150, 30), New Size(150, 20), New Size(216, 150), New Size(50, 50), New Size(50, 50), New Size(50, 50)}

    Private _controls As New Collection
    Private _alignOnGrid, _showGrid As Boolean

    ' The drawn picture of all elements; painting shows it, SaveSnapshot draws it anew.
    Private _snapshot As Bitmap

    ' The element under the pressed mouse button and where it was grabbed.
    Private _dragged As MasterControl = Nothing
    Private _dragOffset As Point
    Private _moved As Boolean

    ''' <summary>
    ''' The element now selected, or Nothing.
    ''' </summary>
    Public Event ControlChanged(ByRef mc As MasterControl)

    ''' <summary>
    ''' Raised before the board itself changes its elements, so the state before can be stored.
    ''' </summary>
    Public Event PropertyChanged()

    Public Property AlignOnGrid() As Boolean
        Get
            Return _alignOnGrid
        End Get
        Set(ByVal value As Boolean)
            _alignOnGrid = value
        End Set
    End Property

    Public Property ShowGrid() As Boolean
        Get
            Return _showGrid
        End Get
        Set(ByVal value As Boolean)
            _showGrid = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Setting it replaces what the board holds and shows; the property list is emptied, since its
    ''' element is no longer on the board.
    ''' </summary>
    Public Property WorkBoardControls() As Collection
        Get
            Return _controls
        End Get
        Set(ByVal value As Collection)
            _controls = value
            _dragged = Nothing
            SaveSnapshot()
            Invalidate()
            RaiseEvent ControlChanged(Nothing)
        End Set
    End Property

    Public Sub SaveSnapshot()
        If Not _snapshot Is Nothing Then _snapshot.Dispose()
        _snapshot = Nothing
        If Width < 1 Or Height < 1 Then Return

        _snapshot = New Bitmap(Width, Height)
        Using g As Graphics = Graphics.FromImage(_snapshot)
            For Each mc As MasterControl In _controls
                mc.PaintControl(g)
            Next
        End Using
    End Sub

    Public Sub RadioClearStates(ByVal group As Integer)
        For Each mc As MasterControl In _controls
            If mc.Type = MasterControl.ControlType.Radio And mc.RadioGroup = group Then mc.Checked = 0
        Next
    End Sub

    ''' <summary>
    ''' A checked radio moves into group, so the radios already there are unchecked.
    ''' </summary>
    Public Sub RadioGroupChange(ByVal group As Integer)
        RadioClearStates(group)
    End Sub

    Public Sub NewProject()
        WorkBoardControls = New Collection
    End Sub

    Public Function GenerateSaveCode() As String
        Dim tmp As String = ""
        For Each mc As MasterControl In _controls
            tmp &= mc.GenerateSaveCode()
        Next
        Return tmp
    End Function

    ''' <summary>
    ''' Each record ends with Chr(1), as MasterControl.GenerateSaveCode writes it.
    ''' </summary>
    Public Sub LoadCode(ByVal code As String)
        Dim controls As New Collection
        For Each record As String In Split(code, Chr(1))
            If record <> "" Then
                Dim mc As New MasterControl
                mc.LoadCode(record)
                controls.Add(mc)
            End If
        Next
        WorkBoardControls = controls
    End Sub

#Region "Maus"
    Private Sub WorkBoard_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return

        ' The element drawn last lies on top, so the search runs backwards.
        Dim hit As MasterControl = Nothing
        For i As Integer = _controls.Count To 1 Step -1
            If _controls(i).HitTest(e) Then
                hit = _controls(i)
                Exit For
            End If
        Next

        ' Tool 0 is the mouse, which only selects.
        If hit Is Nothing And _currentTool >= MasterControl.ControlType.Label And _currentTool <= MasterControl.ControlType.Movie Then
            RaiseEvent PropertyChanged()
            hit = _newControl(_alignPoint(e.Location))
            _controls.Add(hit)
            SaveSnapshot()
        End If

        For Each mc As MasterControl In _controls
            mc.Selected = mc Is hit
        Next

        _dragged = hit
        _moved = False
        If Not hit Is Nothing Then _dragOffset = New Point(e.X - hit.Rect.X, e.Y - hit.Rect.Y)

        ' The marks are drawn over the picture, so a new selection only needs a repaint.
        Invalidate()
        RaiseEvent ControlChanged(hit)
    End Sub

    Private Sub WorkBoard_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If _dragged Is Nothing Or e.Button <> Windows.Forms.MouseButtons.Left Then Return

        Dim pos As Point = _alignPoint(New Point(e.X - _dragOffset.X, e.Y - _dragOffset.Y))
        If pos = _dragged.Rect.Location Then Return

        ' Only the first step of a move stores the state before it.
        If Not _moved Then
            RaiseEvent PropertyChanged()
            _moved = True
        End If

        _dragged.Rect = New Rectangle(pos, _dragged.Rect.Size)
        SaveSnapshot()
        Invalidate()
    End Sub

    Private Sub WorkBoard_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' The list shows the new position.
        If Not _dragged Is Nothing And _moved Then RaiseEvent ControlChanged(_dragged)
        _dragged = Nothing
    End Sub
#End Region

    Private Sub WorkBoard_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If _showGrid Then
            Using b As New SolidBrush(Color.FromArgb(190, 190, 190))
                For x As Integer = 0 To Width Step GridSize
                    For y As Integer = 0 To Height Step GridSize
                        e.Graphics.FillRectangle(b, x, y, 1, 1)
                    Next
                Next
            End Using
        End If

        If Not _snapshot Is Nothing Then e.Graphics.DrawImageUnscaled(_snapshot, 0, 0)

        ' Die Markierung umrahmt jedes ausgewählte Element.
        Using p As New Pen(Color.FromArgb(51, 153, 255))
            p.DashStyle = Drawing2D.DashStyle.Dash
            For Each mc As MasterControl In _controls
                If mc.Selected Then e.Graphics.DrawRectangle(p, mc.Rect.X - 2, mc.Rect.Y - 2, mc.Rect.Width + 3, mc.Rect.Height + 3)
            Next
        End Using
    End Sub

    Private Sub WorkBoard_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        SaveSnapshot()
        Invalidate()
    End Sub

    Private Function _alignPoint(ByVal p As Point) As Point
        If Not _alignOnGrid Then Return p
        Return New Point(CInt(Math.Round(p.X / GridSize)) * GridSize, CInt(Math.Round(p.Y / GridSize)) * GridSize)
    End Function

    ''' <summary>
    ''' A new element of the current tool's type at pos, with values that every paint and code path
    ''' can use: the generator's default font, a unique name, and for a table titles for its Cols.
    ''' </summary>
    Private Function _newControl(ByVal pos As Point) As MasterControl
        Dim mc As New MasterControl
        Dim prefix As String = "hat" & _typeNames(_currentTool)
        Dim n As Integer = 0, used As Boolean = True

        Do While used
            n += 1
            used = False
            For Each c As MasterControl In _controls
                If c.Name = prefix & n Then used = True
            Next
        Loop

        mc.Type = _currentTool
        mc.Name = prefix & n
        mc.Rect = New Rectangle(pos, _typeSizes(_currentTool))
        mc.Align = 1
        mc.FontName = "Helvetica"
        mc.FontSize = 12
        mc.FontMode = 0
        mc.PassChar = "*"
        mc.Max = 100
        mc.Min = 0
        mc.Rows = 5
        mc.RadioGroup = 1
        mc.Value = ""

        Select Case mc.Type
            Case MasterControl.ControlType.Label, MasterControl.ControlType.Button, MasterControl.ControlType.Text, MasterControl.ControlType.Checkbox, MasterControl.ControlType.Radio
                mc.Value = _typeNames(_currentTool)
            Case MasterControl.ControlType.Slider, MasterControl.ControlType.Progress
                mc.Value = "0"
            Case MasterControl.ControlType.Table
                mc.Value = "A"
                mc.Cols = 3
        End Select

        Return mc
    End Function

End Class
