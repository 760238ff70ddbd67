''' <summary>
''' Dialog for choosing the file behind a MasterControl. SetMasterControl must be called before the
''' form loads, because Load and every button handler read _mc. Load shows the current file if it
''' exists, and Browse picks a file filtered by the control's type. Clear empties the selection, and
''' the accept button copies txtFile into the control's Value and closes.
''' </summary>
Public Class frmFile
    Dim ofd As New OpenFileDialog
    Private _mc As MasterControl

    Public Sub SetMasterControl(ByVal mc As MasterControl)
        Me._mc = mc
    End Sub

    Private Sub frmFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If _mc.Value <> "" And IO.File.Exists(_mc.Value) Then
            txtFile.Text = _mc.Value
            ' Shows the name after the last backslash. For example, "C:\a\b.png" gives InStrRev 5
            ' and Mid from 6, which is "b.png". Without a backslash, the whole path is shown.
            lblFile.Text = Mid(_mc.Value, InStrRev(_mc.Value, "\") + 1)
            lblSize.Text = FileLen(_mc.Value)
        Else
            txtFile.Text = ""
            lblFile.Text = "keine Datei ausgewählt"
            lblSize.Text = ""
        End If
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        ' configure openfilediag
        ofd.FileName = _mc.Value
        Select Case _mc.Type
            Case MasterControl.ControlType.Image
                ofd.Filter = "Bilder (*.gif, *.jpg, *.png)|*.gif;*.jpg;*.jpeg;*.png"
            Case MasterControl.ControlType.Movie
                ofd.Filter = "Quicktime - Filmdatei (*.mov)|*.mov"
            Case MasterControl.ControlType.Sound
                ofd.Filter = "WAVE - Datei (*.wav)|*.wav"
        End Select
        ofd.FilterIndex = 1

        ' show dialog
        If ofd.ShowDialog(Me) = DialogResult.OK Then
            If _mc.Type = MasterControl.ControlType.Image Then
                Try
                    ' FromFile throws on a file that is not a readable image. The rectangle, value
                    ' and labels are then left as they were.
                    Dim bmp As Bitmap = Bitmap.FromFile(ofd.FileName)
                    ' change size of rect
                    _mc.RectInternalAccess = New Rectangle(_mc.Rect.X, _mc.Rect.Y, bmp.Width, bmp.Height)
                    ' Only the size was needed; disposing releases the file.
                    bmp.Dispose()

                    ' Unlike sounds and films, an image is applied to the control at once,
                    ' together with its pixel size.
                    _mc.Value = ofd.FileName
                    txtFile.Text = ofd.FileName
                    lblFile.Text = Mid(_mc.Value, InStrRev(_mc.Value, "\") + 1)
                    lblSize.Text = FormatFileSize(FileLen(_mc.Value), "KB", 1)
                Catch ex As Exception
                    MsgBox("Die ausgewählte Bilddatei ist ungültig." & vbCrLf & "Unterstützte Formate: GIF, JPG, PNG", MsgBoxStyle.Exclamation, "Datei ungültig")
                End Try
            Else
                ' Sounds and films are kept as chosen; Übernehmen writes txtFile to the value.
                txtFile.Text = ofd.FileName
                lblFile.Text = Mid(ofd.FileName, InStrRev(ofd.FileName, "\") + 1)
                lblSize.Text = FormatFileSize(FileLen(ofd.FileName), "KB", 1)
            End If
        End If
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        txtFile.Text = ""
        lblFile.Text = "keine Datei ausgewählt"
        lblSize.Text = ""
        ' Only the display and the box size are reset here. Value is emptied when the accept
        ' button copies the now empty txtFile.
        _mc.Rect = New Rectangle(_mc.Rect.X, _mc.Rect.Y, 50, 50)
    End Sub

    Private Sub cmdAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccept.Click
        _mc.Value = txtFile.Text
        Me.Close()
    End Sub
End Class
