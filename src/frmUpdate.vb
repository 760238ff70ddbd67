Imports System.IO
Imports System.Net
Imports System.Text

Public Class frmUpdate
    ''' <summary>
    ''' Streams the reply from sURL into strFile in chunks of up to 1024 bytes, advancing pgStatus
    ''' and lblStatus as it goes; any failure is shown in a message box and the caller continues.
    ''' </summary>
    Private Sub DownloadItem(ByVal sURL As String, ByVal strFile As String)
        Dim bytData(1024) As Byte
        pgStatus.Value = 0

        Try

            Dim hwrq As HttpWebRequest = WebRequest.Create(sURL)
            Dim hwrp As HttpWebResponse = hwrq.GetResponse()

            ' The progress bar counts bytes, using the length the server reports.
            pgStatus.Maximum = hwrp.ContentLength

            ' FileMode.Create overwrites any existing file at strFile.
            Dim fsOut As New FileStream(strFile, FileMode.Create)

            Dim srInput As New BinaryReader(hwrp.GetResponseStream())
            Dim bwOutput As New BinaryWriter(fsOut)
            Dim intRead As Integer

            Do
                ' Read returns 0 only at the end of the stream; that last read still goes through
                ' the write and progress steps, adding nothing, before the loop ends.
                intRead = srInput.Read(bytData, 0, 1024)

                bwOutput.Write(bytData, 0, intRead)

                pgStatus.Value += intRead
                ' Example: 512 of 2048 bytes gives 512 / 2048 * 100 = 25, shown with two decimals
                ' in the current culture's format.
                lblStatus.Text = "Heruntergeladen: " & pgStatus.Value & " von " & pgStatus.Maximum & " (" & FormatNumber(pgStatus.Value / pgStatus.Maximum * 100, 2) & "%)"

                pgStatus.Update()
                ' DoEvents repaints the form and handles input between chunks.
                Application.DoEvents()

            Loop While Not intRead = 0

            ' The writer is closed first so its buffered bytes reach the file.
            bwOutput.Close()
            srInput.Close()
            fsOut.Close()


        Catch ex As Exception

            MessageBox.Show("Fehler: " & ControlChars.NewLine & ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub cmdStartUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStartUpdate.Click
        ' The download lets clicks through, so the button is off until it ends; another would start
        ' a second download of the same file.
        cmdStartUpdate.Enabled = False
        DownloadItem("http://updates.vendor.example/test.msi", "C:\test.msi")
        cmdStartUpdate.Enabled = True
        ' The form closes after the download whether or not it succeeded.
        Me.Close()
    End Sub

    Private Sub frmUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        _getVersion()

    End Sub

    ''' <summary>
    ''' Shows this version and the newest one with its size. When the version server can't be
    ''' asked, the error is shown and the form closes, as after a failed download.
    ''' </summary>
    Private Sub _getVersion()
        Dim encoding As New ASCIIEncoding()
        Dim strVersion As String = ""
        Dim arrParts() As String

        Dim bytReceiveBuffer(1024) As Byte
        Dim response As HttpWebResponse = Nothing
        Try
            Dim request As HttpWebRequest = DirectCast( _
                System.Net.WebRequest.Create("http://www.vendor.example/currentversion.php"), _
                HttpWebRequest)
            response = DirectCast(request.GetResponse(), HttpWebResponse)
            Dim readStream As BinaryReader = New BinaryReader(response.GetResponseStream())

            Dim nReadByteCount As Integer
            Do
                nReadByteCount = readStream.Read(bytReceiveBuffer, 0, 1024)
                strVersion &= encoding.GetString(bytReceiveBuffer, 0, nReadByteCount)
            Loop While nReadByteCount <> 0
            readStream.Close()

            ' The first line of the reply is taken as the newest version and the second as the
            ' update size; a reply with fewer lines raises an exception, which is caught below.
            arrParts = Split(strVersion, vbLf)
            lblCurrentVersion.Text = arrParts(0)
            lblUpdateSize.Text = arrParts(1)
        Catch ex As Exception
            MessageBox.Show("Fehler: " & ControlChars.NewLine & ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.Close()
        Finally
            ' Runs on both paths, so the response is closed after an error too.
            If Not response Is Nothing Then response.Close()
        End Try

        ' Runs after the Try on both paths, showing the running application's version.
        lblThisVersion.Text = Application.ProductVersion


    End Sub
End Class
