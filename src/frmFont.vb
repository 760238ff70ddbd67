''' <summary>
''' Edits a MasterControl's font name, size and style. SetMasterControl must supply the control
''' before the form loads, because Load reads its values to preselect the lists and checkboxes;
''' Accept writes the choices back and closes the form. FontMode packs bold as 1 and italic as 2.
''' </summary>
Public Class frmFont
    Private _mc As MasterControl

    Private Sub cmdAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccept.Click
        ' A list without a selection, as for a stored font that it does not hold, keeps the
        ' element's value; Items.Item would throw for a SelectedIndex of -1.
        If lstFont.SelectedIndex <> -1 Then _mc.FontName = lstFont.Items.Item(lstFont.SelectedIndex)
        If lstFontSize.SelectedIndex <> -1 Then _mc.FontSize = lstFontSize.Items.Item(lstFontSize.SelectedIndex)
        _mc.FontMode = IIf(chkBold.Checked, 1, 0)
        ' With both boxes checked, FontMode is 1 + 2 = 3, which Load turns back into both boxes
        ' checked.
        _mc.FontMode += IIf(chkItalic.Checked, 2, 0)

        Me.Close()
    End Sub

    Public Sub SetMasterControl(ByVal mc As MasterControl)
        _mc = mc
    End Sub

    Private Sub frmFont_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any name other than these three leaves lstFont without a selection.
        Select Case _mc.FontName
            Case "Arial"
                lstFont.SelectedIndex = 0
            Case "Helvetica"
                lstFont.SelectedIndex = 1
            Case "Times New Roman"
                lstFont.SelectedIndex = 2
        End Select

        ' Selects the first size item equal to FontSize; if no item matches, the list has no
        ' selection.
        For i = 0 To lstFontSize.Items.Count() - 1
            If lstFontSize.Items.Item(i) = _mc.FontSize Then
                lstFontSize.SelectedIndex = i
                Exit For
            End If
        Next

        chkBold.Checked = (_mc.FontMode = 1 Or _mc.FontMode = 3)
        chkItalic.Checked = (_mc.FontMode = 2 Or _mc.FontMode = 3)
    End Sub
End Class
