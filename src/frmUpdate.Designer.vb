<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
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
        Me.cmdStartUpdate = New System.Windows.Forms.Button()
        Me.pgStatus = New System.Windows.Forms.ProgressBar()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.picAnimation = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblThisVersion = New System.Windows.Forms.Label()
        Me.lblCurrentVersion = New System.Windows.Forms.Label()
        Me.lblUpdateSize = New System.Windows.Forms.Label()
        CType(Me.picAnimation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdStartUpdate
        '
        Me.cmdStartUpdate.Location = New System.Drawing.Point(298, 190)
        Me.cmdStartUpdate.Name = "cmdStartUpdate"
        Me.cmdStartUpdate.Size = New System.Drawing.Size(120, 24)
        Me.cmdStartUpdate.TabIndex = 0
        Me.cmdStartUpdate.Text = "Update starten"
        Me.cmdStartUpdate.UseVisualStyleBackColor = True
        '
        'pgStatus
        '
        Me.pgStatus.Location = New System.Drawing.Point(118, 146)
        Me.pgStatus.Name = "pgStatus"
        Me.pgStatus.Size = New System.Drawing.Size(300, 18)
        Me.pgStatus.TabIndex = 2
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(118, 167)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(16, 13)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "   "
        '
        'picAnimation
        '
        Me.picAnimation.Image = My.Resources.Resources.update_ani
        Me.picAnimation.Location = New System.Drawing.Point(12, 12)
        Me.picAnimation.Name = "picAnimation"
        Me.picAnimation.Size = New System.Drawing.Size(100, 200)
        Me.picAnimation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAnimation.TabIndex = 1
        Me.picAnimation.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(118, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Ihre Version:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(118, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Aktuelle Version:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(118, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Updategröße:"
        '
        'lblThisVersion
        '
        Me.lblThisVersion.AutoSize = True
        Me.lblThisVersion.Location = New System.Drawing.Point(118, 30)
        Me.lblThisVersion.Name = "lblThisVersion"
        Me.lblThisVersion.Size = New System.Drawing.Size(39, 13)
        Me.lblThisVersion.TabIndex = 7
        Me.lblThisVersion.Text = "Label4"
        '
        'lblCurrentVersion
        '
        Me.lblCurrentVersion.AutoSize = True
        Me.lblCurrentVersion.Location = New System.Drawing.Point(118, 76)
        Me.lblCurrentVersion.Name = "lblCurrentVersion"
        Me.lblCurrentVersion.Size = New System.Drawing.Size(61, 13)
        Me.lblCurrentVersion.TabIndex = 8
        Me.lblCurrentVersion.Text = "2.0.0 Alpha"
        '
        'lblUpdateSize
        '
        Me.lblUpdateSize.AutoSize = True
        Me.lblUpdateSize.Location = New System.Drawing.Point(118, 121)
        Me.lblUpdateSize.Name = "lblUpdateSize"
        Me.lblUpdateSize.Size = New System.Drawing.Size(38, 13)
        Me.lblUpdateSize.TabIndex = 9
        Me.lblUpdateSize.Text = "10 MB"
        '
        'frmUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(430, 226)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblUpdateSize)
        Me.Controls.Add(Me.lblCurrentVersion)
        Me.Controls.Add(Me.lblThisVersion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.pgStatus)
        Me.Controls.Add(Me.picAnimation)
        Me.Controls.Add(Me.cmdStartUpdate)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "frmUpdate"
        Me.Text = "frmUpdate"
        CType(Me.picAnimation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdStartUpdate As System.Windows.Forms.Button
    Friend WithEvents picAnimation As System.Windows.Forms.PictureBox
    Friend WithEvents pgStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblThisVersion As System.Windows.Forms.Label
    Friend WithEvents lblCurrentVersion As System.Windows.Forms.Label
    Friend WithEvents lblUpdateSize As System.Windows.Forms.Label
End Class
