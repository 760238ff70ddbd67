''' <summary>
''' Edits the column titles of a table element, one title a line; SetMasterControl must be called
''' before the form loads.
''' </summary>
Public Class frmTable
    Private _mc As MasterControl

    Public Sub SetMasterControl(ByVal mc As MasterControl)
        _mc = mc
    End Sub

    Private Sub frmTable_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtTitles.Lines = Split(_mc.Value, vbCrLf)
    End Sub

    Private Sub cmdAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccept.Click
        ' Value keeps exactly Cols titles, as the table painter and the generator expect: lines past
        ' Cols are dropped, and a missing title gets its column's letter, as the Cols setter gives.
        Dim t() As String = txtTitles.Lines
        ReDim Preserve t(_mc.Cols - 1)
        For i As Integer = 0 To _mc.Cols - 1
            If t(i) Is Nothing Then t(i) = Chr(65 + i)
        Next

        _mc.Value = Join(t, vbCrLf)
        Me.Close()
    End Sub
End Class
