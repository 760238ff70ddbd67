<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tsMenu = New System.Windows.Forms.ToolStrip
        Me.tbbFileNew = New System.Windows.Forms.ToolStripButton
        Me.tbbFileOpen = New System.Windows.Forms.ToolStripButton
        Me.tbbFileSave = New System.Windows.Forms.ToolStripButton
        Me.tbbFilePrint = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.tbbCut = New System.Windows.Forms.ToolStripButton
        Me.tbbCopy = New System.Windows.Forms.ToolStripButton
        Me.tbbPaste = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.ExportierenAlsjavaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportierenAlsEclipseProjektToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileNewWizard = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileNewStandard = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileLoad = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSeperator = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSeperator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSeperator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditUndo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditRedo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewGrid = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewSwitchToolbar = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProject = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProjectSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpSeperator = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.stStatus = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsToolbar = New System.Windows.Forms.ToolStrip
        Me.tssSeperator0 = New System.Windows.Forms.ToolStripSeparator
        Me.tsSwitchToolbar = New System.Windows.Forms.ToolStripButton
        Me.tssSeperator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbToolbarMouse = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarLabel = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarButton = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarTextfield = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarChararea = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarLinearea = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarPassword = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarCheckbox = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarRadio = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarCombo = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarSlider = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarProgress = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarTable = New System.Windows.Forms.ToolStripButton
        Me.tssSeperator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbToolbarImage = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarSound = New System.Windows.Forms.ToolStripButton
        Me.tsbToolbarMovie = New System.Windows.Forms.ToolStripButton
        Me.pnlTabcontrol = New System.Windows.Forms.Panel
        Me.tabProjects = New System.Windows.Forms.TabControl
        Me.tbpWelcome = New System.Windows.Forms.TabPage
        Me.tbpProject = New System.Windows.Forms.TabPage
        Me.tblEditor = New System.Windows.Forms.TableLayoutPanel
        Me.proList = New RenriDex.PropertyList
        Me.wbControls = New RenriDex.WorkBoard
        Me.tbpCode = New System.Windows.Forms.TabPage
        Me.cbCode = New RenriDex.CodeBoard
        Me.ctxClose = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxCloseClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditCut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditSep2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditUnSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.tsMenu.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.stStatus.SuspendLayout()
        Me.tsToolbar.SuspendLayout()
        Me.pnlTabcontrol.SuspendLayout()
        Me.tabProjects.SuspendLayout()
        Me.tbpProject.SuspendLayout()
        Me.tblEditor.SuspendLayout()
        Me.tbpCode.SuspendLayout()
        Me.ctxClose.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMenu
        '
        Me.tsMenu.BackColor = System.Drawing.SystemColors.Control
        Me.tsMenu.CanOverflow = False
        Me.tsMenu.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbbFileNew, Me.tbbFileOpen, Me.tbbFileSave, Me.tbbFilePrint, Me.toolStripSeparator, Me.tbbCut, Me.tbbCopy, Me.tbbPaste, Me.toolStripSeparator1, Me.ToolStripSplitButton1})
        Me.tsMenu.Location = New System.Drawing.Point(0, 24)
        Me.tsMenu.Name = "tsMenu"
        Me.tsMenu.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.tsMenu.Size = New System.Drawing.Size(822, 25)
        Me.tsMenu.TabIndex = 0
        '
        'tbbFileNew
        '
        Me.tbbFileNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbbFileNew.Image = CType(resources.GetObject("tbbFileNew.Image"), System.Drawing.Image)
        Me.tbbFileNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbFileNew.Name = "tbbFileNew"
        Me.tbbFileNew.Size = New System.Drawing.Size(23, 22)
        Me.tbbFileNew.Text = "Neues Projekt"
        '
        'tbbFileOpen
        '
        Me.tbbFileOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbbFileOpen.Image = CType(resources.GetObject("tbbFileOpen.Image"), System.Drawing.Image)
        Me.tbbFileOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbFileOpen.Name = "tbbFileOpen"
        Me.tbbFileOpen.Size = New System.Drawing.Size(23, 22)
        Me.tbbFileOpen.Text = "Projekt öffnen"
        '
        'tbbFileSave
        '
        Me.tbbFileSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbbFileSave.Image = CType(resources.GetObject("tbbFileSave.Image"), System.Drawing.Image)
        Me.tbbFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbFileSave.Name = "tbbFileSave"
        Me.tbbFileSave.Size = New System.Drawing.Size(23, 22)
        Me.tbbFileSave.Text = "Projekt speichern"
        '
        'tbbFilePrint
        '
        Me.tbbFilePrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbbFilePrint.Image = CType(resources.GetObject("tbbFilePrint.Image"), System.Drawing.Image)
        Me.tbbFilePrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbFilePrint.Name = "tbbFilePrint"
        Me.tbbFilePrint.Size = New System.Drawing.Size(23, 22)
        Me.tbbFilePrint.Text = "Code drucken"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'tbbCut
        '
        Me.tbbCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbbCut.Image = CType(resources.GetObject("tbbCut.Image"), System.Drawing.Image)
        Me.tbbCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbCut.Name = "tbbCut"
        Me.tbbCut.Size = New System.Drawing.Size(23, 22)
        Me.tbbCut.Text = "Ausschneiden"
        '
        'tbbCopy
        '
        Me.tbbCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbbCopy.Image = CType(resources.GetObject("tbbCopy.Image"), System.Drawing.Image)
        Me.tbbCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbCopy.Name = "tbbCopy"
        Me.tbbCopy.Size = New System.Drawing.Size(23, 22)
        Me.tbbCopy.Text = "Kopieren"
        '
        'tbbPaste
        '
        Me.tbbPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbbPaste.Image = CType(resources.GetObject("tbbPaste.Image"), System.Drawing.Image)
        Me.tbbPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbbPaste.Name = "tbbPaste"
        Me.tbbPaste.Size = New System.Drawing.Size(23, 22)
        Me.tbbPaste.Text = "Einfügen"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportierenAlsjavaToolStripMenuItem, Me.ExportierenAlsEclipseProjektToolStripMenuItem})
        Me.ToolStripSplitButton1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(216, 22)
        Me.ToolStripSplitButton1.Text = "Exportieren als BlueJ - Prokekt"
        '
        'ExportierenAlsjavaToolStripMenuItem
        '
        Me.ExportierenAlsjavaToolStripMenuItem.Name = "ExportierenAlsjavaToolStripMenuItem"
        Me.ExportierenAlsjavaToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ExportierenAlsjavaToolStripMenuItem.Text = "Exportieren als *.java"
        '
        'ExportierenAlsEclipseProjektToolStripMenuItem
        '
        Me.ExportierenAlsEclipseProjektToolStripMenuItem.Name = "ExportierenAlsEclipseProjektToolStripMenuItem"
        Me.ExportierenAlsEclipseProjektToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ExportierenAlsEclipseProjektToolStripMenuItem.Text = "Exportieren als Eclipse - Projekt"
        '
        'mnuMain
        '
        Me.mnuMain.GripMargin = New System.Windows.Forms.Padding(0)
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuProject, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Padding = New System.Windows.Forms.Padding(3, 2, 0, 2)
        Me.mnuMain.Size = New System.Drawing.Size(822, 24)
        Me.mnuMain.TabIndex = 2
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileNew, Me.mnuFileLoad, Me.mnuFileSave, Me.mnuFileSaveAs, Me.mnuFileSeperator, Me.mnuFilePrint, Me.mnuFileSeperator2, Me.mnuFileSettings, Me.mnuFileSeperator3, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(46, 20)
        Me.mnuFile.Text = "Datei"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileNewWizard, Me.mnuFileNewStandard})
        Me.mnuFileNew.Name = "mnuFileNew"
        Me.mnuFileNew.Size = New System.Drawing.Size(261, 22)
        Me.mnuFileNew.Text = "Neues Projekt"
        '
        'mnuFileNewWizard
        '
        Me.mnuFileNewWizard.Name = "mnuFileNewWizard"
        Me.mnuFileNewWizard.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuFileNewWizard.Size = New System.Drawing.Size(262, 22)
        Me.mnuFileNewWizard.Text = "Projektassistent starten"
        '
        'mnuFileNewStandard
        '
        Me.mnuFileNewStandard.Name = "mnuFileNewStandard"
        Me.mnuFileNewStandard.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuFileNewStandard.Size = New System.Drawing.Size(262, 22)
        Me.mnuFileNewStandard.Text = "Neues Standardprojekt"
        '
        'mnuFileLoad
        '
        Me.mnuFileLoad.Name = "mnuFileLoad"
        Me.mnuFileLoad.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuFileLoad.Size = New System.Drawing.Size(261, 22)
        Me.mnuFileLoad.Text = "Projekt laden"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuFileSave.Size = New System.Drawing.Size(261, 22)
        Me.mnuFileSave.Text = "Projekt speichern"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Name = "mnuFileSaveAs"
        Me.mnuFileSaveAs.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuFileSaveAs.Size = New System.Drawing.Size(261, 22)
        Me.mnuFileSaveAs.Text = "Projekt speichern unter"
        '
        'mnuFileSeperator
        '
        Me.mnuFileSeperator.Name = "mnuFileSeperator"
        Me.mnuFileSeperator.Size = New System.Drawing.Size(258, 6)
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Name = "mnuFilePrint"
        Me.mnuFilePrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuFilePrint.Size = New System.Drawing.Size(261, 22)
        Me.mnuFilePrint.Text = "Code drucken"
        '
        'mnuFileSeperator2
        '
        Me.mnuFileSeperator2.Name = "mnuFileSeperator2"
        Me.mnuFileSeperator2.Size = New System.Drawing.Size(258, 6)
        '
        'mnuFileSettings
        '
        Me.mnuFileSettings.Name = "mnuFileSettings"
        Me.mnuFileSettings.Size = New System.Drawing.Size(261, 22)
        Me.mnuFileSettings.Text = "Optionen"
        '
        'mnuFileSeperator3
        '
        Me.mnuFileSeperator3.Name = "mnuFileSeperator3"
        Me.mnuFileSeperator3.Size = New System.Drawing.Size(258, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuFileExit.Size = New System.Drawing.Size(261, 22)
        Me.mnuFileExit.Text = "RenriDex beenden"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditUndo, Me.mnuEditRedo, Me.mnuEditSep1, Me.mnuEditCopy, Me.mnuEditCut, Me.mnuEditPaste, Me.mnuEditSep2, Me.mnuEditSelectAll, Me.mnuEditUnSelectAll})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(75, 20)
        Me.mnuEdit.Text = "Bearbeiten"
        '
        'mnuEditUndo
        '
        Me.mnuEditUndo.Name = "mnuEditUndo"
        Me.mnuEditUndo.ShortcutKeyDisplayString = ""
        Me.mnuEditUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuEditUndo.Size = New System.Drawing.Size(188, 22)
        Me.mnuEditUndo.Text = "Rückgängig"
        '
        'mnuEditRedo
        '
        Me.mnuEditRedo.Name = "mnuEditRedo"
        Me.mnuEditRedo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuEditRedo.Size = New System.Drawing.Size(188, 22)
        Me.mnuEditRedo.Text = "Wiederholen"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewGrid, Me.mnuViewSwitchToolbar})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(59, 20)
        Me.mnuView.Text = "Ansicht"
        '
        'mnuViewGrid
        '
        Me.mnuViewGrid.Checked = True
        Me.mnuViewGrid.Name = "mnuViewGrid"
        Me.mnuViewGrid.Size = New System.Drawing.Size(175, 22)
        Me.mnuViewGrid.Text = "Gitternetz anzeigen"
        '
        'mnuViewSwitchToolbar
        '
        Me.mnuViewSwitchToolbar.Name = "mnuViewSwitchToolbar"
        Me.mnuViewSwitchToolbar.Size = New System.Drawing.Size(175, 22)
        Me.mnuViewSwitchToolbar.Text = "Toolbar einfahren"
        '
        'mnuProject
        '
        Me.mnuProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuProjectSettings})
        Me.mnuProject.Name = "mnuProject"
        Me.mnuProject.Size = New System.Drawing.Size(56, 20)
        Me.mnuProject.Text = "Projekt"
        '
        'mnuProjectSettings
        '
        Me.mnuProjectSettings.Name = "mnuProjectSettings"
        Me.mnuProjectSettings.Size = New System.Drawing.Size(148, 22)
        Me.mnuProjectSettings.Text = "Eigenschaften"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpHelp, Me.mnuHelpSeperator, Me.mnuHelpUpdate, Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(24, 20)
        Me.mnuHelp.Text = "?"
        '
        'mnuHelpHelp
        '
        Me.mnuHelpHelp.Name = "mnuHelpHelp"
        Me.mnuHelpHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuHelpHelp.Size = New System.Drawing.Size(152, 22)
        Me.mnuHelpHelp.Text = "Hilfe"
        '
        'mnuHelpSeperator
        '
        Me.mnuHelpSeperator.Name = "mnuHelpSeperator"
        Me.mnuHelpSeperator.Size = New System.Drawing.Size(149, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuHelpAbout.Size = New System.Drawing.Size(152, 22)
        Me.mnuHelpAbout.Text = "Über RenriDex"
        '
        'mnuHelpUpdate
        '
        Me.mnuHelpUpdate.Name = "mnuHelpUpdate"
        Me.mnuHelpUpdate.Size = New System.Drawing.Size(152, 22)
        Me.mnuHelpUpdate.Text = "Nach Updates suchen"
        '
        'stStatus
        '
        Me.stStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.stStatus.Location = New System.Drawing.Point(0, 480)
        Me.stStatus.Name = "stStatus"
        Me.stStatus.Size = New System.Drawing.Size(822, 22)
        Me.stStatus.TabIndex = 4
        Me.stStatus.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(131, 17)
        Me.ToolStripStatusLabel1.Text = "RenriDex wurde geladen ..."
        '
        'tsToolbar
        '
        Me.tsToolbar.BackColor = System.Drawing.SystemColors.Control
        Me.tsToolbar.CanOverflow = False
        Me.tsToolbar.Dock = System.Windows.Forms.DockStyle.Left
        Me.tsToolbar.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsToolbar.GripMargin = New System.Windows.Forms.Padding(0)
        Me.tsToolbar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsToolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssSeperator0, Me.tsSwitchToolbar, Me.tssSeperator1, Me.tsbToolbarMouse, Me.tsbToolbarLabel, Me.tsbToolbarButton, Me.tsbToolbarTextfield, Me.tsbToolbarChararea, Me.tsbToolbarLinearea, Me.tsbToolbarPassword, Me.tsbToolbarCheckbox, Me.tsbToolbarRadio, Me.tsbToolbarCombo, Me.tsbToolbarSlider, Me.tsbToolbarProgress, Me.tsbToolbarTable, Me.tssSeperator2, Me.tsbToolbarImage, Me.tsbToolbarSound, Me.tsbToolbarMovie})
        Me.tsToolbar.Location = New System.Drawing.Point(0, 49)
        Me.tsToolbar.Name = "tsToolbar"
        Me.tsToolbar.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.tsToolbar.Size = New System.Drawing.Size(128, 431)
        Me.tsToolbar.TabIndex = 5
        '
        'tssSeperator0
        '
        Me.tssSeperator0.Name = "tssSeperator0"
        Me.tssSeperator0.Size = New System.Drawing.Size(127, 6)
        '
        'tsSwitchToolbar
        '
        Me.tsSwitchToolbar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsSwitchToolbar.Image = CType(resources.GetObject("tsSwitchToolbar.Image"), System.Drawing.Image)
        Me.tsSwitchToolbar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsSwitchToolbar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSwitchToolbar.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsSwitchToolbar.Name = "tsSwitchToolbar"
        Me.tsSwitchToolbar.Size = New System.Drawing.Size(127, 20)
        Me.tsSwitchToolbar.Text = "Toolbar einfahren"
        Me.tsSwitchToolbar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsSwitchToolbar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tssSeperator1
        '
        Me.tssSeperator1.Name = "tssSeperator1"
        Me.tssSeperator1.Size = New System.Drawing.Size(127, 6)
        '
        'tsbToolbarMouse
        '
        Me.tsbToolbarMouse.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarMouse.Image = CType(resources.GetObject("tsbToolbarMouse.Image"), System.Drawing.Image)
        Me.tsbToolbarMouse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarMouse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarMouse.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarMouse.Name = "tsbToolbarMouse"
        Me.tsbToolbarMouse.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarMouse.Text = "Maus"
        Me.tsbToolbarMouse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarMouse.Visible = False
        '
        'tsbToolbarLabel
        '
        Me.tsbToolbarLabel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarLabel.Image = CType(resources.GetObject("tsbToolbarLabel.Image"), System.Drawing.Image)
        Me.tsbToolbarLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarLabel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarLabel.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarLabel.Name = "tsbToolbarLabel"
        Me.tsbToolbarLabel.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarLabel.Text = "Etikett"
        Me.tsbToolbarLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbToolbarButton
        '
        Me.tsbToolbarButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarButton.Image = CType(resources.GetObject("tsbToolbarButton.Image"), System.Drawing.Image)
        Me.tsbToolbarButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarButton.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarButton.Name = "tsbToolbarButton"
        Me.tsbToolbarButton.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarButton.Text = "Knopf"
        Me.tsbToolbarButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbToolbarTextfield
        '
        Me.tsbToolbarTextfield.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarTextfield.Image = CType(resources.GetObject("tsbToolbarTextfield.Image"), System.Drawing.Image)
        Me.tsbToolbarTextfield.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarTextfield.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarTextfield.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarTextfield.Name = "tsbToolbarTextfield"
        Me.tsbToolbarTextfield.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarTextfield.Text = "Textfeld"
        Me.tsbToolbarTextfield.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbToolbarChararea
        '
        Me.tsbToolbarChararea.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarChararea.Image = CType(resources.GetObject("tsbToolbarChararea.Image"), System.Drawing.Image)
        Me.tsbToolbarChararea.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarChararea.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarChararea.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarChararea.Name = "tsbToolbarChararea"
        Me.tsbToolbarChararea.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarChararea.Text = "Zeichenbereich"
        Me.tsbToolbarChararea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbToolbarLinearea
        '
        Me.tsbToolbarLinearea.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarLinearea.Image = CType(resources.GetObject("tsbToolbarLinearea.Image"), System.Drawing.Image)
        Me.tsbToolbarLinearea.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarLinearea.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarLinearea.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarLinearea.Name = "tsbToolbarLinearea"
        Me.tsbToolbarLinearea.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarLinearea.Text = "Zeilenbereich"
        Me.tsbToolbarLinearea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbToolbarPassword
        '
        Me.tsbToolbarPassword.BackColor = System.Drawing.SystemColors.Control
        Me.tsbToolbarPassword.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarPassword.Image = CType(resources.GetObject("tsbToolbarPassword.Image"), System.Drawing.Image)
        Me.tsbToolbarPassword.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarPassword.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarPassword.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarPassword.Name = "tsbToolbarPassword"
        Me.tsbToolbarPassword.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarPassword.Text = "Kennwortfeld"
        Me.tsbToolbarPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbToolbarCheckbox
        '
        Me.tsbToolbarCheckbox.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarCheckbox.Image = CType(resources.GetObject("tsbToolbarCheckbox.Image"), System.Drawing.Image)
        Me.tsbToolbarCheckbox.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarCheckbox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarCheckbox.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarCheckbox.Name = "tsbToolbarCheckbox"
        Me.tsbToolbarCheckbox.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarCheckbox.Text = "Schalter"
        Me.tsbToolbarCheckbox.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbToolbarRadio
        '
        Me.tsbToolbarRadio.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarRadio.Image = CType(resources.GetObject("tsbToolbarRadio.Image"), System.Drawing.Image)
        Me.tsbToolbarRadio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarRadio.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarRadio.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarRadio.Name = "tsbToolbarRadio"
        Me.tsbToolbarRadio.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarRadio.Text = "Radioknopf"
        Me.tsbToolbarRadio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbToolbarCombo
        '
        Me.tsbToolbarCombo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarCombo.Image = CType(resources.GetObject("tsbToolbarCombo.Image"), System.Drawing.Image)
        Me.tsbToolbarCombo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarCombo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarCombo.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarCombo.Name = "tsbToolbarCombo"
        Me.tsbToolbarCombo.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarCombo.Text = "Auswahl"
        Me.tsbToolbarCombo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbToolbarSlider
        '
        Me.tsbToolbarSlider.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarSlider.Image = CType(resources.GetObject("tsbToolbarSlider.Image"), System.Drawing.Image)
        Me.tsbToolbarSlider.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarSlider.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarSlider.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarSlider.Name = "tsbToolbarSlider"
        Me.tsbToolbarSlider.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarSlider.Text = "Regler"
        Me.tsbToolbarSlider.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbToolbarProgress
        '
        Me.tsbToolbarProgress.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarProgress.Image = CType(resources.GetObject("tsbToolbarProgress.Image"), System.Drawing.Image)
        Me.tsbToolbarProgress.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarProgress.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarProgress.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarProgress.Name = "tsbToolbarProgress"
        Me.tsbToolbarProgress.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarProgress.Text = "Fortschrittsbalken"
        Me.tsbToolbarProgress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbToolbarTable
        '
        Me.tsbToolbarTable.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarTable.Image = CType(resources.GetObject("tsbToolbarTable.Image"), System.Drawing.Image)
        Me.tsbToolbarTable.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarTable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarTable.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarTable.Name = "tsbToolbarTable"
        Me.tsbToolbarTable.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarTable.Text = "Tabelle"
        Me.tsbToolbarTable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tssSeperator2
        '
        Me.tssSeperator2.Name = "tssSeperator2"
        Me.tssSeperator2.Size = New System.Drawing.Size(127, 6)
        '
        'tsbToolbarImage
        '
        Me.tsbToolbarImage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarImage.Image = CType(resources.GetObject("tsbToolbarImage.Image"), System.Drawing.Image)
        Me.tsbToolbarImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarImage.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarImage.Name = "tsbToolbarImage"
        Me.tsbToolbarImage.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarImage.Text = "Bild"
        Me.tsbToolbarImage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbToolbarSound
        '
        Me.tsbToolbarSound.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarSound.Image = CType(resources.GetObject("tsbToolbarSound.Image"), System.Drawing.Image)
        Me.tsbToolbarSound.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarSound.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarSound.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarSound.Name = "tsbToolbarSound"
        Me.tsbToolbarSound.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarSound.Text = "Ton"
        Me.tsbToolbarSound.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbToolbarMovie
        '
        Me.tsbToolbarMovie.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbToolbarMovie.Image = CType(resources.GetObject("tsbToolbarMovie.Image"), System.Drawing.Image)
        Me.tsbToolbarMovie.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbToolbarMovie.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToolbarMovie.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbToolbarMovie.Name = "tsbToolbarMovie"
        Me.tsbToolbarMovie.Size = New System.Drawing.Size(127, 20)
        Me.tsbToolbarMovie.Text = "Film"
        Me.tsbToolbarMovie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlTabcontrol
        '
        Me.pnlTabcontrol.Controls.Add(Me.tabProjects)
        Me.pnlTabcontrol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTabcontrol.Location = New System.Drawing.Point(128, 49)
        Me.pnlTabcontrol.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlTabcontrol.Name = "pnlTabcontrol"
        Me.pnlTabcontrol.Size = New System.Drawing.Size(694, 431)
        Me.pnlTabcontrol.TabIndex = 7
        '
        'tabProjects
        '
        Me.tabProjects.Controls.Add(Me.tbpWelcome)
        Me.tabProjects.Controls.Add(Me.tbpProject)
        Me.tabProjects.Controls.Add(Me.tbpCode)
        Me.tabProjects.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabProjects.Location = New System.Drawing.Point(0, 0)
        Me.tabProjects.Margin = New System.Windows.Forms.Padding(0)
        Me.tabProjects.Name = "tabProjects"
        Me.tabProjects.SelectedIndex = 0
        Me.tabProjects.Size = New System.Drawing.Size(694, 431)
        Me.tabProjects.TabIndex = 2
        '
        'tbpWelcome
        '
        Me.tbpWelcome.Location = New System.Drawing.Point(4, 22)
        Me.tbpWelcome.Name = "tbpWelcome"
        Me.tbpWelcome.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpWelcome.Size = New System.Drawing.Size(686, 405)
        Me.tbpWelcome.TabIndex = 0
        Me.tbpWelcome.Text = "Willkommen"
        Me.tbpWelcome.UseVisualStyleBackColor = True
        '
        'tbpProject
        '
        Me.tbpProject.Controls.Add(Me.tblEditor)
        Me.tbpProject.Location = New System.Drawing.Point(4, 22)
        Me.tbpProject.Name = "tbpProject"
        Me.tbpProject.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpProject.Size = New System.Drawing.Size(686, 405)
        Me.tbpProject.TabIndex = 1
        Me.tbpProject.Text = "Unbenanntes Projekt"
        Me.tbpProject.UseVisualStyleBackColor = True
        '
        'tblEditor
        '
        Me.tblEditor.ColumnCount = 2
        Me.tblEditor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblEditor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.tblEditor.Controls.Add(Me.proList, 1, 0)
        Me.tblEditor.Controls.Add(Me.wbControls, 0, 0)
        Me.tblEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblEditor.Location = New System.Drawing.Point(3, 3)
        Me.tblEditor.Margin = New System.Windows.Forms.Padding(0)
        Me.tblEditor.Name = "tblEditor"
        Me.tblEditor.RowCount = 1
        Me.tblEditor.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblEditor.Size = New System.Drawing.Size(680, 399)
        Me.tblEditor.TabIndex = 5
        '
        'proList
        '
        Me.proList.Dock = System.Windows.Forms.DockStyle.Left
        Me.proList.Location = New System.Drawing.Point(480, 0)
        Me.proList.Margin = New System.Windows.Forms.Padding(0)
        Me.proList.Name = "proList"
        Me.proList.Size = New System.Drawing.Size(200, 399)
        Me.proList.TabIndex = 9
        '
        'wbControls
        '
        Me.wbControls.AlignOnGrid = True
        Me.wbControls.BackColor = System.Drawing.Color.White
        Me.wbControls.BackgroundImage = CType(resources.GetObject("wbControls.BackgroundImage"), System.Drawing.Image)
        Me.wbControls.Cursor = System.Windows.Forms.Cursors.Default
        Me.wbControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbControls.Location = New System.Drawing.Point(3, 3)
        Me.wbControls.Name = "wbControls"
        Me.wbControls.ShowGrid = True
        Me.wbControls.Size = New System.Drawing.Size(474, 393)
        Me.wbControls.TabIndex = 8
        Me.wbControls.WorkBoardControls = CType(resources.GetObject("wbControls.WorkBoardControls"), Microsoft.VisualBasic.Collection)
        '
        'tbpCode
        '
        Me.tbpCode.Controls.Add(Me.cbCode)
        Me.tbpCode.Location = New System.Drawing.Point(4, 22)
        Me.tbpCode.Name = "tbpCode"
        Me.tbpCode.Size = New System.Drawing.Size(686, 405)
        Me.tbpCode.TabIndex = 2
        Me.tbpCode.Text = "Unbenanntes Projekt [Code]"
        Me.tbpCode.UseVisualStyleBackColor = True
        '
        'cbCode
        '
        Me.cbCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbCode.Location = New System.Drawing.Point(0, 0)
        Me.cbCode.Name = "cbCode"
        Me.cbCode.Size = New System.Drawing.Size(686, 405)
        Me.cbCode.TabIndex = 1
        '
        'ctxClose
        '
        Me.ctxClose.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxCloseClose})
        Me.ctxClose.Name = "ctxClose"
        Me.ctxClose.Size = New System.Drawing.Size(153, 26)
        '
        'ctxCloseClose
        '
        Me.ctxCloseClose.Name = "ctxCloseClose"
        Me.ctxCloseClose.Size = New System.Drawing.Size(152, 22)
        Me.ctxCloseClose.Text = "Seite schließen"
        '
        'mnuEditSep1
        '
        Me.mnuEditSep1.Name = "mnuEditSep1"
        Me.mnuEditSep1.Size = New System.Drawing.Size(185, 6)
        '
        'mnuEditCopy
        '
        Me.mnuEditCopy.Name = "mnuEditCopy"
        Me.mnuEditCopy.Size = New System.Drawing.Size(188, 22)
        Me.mnuEditCopy.Text = "Kopieren"
        '
        'mnuEditCut
        '
        Me.mnuEditCut.Name = "mnuEditCut"
        Me.mnuEditCut.Size = New System.Drawing.Size(188, 22)
        Me.mnuEditCut.Text = "Ausschneiden"
        '
        'mnuEditPaste
        '
        Me.mnuEditPaste.Name = "mnuEditPaste"
        Me.mnuEditPaste.Size = New System.Drawing.Size(188, 22)
        Me.mnuEditPaste.Text = "Einfügen"
        '
        'mnuEditSep2
        '
        Me.mnuEditSep2.Name = "mnuEditSep2"
        Me.mnuEditSep2.Size = New System.Drawing.Size(185, 6)
        '
        'mnuEditSelectAll
        '
        Me.mnuEditSelectAll.Name = "mnuEditSelectAll"
        Me.mnuEditSelectAll.Size = New System.Drawing.Size(188, 22)
        Me.mnuEditSelectAll.Text = "Alle markieren"
        '
        'mnuEditUnSelectAll
        '
        Me.mnuEditUnSelectAll.Name = "mnuEditUnSelectAll"
        Me.mnuEditUnSelectAll.Size = New System.Drawing.Size(188, 22)
        Me.mnuEditUnSelectAll.Text = "Markierung aufheben"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(822, 502)
        Me.Controls.Add(Me.pnlTabcontrol)
        Me.Controls.Add(Me.tsToolbar)
        Me.Controls.Add(Me.stStatus)
        Me.Controls.Add(Me.tsMenu)
        Me.Controls.Add(Me.mnuMain)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.Text = "RenriDex - Version 2.0"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsMenu.ResumeLayout(False)
        Me.tsMenu.PerformLayout()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.stStatus.ResumeLayout(False)
        Me.stStatus.PerformLayout()
        Me.tsToolbar.ResumeLayout(False)
        Me.tsToolbar.PerformLayout()
        Me.pnlTabcontrol.ResumeLayout(False)
        Me.tabProjects.ResumeLayout(False)
        Me.tbpProject.ResumeLayout(False)
        Me.tblEditor.ResumeLayout(False)
        Me.tbpCode.ResumeLayout(False)
        Me.ctxClose.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tsToolbar As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbToolbarLinearea As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbbFileNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlTabcontrol As System.Windows.Forms.Panel
    Friend WithEvents tabProjects As System.Windows.Forms.TabControl
    Friend WithEvents tbpWelcome As System.Windows.Forms.TabPage
    Friend WithEvents tbpProject As System.Windows.Forms.TabPage
    Friend WithEvents tbbFileOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbbFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbbFilePrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbbCut As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbbCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbbPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSwitchToolbar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSeperator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbToolbarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbToolbarTextfield As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbToolbarChararea As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuFileNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileLoad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSeperator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbToolbarMouse As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbToolbarLabel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbToolbarPassword As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbToolbarCheckbox As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbToolbarRadio As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbToolbarCombo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbToolbarSlider As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbToolbarProgress As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbToolbarTable As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSeperator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbToolbarImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbToolbarSound As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbToolbarMovie As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssSeperator0 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbpCode As System.Windows.Forms.TabPage
    Friend WithEvents ctxClose As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxCloseClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbCode As RenriDex.CodeBoard
    Friend WithEvents tblEditor As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents proList As RenriDex.PropertyList
    Friend WithEvents wbControls As RenriDex.WorkBoard
    Friend WithEvents mnuFileNewWizard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileNewStandard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpSeperator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewGrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewSwitchToolbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProjectSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSeperator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSeperator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ExportierenAlsjavaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportierenAlsEclipseProjektToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEditCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEditSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditUnSelectAll As System.Windows.Forms.ToolStripMenuItem

End Class
