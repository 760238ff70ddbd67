Imports System.Security.Cryptography

Module General

    ' legt fest, welches Werkzeug angewählt ist
    Public _currentTool As Integer = 0

    Public _project_filename As String = ""
    Public _project_name As String = "Unbenanntes Projekt"
    Public _project_author As String = Environ("UserName")
    Public _project_version As String = "1.0"

    ' wird zur Aufzeichnung der Projekttätigkeiten verwendet
    Public _controlundo As New Collection
    Public _controlredo As New Collection

    Public Function FormatFileSize(ByVal Number As Long, ByVal Format As String, Optional ByVal NumbersAfterDecimal As Integer = 1) As String
        Select Case Format
            Case "Byte"
                Return CStr(Number) & " Byte"
            Case "KB"
                Return FormatNumber(Number / 1024, NumbersAfterDecimal) & " KB"
            Case "MB"
                Return FormatNumber(Number / 1024 ^ 2, NumbersAfterDecimal) & " MB"
            Case Else
                Return ""
        End Select
    End Function

    Public Function ToBase64(ByVal sText As String) As String
        ' Eingabeparameter in Code-Array umwandeln
        Dim bytCodeIn() As Byte = System.Text.Encoding.Default.GetBytes(sText)

        ' In Base64-String umwandeln
        Return System.Convert.ToBase64String(bytCodeIn)
    End Function

    Public Function FromBase64(ByVal sText As String) As String
        ' Base64-String in Byte-Array umwandeln
        Dim bytCode() As Byte = System.Convert.FromBase64String(sText)

        ' Decodieren und Rückgabewert
        Return System.Text.Encoding.Default.GetString(bytCode)
    End Function

    Public Function md5(ByVal str As String) As String
        Dim x As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim bytes() As Byte
        Dim strTemp As String = ""
        Dim hashBytes() As Byte
        Dim i As Integer
        Dim tmpStr As String = ""
        bytes = System.Text.Encoding.ASCII.GetBytes(str)
        hashBytes = x.ComputeHash(bytes)
        For i = 0 To hashBytes.Length - 1
            tmpStr = Hex(hashBytes(i))
            If Len(tmpStr) = 1 Then
                tmpStr = "0" & tmpStr
            End If
            strTemp += tmpStr
        Next
        Return strTemp
    End Function

    Public Function Byte2String(ByVal arrBytes() As Byte)
        Dim encoding As New System.Text.ASCIIEncoding()
        Return encoding.GetString(arrBytes)

    End Function

    Public Function GetVersion() As String
        Dim objVersion As System.Version
        objVersion = My.Application.Info.Version

        Return objVersion.Major & "." & objVersion.Minor & "." & objVersion.Build

    End Function

    ''' <summary>
    ''' Kopiert eine Collection
    ''' </summary>
    ''' <param name="col">Die zu duplizierende Collection</param>
    ''' <returns>Neue Collection</returns>
    Public Function CopyCollection(ByVal col As Collection) As Collection
        Dim c As New Collection
        Dim objItem As Object

        For Each objItem In col
            c.Add(objItem.Clone())
        Next

        Return c
    End Function

    Public Sub ResetProject()
        ' alle Werte der Projekteigenschaften auf Initialwert zurücksetzen. A new project has no
        ' file yet, so the next save asks for one instead of overwriting the previous project's.
        _project_filename = ""
        _project_name = "Unbenanntes Projekt"
        _project_author = Environ("UserName")
        _project_version = "1.0"
    End Sub

End Module
