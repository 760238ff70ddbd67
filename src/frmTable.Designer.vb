<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTable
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTitles = New System.Windows.Forms.TextBox()
        Me.cmdAccept = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ein Spaltentitel je Zeile:"
        '
        'txtTitles
        '
        Me.txtTitles.AcceptsReturn = True
        Me.txtTitles.Location = New System.Drawing.Point(12, 25)
        Me.txtTitles.Multiline = True
        Me.txtTitles.Name = "txtTitles"
        Me.txtTitles.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTitles.Size = New System.Drawing.Size(182, 120)
        Me.txtTitles.TabIndex = 1
        Me.txtTitles.WordWrap = False
        '
        'cmdAccept
        '
        Me.cmdAccept.Location = New System.Drawing.Point(99, 151)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(95, 22)
        Me.cmdAccept.TabIndex = 2
        Me.cmdAccept.Text = "Übernehmen"
        Me.cmdAccept.UseVisualStyleBackColor = True
        '
        'frmTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(206, 183)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdAccept)
        Me.Controls.Add(Me.txtTitles)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTable"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Spaltentitel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitles As System.Windows.Forms.TextBox
    Friend WithEvents cmdAccept As System.Windows.Forms.Button
End Class
