Option Explicit On
Option Strict On

Imports System.Drawing.Printing
Imports System.Drawing.Font

Imports System.Windows.Forms


''' <summary>
''' Prints the text of a RichTextBox over as many pages as needed, keeping each line's font style
''' and tab stops, with an optional three-part header and footer. Print splits the text into lines
''' and walks the box's caret to the start of each line, recording its style and tab stops in
''' parallel arrays. It then shows the print dialog and starts a preview or a print. Each PrintPage
''' call draws the header and footer, then as many lines as fit, continuing from AktuelPrintlinienr.
''' BeginPrint resets the page counter used by &amp;p.
''' </summary>
Module JPPrintRtxClass


    Public Class JPPrintRtx
        Private WithEvents JPDocument As New PrintDocument
        Private WithEvents JPPrintDialog As New PrintDialog
        Private WithEvents JPPrintPreviewDialog As New PrintPreviewDialog

        Public DocumentName As String = ""
        Public Preview As Boolean = False
        Public ShowHeader As Boolean = False
        Public ShowFooter As Boolean = False
        Public HeaderFont As New Font("Arial", 10, FontStyle.Regular)
        Public FooterFont As New Font("Arial", 10, FontStyle.Regular)
        Public HeaderLine As Boolean = True
        Public FooterLine As Boolean = True
        ''' <summary>
        ''' Base font for body lines. Print replaces it with the box's font face at 10 points, and
        ''' each line is drawn in its own recorded style.
        ''' </summary>
        Public LineFont As Font

        ''' <summary>
        ''' PrintLinier, PrintTabs and PrintFontStyle are parallel arrays indexed by line number,
        ''' and Print sizes them together.
        ''' </summary>
        Private PrintLinier() As String
        Private PrintTabs() As structTabs
        Private PrintFontStyle() As FontStyle

        ''' <summary>
        ''' Index of the next line to print. It survives between PrintPage calls so each page
        ''' continues where the last stopped, and it returns to 0 after the last line so a later job
        ''' starts from the top.
        ''' </summary>
        Private AktuelPrintlinienr As Integer
        Private StrengFormat As New StringFormat
        ''' <summary>
        ''' Scale from the box's tab positions to printed tab widths, recomputed for each line from
        ''' that line's font size.
        ''' </summary>
        Private TabFaktor As Single
        Private Højde, Bredde, Venstre As Single

        Private Sidenr As Integer

        Private HeaderText(2) As String
        Private Footertext(2) As String

        ''' <summary>
        ''' Tab stops of one line in the form SetTabStops expects: the first as an offset from the
        ''' line start, and each later one as the distance from the stop before it.
        ''' </summary>
        Public Structure structTabs
            Friend Tabs() As Single
        End Structure

        Public Sub New()
            For Counter As Integer = 0 To 2
                HeaderText(Counter) = ""
                Footertext(Counter) = ""
            Next
        End Sub

        Private Sub jpDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles JPDocument.PrintPage
            Dim LinesPerPage As Single = 0
            Dim PrintYPos As Single = 0
            Dim PrintLincount As Integer = 0
            Dim YPos As Single
            ' Without a footer, lines may run down to the bottom margin.
            Dim MaxY As Single = e.MarginBounds.Bottom
            Dim Tabstops() As Single
            Dim TextLeft As Single = e.MarginBounds.Left
            Dim AktuelFont As Font

            Sidenr += 1                             ' tæller sidenummer op.
            ' Mono lays text out at the screen's resolution in the preview and the print alike, so there lines are measured with
            ' GetHeight(); its print Graphics draws text in points, not hundredths of an inch, and keeps its transform between pages.
            Dim Mono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
            ' Scaling by 0.72 turns hundredths of an inch into points, so 100 units (one inch)
            ' become 72. The matrix is assigned, not multiplied, so the scaling does not compound
            ' across pages.
            If Mono AndAlso Not JPDocument.PrintController.IsPreview Then e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)

            ' After the header and footer blocks, YPos lies below the header and MaxY above the
            ' footer, and the body lines are laid out between them.
            YPos = e.MarginBounds.Top          ' Først set YPos temp til y
            If ShowHeader Then
                Dim LineHeight As Single = HeaderFont.GetHeight(e.Graphics)
                If HeaderText(0) <> "" Then
                    e.Graphics.DrawString(FormatterText(HeaderText(0)), HeaderFont, Brushes.Black, CSng(e.MarginBounds.Left), YPos)
                End If
                If HeaderText(1) <> "" Then
                    Dim st As String = FormatterText(HeaderText(1))
                    Dim sSize As SizeF = e.Graphics.MeasureString(st, HeaderFont, e.MarginBounds.Width)
                    e.Graphics.DrawString(st, HeaderFont, Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - sSize.Width) / 2, YPos)
                End If
                If HeaderText(2) <> "" Then
                    Dim st As String = FormatterText(HeaderText(2))
                    Dim sSize As SizeF = e.Graphics.MeasureString(st, HeaderFont, e.MarginBounds.Width)
                    e.Graphics.DrawString(st, HeaderFont, Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - sSize.Width), YPos)
                End If
                YPos += LineHeight
                If HeaderLine Then
                    e.Graphics.DrawLine(Pens.Black, e.MarginBounds.Left, YPos, e.MarginBounds.Right, YPos)
                    YPos += LineHeight
                End If
            End If

            If ShowFooter Then
                Dim LineHeight As Single = FooterFont.GetHeight(e.Graphics)
                MaxY = e.MarginBounds.Bottom - LineHeight
                If FooterLine Then
                    MaxY -= 1
                    e.Graphics.DrawLine(Pens.Black, e.MarginBounds.Left, MaxY, e.MarginBounds.Right, MaxY)
                    MaxY += 1
                End If
                If Footertext(0) <> "" Then
                    e.Graphics.DrawString(FormatterText(Footertext(0)), FooterFont, Brushes.Black, e.MarginBounds.Left, MaxY)
                End If
                If Footertext(1) <> "" Then
                    Dim st As String = FormatterText(Footertext(1))
                    Dim sSize As SizeF = e.Graphics.MeasureString(st, FooterFont, e.MarginBounds.Width)
                    e.Graphics.DrawString(st, FooterFont, Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - sSize.Width) / 2, MaxY)
                End If
                If Footertext(2) <> "" Then
                    Dim st As String = FormatterText(Footertext(2))
                    Dim sSize As SizeF = e.Graphics.MeasureString(st, FooterFont, e.MarginBounds.Width)
                    e.Graphics.DrawString(st, FooterFont, Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - sSize.Width), MaxY)
                End If
            End If


            ' Calculate the number of lines per page.
            LinesPerPage = (MaxY - YPos) / If(Mono, LineFont.GetHeight(), LineFont.GetHeight(e.Graphics))

            ' Print each line of the file.
            AktuelFont = New Font(LineFont, FontStyle.Regular)
            ' Lines per page is measured with the regular LineFont. For example, 950 units at 16
            ' per line gives 59.375, and the loop runs while the count is below 58.375, which is
            ' 59 lines. HasMorePages stays True unless the text runs out on this page.
            e.HasMorePages = True
            While PrintLincount < LinesPerPage - 1

                Dim PrintLine As String = PrintLinier(AktuelPrintlinienr)
                ' The font is rebuilt for each line in that line's recorded style, and the
                ' previous one is disposed first so only one is held at a time.
                AktuelFont.Dispose()
                AktuelFont = New Font(LineFont, PrintFontStyle(AktuelPrintlinienr))

                ' The line's tabs are copied into a fresh array for the shared StrengFormat, whose
                ' tab stops are replaced on every line.
                ReDim Tabstops(PrintTabs(AktuelPrintlinienr).Tabs.GetUpperBound(0))
                For Counter As Integer = Tabstops.GetLowerBound(0) To Tabstops.GetUpperBound(0)
                    Tabstops(Counter) = PrintTabs(AktuelPrintlinienr).Tabs(Counter)
                Next

                StrengFormat.SetTabStops(0, Tabstops) ' Sæt tabulatorerne
                ' Each line's top is its count on the page times its own font's height, so
                ' positions follow the current line's style.
                PrintYPos = YPos + (PrintLincount * If(Mono, AktuelFont.GetHeight(), AktuelFont.GetHeight(e.Graphics)))
                e.Graphics.DrawString(PrintLine, AktuelFont, Brushes.Black, TextLeft, PrintYPos, StrengFormat)
                PrintLincount += 1
                AktuelPrintlinienr += 1
                ' After the last line the index goes back to 0 and the page ends with HasMorePages
                ' False, which stops the job.
                If AktuelPrintlinienr > PrintLinier.GetUpperBound(0) Then
                    AktuelPrintlinienr = 0
                    e.HasMorePages = False
                    AktuelFont.Dispose()
                    Exit Sub
                End If
            End While
            AktuelFont.Dispose()
        End Sub

        Private Sub JPDocument_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles JPDocument.BeginPrint
            ' Runs at the start of every job, including one started from the preview dialog, so &p
            ' counts from 1 each time.
            Sidenr = 0
        End Sub

        Public Sub Print(ByVal JPRtx As System.Windows.Forms.RichTextBox)
            Dim Counter1, Counter2 As Integer

            LineFont = New Font(JPRtx.Font.Name, 10, FontStyle.Regular)

            JPPrintDialog.AllowPrintToFile = False
            JPDocument.DocumentName = DocumentName
            JPPrintDialog.Document = JPDocument
            JPPrintDialog.UseEXDialog = True
            If JPPrintDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' PrintLinier sættes til at være identiske med JPRtx
                PrintLinier = Split(JPRtx.Text, vbLf)
                AktuelPrintlinienr = 0

                ' Der tilføjes dimension til PrintTabs() og PrintFontStyle() for at kunne håndtere antallet
                ReDim PrintTabs(PrintLinier.GetUpperBound(0))
                ReDim PrintFontStyle(PrintLinier.GetUpperBound(0))

                ' Aktiviserer teksten i JPRtx fra "oven"

                JPRtx.SelectionStart = 0 ' Zet i selection start
                ' With an empty selection, SelectionFont and SelectionTabs describe the formatting
                ' at the caret, so each line takes the style and tabs found at its first
                ' character.
                JPRtx.SelectionLength = 0
                ' Split on vbLf drops the line feeds, so moving SelectionStart by each line's
                ' length plus one lands on the next line's first character. Text with no line feed
                ' is one line, and empty text is one empty line.
                For Counter1 = 0 To PrintLinier.GetUpperBound(0)
                    ' Der tilføjes dimension til Tabs() for at kunne
                    ' håndtere antallet af tab i linien
                    ReDim PrintTabs(Counter1).Tabs(JPRtx.SelectionTabs.GetUpperBound(0))

                    ' Gemmer FontType
                    PrintFontStyle(Counter1) = JPRtx.SelectionFont.Style

                    ' Sætter faktor
                    TabFaktor = CSng(1.2 * LineFont.Size / JPRtx.SelectionFont.Size)

                    ' Aktualiserer PrintTabs
                    For Counter2 = 0 To JPRtx.SelectionTabs.GetUpperBound(0)
                        ' TabFaktor is 1.2 times LineFont's size over the line's font size, giving
                        ' 1.2 for a 10-point box font. With box tabs at 40 and 100, the first stop
                        ' becomes 48 and the second 60 * 1.2 = 72, its distance from the first.
                        If Counter2 = 0 Then
                            ' første tabstop, som ikke er nul pixel fra marginen
                            PrintTabs(Counter1).Tabs(Counter2) = JPRtx.SelectionTabs(Counter2) * TabFaktor
                        Else
                            ' efterfølgende tabstops
                            PrintTabs(Counter1).Tabs(Counter2) = CSng((JPRtx.SelectionTabs(Counter2) - JPRtx.SelectionTabs(Counter2 - 1)) * TabFaktor)
                        End If
                    Next

                    ' Øg SelectionStart med længden af streng + 1 - 1 for linienr
                    ' idet aktuel linie skal læses, og den skal ikke være 1 ved første streng
                    JPRtx.SelectionStart += (Len(PrintLinier(Counter1)) + 1)
                Next

                Sidenr = 0
                ' Mono's PrintDialog wraps the document's controller; a preview would then print.
                JPDocument.PrintController = New StandardPrintController
                If Preview Then
                    JPPrintPreviewDialog.Document = JPDocument
                    JPPrintPreviewDialog.ShowDialog()
                Else
                    JPDocument.Print()
                End If

            End If


        End Sub

        Public Sub SetHeader(ByVal TextLeft As String, ByVal TextMiddle As String, ByVal TextRight As String)
            HeaderText(0) = TextLeft
            HeaderText(1) = TextMiddle
            HeaderText(2) = TextRight
        End Sub

        Public Sub SetFooter(ByVal TextLeft As String, ByVal TextMiddle As String, ByVal TextRight As String)
            Footertext(0) = TextLeft
            Footertext(1) = TextMiddle
            Footertext(2) = TextRight
        End Sub

        ''' <summary>
        ''' Expands &amp;d and &amp;t with Dato2ShortDateString and Dato2ShortTimeString of the
        ''' current time, and &amp;p with Sidenr. Because it is called on every page, each page
        ''' shows its own number and the time it was drawn.
        ''' </summary>
        Private Function FormatterText(ByVal s As String) As String
            If s = "" Then
                Return s
            Else
                Dim tmps As String = Replace(s, "&d", Dato2ShortDateString(Now))
                tmps = Replace(tmps, "&t", Dato2ShortTimeString(Now))
                tmps = Replace(tmps, "&p", Sidenr.ToString)
                Return tmps
            End If
        End Function

    End Class

End Module
