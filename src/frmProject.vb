''' <summary>
''' Edits the project's name, author and version, which the save file and the code header carry.
''' </summary>
Public Class frmProject

    Private Sub frmProject_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtName.Text = _project_name
        txtAuthor.Text = _project_author
        txtVersion.Text = _project_version
    End Sub

    Private Sub cmdAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccept.Click
        _project_name = txtName.Text
        _project_author = txtAuthor.Text
        _project_version = txtVersion.Text

        ' Die Reiter tragen den Projektnamen.
        frmMain._refreshTabNames()
        Me.Close()
    End Sub
End Class
