<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFont
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkBold = New System.Windows.Forms.CheckBox()
        Me.chkItalic = New System.Windows.Forms.CheckBox()
        Me.lstFont = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstFontSize = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdAccept = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkBold
        '
        Me.chkBold.AutoSize = True
        Me.chkBold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBold.Location = New System.Drawing.Point(12, 100)
        Me.chkBold.Name = "chkBold"
        Me.chkBold.Size = New System.Drawing.Size(83, 17)
        Me.chkBold.TabIndex = 0
        Me.chkBold.Text = "Fettschrift"
        Me.chkBold.UseVisualStyleBackColor = True
        '
        'chkItalic
        '
        Me.chkItalic.AutoSize = True
        Me.chkItalic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkItalic.Location = New System.Drawing.Point(12, 123)
        Me.chkItalic.Name = "chkItalic"
        Me.chkItalic.Size = New System.Drawing.Size(55, 17)
        Me.chkItalic.TabIndex = 1
        Me.chkItalic.Text = "Kursiv"
        Me.chkItalic.UseVisualStyleBackColor = True
        '
        'lstFont
        '
        Me.lstFont.FormattingEnabled = True
        Me.lstFont.Items.AddRange(New Object() {"Arial", "Helvetica", "Times New Roman"})
        Me.lstFont.Location = New System.Drawing.Point(12, 25)
        Me.lstFont.Name = "lstFont"
        Me.lstFont.Size = New System.Drawing.Size(105, 69)
        Me.lstFont.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Schriftart"
        '
        'lstFontSize
        '
        Me.lstFontSize.FormattingEnabled = True
        Me.lstFontSize.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", "24", "28", "32"})
        Me.lstFontSize.Location = New System.Drawing.Point(129, 25)
        Me.lstFontSize.Name = "lstFontSize"
        Me.lstFontSize.Size = New System.Drawing.Size(65, 69)
        Me.lstFontSize.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(126, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Schriftgröße"
        '
        'cmdAccept
        '
        Me.cmdAccept.Location = New System.Drawing.Point(99, 123)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(95, 19)
        Me.cmdAccept.TabIndex = 7
        Me.cmdAccept.Text = "Übernehmen"
        Me.cmdAccept.UseVisualStyleBackColor = True
        '
        'frmFont
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(205, 152)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdAccept)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstFontSize)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstFont)
        Me.Controls.Add(Me.chkItalic)
        Me.Controls.Add(Me.chkBold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmFont"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Schriftart auswählen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkBold As System.Windows.Forms.CheckBox
    Friend WithEvents chkItalic As System.Windows.Forms.CheckBox
    Friend WithEvents lstFont As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstFontSize As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdAccept As System.Windows.Forms.Button
End Class
