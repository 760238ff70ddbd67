<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CodeBoard
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.pdDocument = New System.Drawing.Printing.PrintDocument()
        Me.pdPrint = New System.Windows.Forms.PrintDialog()
        Me.rtfCode = New RenriDex.RichTextBoxEx()
        Me.SuspendLayout()
        '
        'pdPrint
        '
        Me.pdPrint.UseEXDialog = True
        '
        'rtfCode
        '
        Me.rtfCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtfCode.DetectUrls = False
        Me.rtfCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfCode.Location = New System.Drawing.Point(0, 0)
        Me.rtfCode.Name = "rtfCode"
        Me.rtfCode.Size = New System.Drawing.Size(459, 327)
        Me.rtfCode.TabIndex = 0
        Me.rtfCode.Text = ""
        '
        'CodeBoard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.rtfCode)
        Me.Name = "CodeBoard"
        Me.Size = New System.Drawing.Size(459, 327)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtfCode As RenriDex.RichTextBoxEx
    Friend WithEvents pdDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents pdPrint As System.Windows.Forms.PrintDialog

End Class
