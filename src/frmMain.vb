''' <summary>
''' Main window of a visual form designer. Toolbar buttons pick the control type stored in
''' _currentTool. The work board (wbControls) and the property list (proList) report changes through
''' events, and each change pushes a copy of the control collection onto _controlundo; Undo and Redo
''' move snapshots between _controlundo and _controlredo. Saving builds a text of header fields and
''' the work board's own save code, Base64-encodes it and prefixes its md5; LoadCode checks and
''' unpacks that layout in reverse. The code tab regenerates its source from the current controls
''' each time it is clicked or printed.
''' </summary>
Public Class frmMain

#Region "Formereignisse"

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Titelleiste mit Versionsinfo füllen
        Me.Text = "RenriDex - Version " & GetVersion()

        ' The image lists are built at run time, so the keys added here ("tb_collapse",
        ' "tb_extend", "tab_designer", "tab_code") are the only ones the ImageKey assignments in
        ' this class can use; renaming a key breaks those lookups.
        tsToolbar.ImageList = New ImageList()
        tsToolbar.ImageList.Images.Add("tb_collapse", My.Resources.tb_collapse)
        tsToolbar.ImageList.Images.Add("tb_extend", My.Resources.tb_extend)

        tabProjects.ImageList = New ImageList()
        tabProjects.ImageList.Images.Add("tab_designer", My.Resources.tab_designer)
        tabProjects.ImageList.Images.Add("tab_code", My.Resources.tab_code)

        tbpProject.ImageKey = "tab_designer"
        tbpCode.ImageKey = "tab_code"

        ' Toolauswahl zurücksetzen
        tsbToolbarLabel.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        ' The label tool, matching the button highlighted above.
        _currentTool = MasterControl.ControlType.Label

    End Sub

    ''' <summary>
    ''' The button's own caption serves as the collapsed/expanded state, so the caption strings
    ''' compared and assigned here must stay identical, and the menu item is given the same caption
    ''' to stay in sync.
    ''' </summary>
    Private Sub tsSwitchToolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSwitchToolbar.Click

        ' Item einfahren
        If tsSwitchToolbar.Text = "Toolbar einfahren" Then
            ' SwitchToolbar
            tsSwitchToolbar.Text = "Toolbar ausfahren"
            ' Keep the menu caption equal to the button caption; mnuViewSwitchToolbar_Click
            ' forwards to this handler and relies on the shared state.
            mnuViewSwitchToolbar.Text = "Toolbar ausfahren"
            tsSwitchToolbar.ImageKey = "tb_extend"
        Else
            ' Toolbar
            tsSwitchToolbar.Text = "Toolbar einfahren"
            mnuViewSwitchToolbar.Text = "Toolbar einfahren"
            tsSwitchToolbar.ImageKey = "tb_collapse"
        End If

        ' Toolbuttons einfahren / ausfahren
        Dim obj As Object
        ' Items are typed as Object and members are reached by late binding. Only ToolStripButtons
        ' are toggled: a button showing only its image gains its text, and any other display style
        ' is reset to image-only.
        For Each obj In tsToolbar.Items
            If TypeOf (obj) Is ToolStripButton Then
                If obj.DisplayStyle = ToolStripItemDisplayStyle.Image Then
                    obj.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Else
                    obj.DisplayStyle = ToolStripItemDisplayStyle.Image
                End If
            End If
        Next

    End Sub

#End Region

#Region "Toolsauswahl"

    ''' <summary>
    ''' Removes the highlight from every toolbar button so that exactly one tool button appears
    ''' selected after each tool click handler.
    ''' </summary>
    Private Sub _clearToolbox()

        ' Alle Toolbuttons zurücksetzen
        Dim obj As Object
        For Each obj In tsToolbar.Items
            If TypeOf (obj) Is ToolStripButton Then
                obj.BackColor = System.Drawing.SystemColors.Control
            End If
        Next

    End Sub

    Private Sub tsbToolbarMouse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarMouse.Click

        ' Clear first, then highlight the clicked button with the same light blue used at load, so
        ' the previous tool's highlight never remains.
        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        ' The mouse button stores 0 rather than a ControlType member.
        _currentTool = 0

    End Sub

    Private Sub tsbToolbarLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarLabel.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.Label

    End Sub

    Private Sub tsbToolbarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarButton.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.Button


    End Sub

    Private Sub tsbToolbarTextfield_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarTextfield.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.Text


    End Sub

    Private Sub tsbToolbarChararea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarChararea.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.CharArea


    End Sub

    Private Sub tsbToolbarLinearea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarLinearea.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.RowArea


    End Sub

    Private Sub tsbToolbarPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarPassword.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.Password


    End Sub

    Private Sub tsbToolbarCheckbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarCheckbox.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.Checkbox


    End Sub

    Private Sub tsbToolbarRadio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarRadio.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.Radio


    End Sub

    Private Sub tsbToolbarCombo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarCombo.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.Combo


    End Sub

    Private Sub tsbToolbarSlider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarSlider.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.Slider

    End Sub

    Private Sub tsbToolbarProgress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarProgress.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.Progress

    End Sub

    Private Sub tsbToolbarTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarTable.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.Table

    End Sub

    Private Sub tsbToolbarImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarImage.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.Image

    End Sub

    Private Sub tsbToolbarSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarSound.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.Sound

    End Sub

    Private Sub tsbToolbarMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbToolbarMovie.Click

        _clearToolbox()
        sender.BackColor = System.Drawing.Color.FromArgb(153, 204, 255)
        _currentTool = MasterControl.ControlType.Movie

    End Sub

#End Region

#Region "TabControl"

    ''' <summary>
    ''' Finds the clicked tab by hit-testing each tab rectangle against the mouse position; only the
    ''' left button counts.
    ''' </summary>
    Private Sub tabProjects_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tabProjects.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then

            Dim i As Integer
            For i = 0 To tabProjects.TabCount - 1

                If tabProjects.GetTabRect(i).Contains(e.X, e.Y) Then
                    ' Tab wurde ausgewählt
                    If i = 2 Then
                        cbCode.GenerateCode(wbControls.WorkBoardControls)
                        cbCode.Highlight()
                    End If

                End If

            Next

        End If


    End Sub

#End Region

#Region "Handler"

    ''' <summary>
    ''' The work board passes the control whose state changed, and the property list reloads its
    ''' fields for that control.
    ''' </summary>
    Private Sub wbControls_ControlChanged(ByRef mc As MasterControl) Handles wbControls.ControlChanged

        proList.loadProperties(mc)

    End Sub

    Private Sub wbControls_PropertyChanged() Handles wbControls.PropertyChanged

        ' Pushes a copy of the whole control collection, not a reference, so later edits on the
        ' board cannot alter the stored undo state.
        _controlundo.Add(CopyCollection(wbControls.WorkBoardControls))

    End Sub

    ''' <summary>
    ''' Runs after the property list has applied a change; the board stores a snapshot and redraws
    ''' to show the new value.
    ''' </summary>
    Private Sub proList_PropertyChanged() Handles proList.PropertyChanged

        wbControls.SaveSnapshot()
        wbControls.Refresh()

    End Sub

    Private Sub proList_PropertyChangedBefore() Handles proList.PropertyChangedBefore

        ' Takes the undo copy before the property list applies its change, so Undo returns to the
        ' state just before the edit.
        _controlundo.Add(CopyCollection(wbControls.WorkBoardControls))

    End Sub

    Private Sub proList_RadioClearStates(ByVal group As Integer) Handles proList.RadioClearStates

        wbControls.RadioClearStates(group)

    End Sub

    Private Sub proList_RadioGroupChange(ByVal group As Integer) Handles proList.RadioGroupChange

        wbControls.RadioGroupChange(group)

    End Sub

#End Region

#Region "Menü / Toolbar"

    ''' <summary>
    ''' The toolbar file buttons forward to the matching menu handlers so both paths share one
    ''' implementation.
    ''' </summary>
    Private Sub tbbFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbbFileSave.Click

        mnuFileSave_Click(mnuFileSave, New EventArgs())

    End Sub

    Private Sub tbbFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbbFileOpen.Click

        mnuFileLoad_Click(mnuFileLoad, New EventArgs())

    End Sub

    Private Sub tbbFilePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbbFilePrint.Click

        mnuFilePrint_Click(mnuFilePrint, New EventArgs())

    End Sub

    Private Sub tbbFileNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbbFileNew.Click

        mnuFileNewStandard_Click(mnuFileNewStandard, New EventArgs())

    End Sub

    ''' <summary>
    ''' An empty _project_filename means the project has no file yet: the dialog is shown with the
    ''' project name as suggested file name, and cancelling writes nothing. Once a path is known,
    ''' later saves overwrite it without asking. Any exception while writing is shown as a message
    ''' instead of propagating.
    ''' </summary>
    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click

        Dim sf As New SaveFileDialog()
        sf.Filter = "RenriDex v2 - Dateien (*.bgc)|*.bgc"
        sf.FilterIndex = 0

        Try

            If _project_filename = "" Then

                ' Keine Projektdatei vorhanden
                sf.FileName = _project_name
                If sf.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                    ' Speicherpfad übernehmen
                    _project_filename = sf.FileName

                    ' Projektdatei erstellen
                    Dim sw As New IO.StreamWriter(sf.FileName, False)
                    sw.Write(GenerateSaveCode())
                    sw.Close()

                End If

            Else

                ' Projektdatei vorhanden
                Dim sw As New IO.StreamWriter(_project_filename, False)
                sw.Write(GenerateSaveCode())
                sw.Close()

            End If

        Catch ex As Exception

            MsgBox("Beim Speichern ist ein Fehler aufgetreten." & vbCrLf & _
               vbCrLf & _
               "Fehlerbeschreibung: " & ex.Message, MsgBoxStyle.Critical, "Speicherfehler")

        End Try

    End Sub

    ''' <summary>
    ''' Opens a .bgc file and hands its whole text to LoadCode. The designer tab is selected whether
    ''' or not verification succeeds; on failure the current project and its undo history stay
    ''' untouched.
    ''' </summary>
    Private Sub mnuFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileLoad.Click

        Dim [of] As New OpenFileDialog()
        [of].Filter = "RenriDex v2 - Dateien (*.bgc)|*.bgc"
        [of].FilterIndex = 0

        If [of].ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            ' Datei einlesen und in String laden
            Dim sr As New IO.StreamReader([of].FileName)

            ' Code laden. Only a verified file becomes the project file and ends the undo history.
            If LoadCode(sr.ReadToEnd()) Then

                ' Dateiname speichern
                _project_filename = [of].FileName

                ' Undo / Redo löschen
                _controlredo.Clear()
                _controlundo.Clear()

            End If

            ' Direkt zum Designer weiterleiten
            tabProjects.SelectTab(1)

            ' Datei schließen
            sr.Close()

        End If

    End Sub

    Private Sub mnuProjectSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProjectSettings.Click

        ' Both dialogs are shown modally with this form as owner.
        frmProject.ShowDialog(Me)

    End Sub

    Private Sub mnuHelpUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpUpdate.Click

        frmUpdate.ShowDialog(Me)

    End Sub

    Private Sub mnuFileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSaveAs.Click

        Dim sf As New SaveFileDialog()
        sf.Filter = "RenriDex v2 - Dateien (*.bgc)|*.bgc"
        sf.FilterIndex = 0
        sf.FileName = _project_name

        Try
            If sf.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                ' Speicherpfad übernehmen
                _project_filename = sf.FileName

                ' Projektdatei erstellen
                Dim sw As New IO.StreamWriter(sf.FileName, False)
                sw.Write(GenerateSaveCode())
                sw.Close()

            End If
        Catch ex As Exception

            MsgBox("Beim Speichern ist ein Fehler aufgetreten." & vbCrLf & _
               vbCrLf & _
               "Fehlerbeschreibung: " & ex.Message, MsgBoxStyle.Critical, "Speicherfehler")

        End Try

    End Sub

    ''' <summary>
    ''' The menu check mark is the single source of truth; the board's grid setting is copied from
    ''' it after each toggle.
    ''' </summary>
    Private Sub mnuViewGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewGrid.Click

        mnuViewGrid.Checked = Not mnuViewGrid.Checked
        wbControls.ShowGrid = mnuViewGrid.Checked

    End Sub

    Private Sub mnuViewSwitchToolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewSwitchToolbar.Click

        tsSwitchToolbar_Click(tsSwitchToolbar, New EventArgs())

    End Sub

    ''' <summary>
    ''' Undo and Redo are enabled when the Edit menu is opened, based on whether each stack holds
    ''' any snapshot.
    ''' </summary>
    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click

        mnuEditUndo.Enabled = _controlundo.Count <> 0
        mnuEditRedo.Enabled = _controlredo.Count <> 0

    End Sub

    ''' <summary>
    ''' The current board is copied to the redo stack first, then the newest undo snapshot (position
    ''' Count) replaces the board's collection and is removed from the undo stack. Redo performs the
    ''' mirror steps.
    ''' </summary>
    Private Sub mnuEditUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditUndo.Click

        If _controlundo.Count = 0 Then
            mnuEditUndo.Enabled = False
            Return
        End If

        ' Copying before replacing is required; otherwise Redo would have nothing to return to.
        _controlredo.Add(CopyCollection(wbControls.WorkBoardControls))
        wbControls.WorkBoardControls = _controlundo.Item(_controlundo.Count)
        _controlundo.Remove(_controlundo.Count)

    End Sub

    Private Sub mnuEditRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditRedo.Click

        If _controlredo.Count = 0 Then
            mnuEditRedo.Enabled = False
            Return
        End If

        ' Als Undo eintragen
        _controlundo.Add(CopyCollection(wbControls.WorkBoardControls))

        ' Redo wiederherstellen
        wbControls.WorkBoardControls = _controlredo.Item(_controlredo.Count)
        _controlredo.Remove(_controlredo.Count)

    End Sub

    ''' <summary>
    ''' Both history stacks are cleared first so that no snapshot from the previous project can be
    ''' restored into the new one.
    ''' </summary>
    Private Sub mnuFileNewStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileNewStandard.Click

        ' Undo / Redo löschen
        _controlredo.Clear()
        _controlundo.Clear()

        ' Projekt Reset
        ResetProject()

        ' Namen aktualisieren
        _refreshTabNames()

        ' WorkBoard leeren
        wbControls.NewProject()

    End Sub

    Private Sub mnuFilePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFilePrint.Click

        ' Code generieren
        cbCode.GenerateCode(wbControls.WorkBoardControls)
        ' The code is regenerated before printing so the printout matches the current design, not
        ' the last time the code tab was viewed.
        cbCode.Print()

    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click

        ' Das Hauptfenster schließen beendet das Programm
        Me.Close()

    End Sub

#End Region

#Region "Logikteil"

    ''' <summary>
    ''' Save layout: md5 text + Base64 of (version Chr(2) name Chr(2) author Chr(2) project version
    ''' Chr(2) board data). Chr(2) separates the header fields, so none of them may contain that
    ''' character or LoadCode's split would shift the fields. The function has no declared type and
    ''' returns the string as Object.
    ''' </summary>
    Public Function GenerateSaveCode()

        Dim ReturnData As String

        ' Rohdaten endocden
        ReturnData = "" _
            & GetVersion() & Chr(2) _
            & _project_name & Chr(2) _
            & _project_author & Chr(2) _
            & _project_version & Chr(2)

        ' Steuerelemente
        ReturnData = ReturnData & wbControls.GenerateSaveCode()

        ' Base64 
        ReturnData = ToBase64(ReturnData)

        ' Fehlerkontrolle
        ReturnData = md5(ReturnData) & ReturnData

        ' Absenden
        Return ReturnData

    End Function

    ''' <summary>
    ''' Loads a project from the text of a .bgc file. Returns False, with a message, when the file
    ''' fails its checksum; the project in use is then left as it was.
    ''' </summary>
    Public Function LoadCode(ByVal code As String) As Boolean

        ' Datei prüfen
        Dim checksum As String = Mid(code, 1, 32)
        ' Mid is 1-based: the first 32 characters are taken as the stored checksum, and the rest,
        ' from position 33, is the Base64 payload it was computed over.
        code = Mid(code, 33)
        If checksum = md5(code) Then

            ' Datei ist einwandfrei
            code = FromBase64(code)

            ' Code trennen in Bereiche
            Dim codeParts As String() = Split(code, Chr(2), , CompareMethod.Binary)

            ' Eckdaten eintragen
            _project_name = codeParts(1)
            _project_author = codeParts(2)
            _project_version = codeParts(3)

            ' Fenstertitel vergeben
            _refreshTabNames()

            ' The board data starts after four header fields and their four separators. Example:
            ' version "2.0", name "A", author "B", project version "1" give 3+1+1+1 = 6 characters
            ' plus 4 separators, so the board data begins at position 11 = 6 + 5.
            code = Mid(code, Len(codeParts(0) & codeParts(1) & codeParts(2) & codeParts(3)) + 5)

            ' Code zum Steuerelement weitergeben
            wbControls.LoadCode(code)
            Return True

        Else

            ' Datei ungültig
            MsgBox("Die Datei konnte nicht verifiziert werden." &
                   vbCrLf &
                   "Das kann folgende Gründe haben:" &
                   vbCrLf & " - " &
                   "Die Datei ist keine gültige RenriDex - Datei" &
                   vbCrLf & " - " &
                   "Die Datei wurde in einem externen Editor bearbeitet",
                   MsgBoxStyle.Critical,
                   "Fehler"
                   )
            ' On a checksum mismatch nothing has been changed yet, because all field assignments
            ' happen only in the verified branch.
            Return False
        End If

    End Function


    Public Sub _refreshTabNames()

        ' Tab 1 is the designer and tab 2 the code view; their captions follow the project name
        ' and must be refreshed whenever that name changes.
        tabProjects.TabPages.Item(1).Text = _project_name
        tabProjects.TabPages.Item(2).Text = _project_name & " [Code]"

    End Sub

#End Region

    Private Sub mnuEditSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditSelectAll.Click

        ' Marks every control on the board, then redraws once after the loop so the selection
        ' appears in one repaint.
        For Each _mc As MasterControl In wbControls.WorkBoardControls

            _mc.Selected = True

        Next

        wbControls.Refresh()

    End Sub

    Private Sub mnuEditUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditUnSelectAll.Click

        ' Clears the selection flag on every control, then redraws once after the loop so the
        ' board shows no selection.
        For Each _mc As MasterControl In wbControls.WorkBoardControls

            _mc.Selected = False

        Next

        wbControls.Refresh()

    End Sub

End Class
