' Generates a Java-style class source text from a collection of controls, shows it in rtfCode,
' colours it through a SyntaxHighlighter bound to that same box, and prints it across pages.
' GenerateCode writes, in order, the header, the field declarations, the radio-group fields, the
' constructor with init code and group registration, and then each control's method code. Printing
' runs Print, then BeginPrint, then one PrintPage per page, then EndPrint. m_nFirstCharOnPage
' carries the print position from one page event to the next.
Option Explicit On

Imports System.Drawing.Printing

Public Class CodeBoard
    Private _sh As SyntaxHighlighter
    ''' <summary>
    ''' Index of the first character not yet printed; BeginPrint resets it and each PrintPage
    ''' advances it.
    ''' </summary>
    Private m_nFirstCharOnPage As Integer

#Region "Public Functions"
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Must follow InitializeComponent, since rtfCode only exists after that call.
        _sh = New SyntaxHighlighter(rtfCode)
    End Sub

    Public Sub Highlight()
        _sh.Highlight()
    End Sub

    ''' <summary>
    ''' Each element is cast to MasterControl by For Each, so any other item type throws. The result
    ''' replaces the box text and is not highlighted here.
    ''' </summary>
    Public Sub GenerateCode(ByVal controls As Collection)
        Dim code As String

        ' Kopfdaten erstellen!
        code = "/*" & vbLf & _
               " *  Erstellt mit RenriDex (Version 2.0)" & vbLf & _
               " *" & vbLf & _
               " *  Datum: " & Today & vbLf & _
               " *  Uhrzeit: " & FormatDateTime(Date.Now, DateFormat.ShortTime) & " Uhr" & vbLf & _
               " *  Autor: " & _project_author & vbLf & _
               " */" & vbLf & vbLf & _
               "import sum.ereignis.*;" & vbLf & _
               "import sum.komponenten.*;" & vbLf & _
               "import sum.multimedia.*;" & vbLf & _
               "import sum.werkzeuge.*;" & vbLf & vbLf & _
               "public class SuMAnwendung extends EBAnwendung {" & vbLf & _
               "    // Objekte" & vbLf

        For Each control As MasterControl In controls
            code += control.Code(MasterControl.CodeType.Decleration)
        Next control

        ' RadioGroup hinzufügen
        For i As Integer = 1 To 9
            ' Only group numbers 1 to 9 are scanned, so radios with any other group number get no
            ' group field. Exit For emits one field per group, however many radios share it.
            For Each control As MasterControl In controls
                If control.Type = MasterControl.ControlType.Radio And control.RadioGroup = i Then
                    code += "    private Radiogruppe hatRadiogruppe" & i & ";" & vbLf
                    Exit For
                End If
            Next control
        Next i

        code += vbLf & _
                "    public SuMAnwendung() {" & vbLf & _
                "        // Initialisierung der Oberklasse" & vbLf & _
                "        super(640, 480);" & vbLf & vbLf & _
                "        // Initialisierung der Objekte" & vbLf

        For Each control As MasterControl In controls
            code += control.Code(MasterControl.CodeType.Init)
            code += vbLf
        Next control

        ' RadioGroup hinzufügen
        For i As Integer = 1 To 9
            ' For each group, the object is created once before its members are added. For
            ' example, radios A and B in group 2 give one "new Radiogruppe()" line for
            ' hatRadiogruppe2, then fuegeEin(A) and fuegeEin(B) in collection order.
            Dim hasRadioGroup As Boolean = False

            For Each control As MasterControl In controls
                If control.Type = MasterControl.ControlType.Radio And control.RadioGroup = i Then
                    hasRadioGroup = True
                    Exit For
                End If
            Next control

            If hasRadioGroup Then
                code += "        hatRadiogruppe" & i & " = new Radiogruppe();" & vbLf
                For Each control As MasterControl In controls
                    If control.Type = MasterControl.ControlType.Radio And control.RadioGroup = i Then
                        code += "        hatRadiogruppe" & i & ".fuegeEin(" & control.Name & ");" & vbLf
                    End If
                Next control
            End If
        Next

        code += "    }" & vbLf & vbLf

        For Each control As MasterControl In controls
            code += control.Code(MasterControl.CodeType.Methods)
        Next control

        code += "}"

        rtfCode.Text = code
    End Sub

    Public Sub Print()
        ' Highlighting first means the printed pages carry the colours.
        Highlight()
        If pdPrint.ShowDialog = Windows.Forms.DialogResult.OK Then
            pdDocument.PrinterSettings = pdPrint.PrinterSettings
            pdDocument.DocumentName = "RenriDex - " & _project_name
            Try
                ' Any exception during the job, such as an unreachable printer, ends printing with
                ' an error message.
                pdDocument.Print()
            Catch ex As Exception
                MsgBox("Die Codeansicht konnte nicht gedruckt werden." & vbNewLine & vbNewLine & _
                       "Dies kann folgende Gründe haben:" & vbNewLine & _
                       " - Es besteht keine Verbindung zum gewählten Drucker" & vbNewLine & _
                       " - Der Drucker ist nicht eingeschaltet", MsgBoxStyle.Critical, "Fehler")
            End Try
        End If
    End Sub
#End Region

#Region "Printing"
    Private Sub pdDocument_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles pdDocument.BeginPrint
        ' Each job starts from the first character, even if an earlier job stopped partway
        ' through.
        m_nFirstCharOnPage = 0
    End Sub

    Private Sub pdDocument_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles pdDocument.EndPrint
        rtfCode.FormatRangeDone()
    End Sub

    Private Sub pdDocument_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdDocument.PrintPage
        ' FormatRange renders from the current offset toward the end and returns the next
        ' unprinted index. For example, with 5000 characters of which 2000 fit on the page, it
        ' returns 2000, so another page is requested and that page starts at 2000.
        m_nFirstCharOnPage = rtfCode.FormatRange(False, e, m_nFirstCharOnPage, rtfCode.TextLength)

        If m_nFirstCharOnPage < rtfCode.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub
#End Region

End Class
