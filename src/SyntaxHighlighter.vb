Public Class SyntaxHighlighter
    Private keyWords As New Collection
    Private keyTypes As New Collection
    Private colWords As Color = Color.FromArgb(54, 96, 146)
    Private colTypes As Color = Color.FromArgb(40, 140, 50)
    Private colComment As Color = Color.FromArgb(160, 160, 160)
    Private colString As Color = Color.DarkRed

    Private _rtf As RichTextBox
    Private _rtf_temp As New RichTextBox

    Public Sub New(ByVal rtf As RichTextBox)
        keyWords.Add("private")
        keyWords.Add("public")
        keyWords.Add("super")
        keyWords.Add("new")

        keyTypes.Add("function")
        keyTypes.Add("sub")
        keyTypes.Add("int")
        keyTypes.Add("double")
        keyTypes.Add("import")
        keyTypes.Add("class")
        keyTypes.Add("extends")
        _rtf = rtf
    End Sub

    Public Sub Highlight()
        ' copy text from _rtf
        _rtf_temp.Rtf = _rtf.Rtf
        _rtf_temp.SelectAll()
        ' Resetting to black first clears colours left from an earlier run, since the RTF was
        ' copied with its colours.
        _rtf_temp.SelectionColor = Color.Black

        ' perform highlighting
        ' ** words
        Dim word As String, pos As Integer
        ' Only whole words in their own case count, so "int" in "print" or "Int" stays black.
        Dim wordFind As RichTextBoxFinds = RichTextBoxFinds.WholeWord Or RichTextBoxFinds.MatchCase
        For Each word In keyWords
            pos = _rtf_temp.Find(word, wordFind)
            Do While pos <> -1
                _rtf_temp.Select(pos, Len(word))
                _rtf_temp.SelectionColor = colWords
                ' Find throws if the start index passes the text length. For example, "new" at 0
                ' in a 3-character text gives 0+3+1 = 4 > 3, so the loop ends. The +1 skips one
                ' character, and a whole-word match cannot start right after another word anyway.
                If pos + Len(word) + 1 > _rtf_temp.TextLength Then Exit Do
                pos = _rtf_temp.Find(word, pos + Len(word) + 1, RichTextBoxFinds.NoHighlight Or wordFind)
            Loop
        Next
        For Each word In keyTypes
            pos = _rtf_temp.Find(word, wordFind)
            Do While pos <> -1
                _rtf_temp.Select(pos, Len(word))
                _rtf_temp.SelectionColor = colTypes
                If pos + Len(word) + 1 > _rtf_temp.TextLength Then Exit Do
                pos = _rtf_temp.Find(word, pos + Len(word) + 1, RichTextBoxFinds.NoHighlight Or wordFind)
            Loop
        Next

        ' ** strings
        Dim start As Integer = _rtf_temp.Find("""")
        Dim ende As Integer
        ' A string runs from one quote to the next. For example, in a "hi" b, start 2 and ende 5
        ' select 4 characters, quotes included. Without a closing quote, ende becomes TextLength
        ' and the loop stops, so an unclosed string stays uncoloured.
        If start <> -1 Then ende = _rtf_temp.Find("""", start + 1, RichTextBoxFinds.None)
        If ende = -1 Then ende = _rtf_temp.TextLength
        While start <> -1 And ende < _rtf_temp.TextLength
            _rtf_temp.Select(start, ende - start + 1)
            _rtf_temp.SelectionColor = colString
            start = _rtf_temp.Find("""", ende + 1, RichTextBoxFinds.None)
            If start <> -1 Then ende = _rtf_temp.Find("""", start + 1, RichTextBoxFinds.None)
            If ende = -1 Then ende = _rtf_temp.TextLength
        End While

        ' ** comments1
        ' A comment on the last line ends with the text; it is coloured, and the search stops.
        start = _rtf_temp.Find("//")
        ' The length ende - start leaves the line feed uncoloured.
        If start <> -1 Then ende = _rtf_temp.Find(vbLf, start + 2, RichTextBoxFinds.None)
        If ende = -1 Then ende = _rtf_temp.TextLength
        While start <> -1
            _rtf_temp.Select(start, ende - start)
            _rtf_temp.SelectionColor = colComment
            ' Searching from ende + 1 past a comment that reached the end would exceed the text,
            ' so -1 ends the loop.
            start = If(ende < _rtf_temp.TextLength, _rtf_temp.Find("//", ende + 1, RichTextBoxFinds.None), -1)
            If start <> -1 Then ende = _rtf_temp.Find(vbLf, start + 1, RichTextBoxFinds.None)
            If ende = -1 Then ende = _rtf_temp.TextLength
        End While

        ' ** comments2
        start = _rtf_temp.Find("/*")
        If start <> -1 Then ende = _rtf_temp.Find("*/", start + 2, RichTextBoxFinds.None)
        If ende = -1 Then ende = _rtf_temp.TextLength
        While start <> -1 And ende < _rtf_temp.TextLength
            _rtf_temp.Select(start, ende - start + 2)
            _rtf_temp.SelectionColor = colComment
            start = _rtf_temp.Find("/*", ende + 2, RichTextBoxFinds.None)
            If start <> -1 Then ende = _rtf_temp.Find("*/", start + 2, RichTextBoxFinds.None)
            If ende = -1 Then ende = _rtf_temp.TextLength
        End While

        ' copy back to _rtf
        _rtf.SelectionStart = 0
        _rtf.SelectionLength = 0
        _rtf.Rtf = _rtf_temp.Rtf
    End Sub
End Class
