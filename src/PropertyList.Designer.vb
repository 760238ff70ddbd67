<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PropertyList
    Inherits System.Windows.Forms.UserControl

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
        Dim lvgGeneral As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Allgemein", System.Windows.Forms.HorizontalAlignment.Left)
        Dim lvgObject As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Objektspezifisch", System.Windows.Forms.HorizontalAlignment.Left)
        Dim lvgPos As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Position & Größe", System.Windows.Forms.HorizontalAlignment.Left)
        Dim lvgMethods As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Methoden", System.Windows.Forms.HorizontalAlignment.Left)
        Me.lstProperties = New System.Windows.Forms.ListView()
        Me.cproperty = New System.Windows.Forms.ColumnHeader()
        Me.value = New System.Windows.Forms.ColumnHeader()
        Me.cmbCombo = New System.Windows.Forms.ComboBox()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.txtMultiline = New System.Windows.Forms.TextBox()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstProperties
        '
        Me.lstProperties.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstProperties.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cproperty, Me.value})
        Me.lstProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstProperties.FullRowSelect = True
        lvgGeneral.Header = "Allgemein"
        lvgGeneral.Name = "lvgGeneral"
        lvgObject.Header = "Objektspezifisch"
        lvgObject.Name = "lstObject"
        lvgPos.Header = "Position & Größe"
        lvgPos.Name = "lvgPos"
        lvgMethods.Header = "Methoden"
        lvgMethods.Name = "lvgMethods"
        Me.lstProperties.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {lvgGeneral, lvgObject, lvgPos, lvgMethods})
        Me.lstProperties.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstProperties.HideSelection = False
        Me.lstProperties.Location = New System.Drawing.Point(0, 0)
        Me.lstProperties.Margin = New System.Windows.Forms.Padding(0)
        Me.lstProperties.MultiSelect = False
        Me.lstProperties.Name = "lstProperties"
        Me.lstProperties.Size = New System.Drawing.Size(200, 417)
        Me.lstProperties.TabIndex = 9
        Me.lstProperties.UseCompatibleStateImageBehavior = False
        Me.lstProperties.View = System.Windows.Forms.View.Details
        '
        'cproperty
        '
        Me.cproperty.Text = "Eigenschaft"
        Me.cproperty.Width = 98
        '
        'value
        '
        Me.value.Text = "Wert"
        Me.value.Width = 98
        '
        'cmbCombo
        '
        Me.cmbCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCombo.FormattingEnabled = True
        Me.cmbCombo.Items.AddRange(New Object() {"Ja", "Nein"})
        Me.cmbCombo.Location = New System.Drawing.Point(0, 17)
        Me.cmbCombo.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCombo.Name = "cmbCombo"
        Me.cmbCombo.Size = New System.Drawing.Size(85, 21)
        Me.cmbCombo.TabIndex = 11
        Me.cmbCombo.Visible = False
        '
        'txtText
        '
        Me.txtText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText.Location = New System.Drawing.Point(0, 0)
        Me.txtText.Margin = New System.Windows.Forms.Padding(0)
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(85, 17)
        Me.txtText.TabIndex = 10
        Me.txtText.Visible = False
        Me.txtText.WordWrap = False
        '
        'txtMultiline
        '
        Me.txtMultiline.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMultiline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMultiline.Location = New System.Drawing.Point(0, 38)
        Me.txtMultiline.Margin = New System.Windows.Forms.Padding(0)
        Me.txtMultiline.Multiline = True
        Me.txtMultiline.Name = "txtMultiline"
        Me.txtMultiline.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMultiline.Size = New System.Drawing.Size(85, 81)
        Me.txtMultiline.TabIndex = 12
        Me.txtMultiline.Visible = False
        Me.txtMultiline.WordWrap = False
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(0, 118)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(26, 19)
        Me.cmdBrowse.TabIndex = 13
        Me.cmdBrowse.Text = "..."
        Me.cmdBrowse.UseVisualStyleBackColor = True
        Me.cmdBrowse.Visible = False
        '
        'PropertyList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.txtMultiline)
        Me.Controls.Add(Me.cmbCombo)
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.lstProperties)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "PropertyList"
        Me.Size = New System.Drawing.Size(200, 417)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstProperties As System.Windows.Forms.ListView
    Friend WithEvents cproperty As System.Windows.Forms.ColumnHeader
    Public WithEvents value As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbCombo As System.Windows.Forms.ComboBox
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents txtMultiline As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button

End Class
