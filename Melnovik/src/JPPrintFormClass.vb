Option Explicit On
Option Strict On

Imports System.Drawing.Printing
Imports System.Drawing.Font

''' <summary>
''' Prints a snapshot of a window on a single page, with an optional three-part header and footer.
''' Print copies the screen area under the form into memoryImage, asks for a printer, and then
''' either previews or prints. Each resulting PrintPage call draws the header, the footer and the
''' scaled snapshot. SetHeader and SetFooter fill the left, middle and right text slots before
''' Print, and FormatterText expands &amp;d, &amp;t and &amp;p in them as they are drawn.
''' HasMorePages is never set, so each job is one page.
''' </summary>
Module JPPrintFormClass

    Public Class JPPrintForm

        Private WithEvents JPDocument As New PrintDocument
        Private WithEvents JPPrintDialog As New PrintDialog
        Private WithEvents JPPrintPreviewDialog As New PrintPreviewDialog

        Public DocumentName As String = ""
        Public Preview As Boolean = False
        Public ShowHeader As Boolean = False
        Public ShowFooter As Boolean = False
        Public HeaderFont As New Font("Arial", 12, FontStyle.Regular)
        Public FooterFont As New Font("Arial", 12, FontStyle.Regular)
        Public HeaderLine As Boolean = True
        Public FooterLine As Boolean = True

        ''' <summary>
        ''' Screen capture of the last form passed to Print. It is disposed and replaced on every
        ''' call, and PrintPage relies on it being set, which holds because only Print starts a job.
        ''' </summary>
        Private memoryImage As Bitmap
        ''' <summary>
        ''' Capture width in pixels that maps to the full margin width. Narrower captures print
        ''' proportionally smaller, and wider ones are shrunk to fit.
        ''' </summary>
        Private MaxScreen As Integer = 1024
        Private Højde, Bredde, Venstre As Single

        ''' <summary>
        ''' Page counter shown through &amp;p. Print resets it and PrintPage increments it before
        ''' drawing.
        ''' </summary>
        Private Sidenr As Integer

        ''' <summary>
        ''' Indexes 0, 1 and 2 hold the left, centred and right texts. New fills them with empty
        ''' strings so the &lt;&gt; "" tests in PrintPage never meet Nothing.
        ''' </summary>
        Private HeaderText(2) As String
        Private Footertext(2) As String

        Public Sub New()
            For Counter As Integer = 0 To 2
                HeaderText(Counter) = ""
                Footertext(Counter) = ""
            Next
        End Sub

        Private Sub jpDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles JPDocument.PrintPage
            Dim y, MinY As Single
            Sidenr += 1                             ' tæller sidenummer op.

            ' MinY tracks the top of the space left for the image. It starts at the top margin,
            ' moves down one header line height, and moves one more when the rule is drawn.
            MinY = e.MarginBounds.Top          ' Først set MinY temp til y
            If ShowHeader Then
                Dim LineHeight As Single = HeaderFont.GetHeight(e.Graphics)
                If HeaderText(0) <> "" Then
                    e.Graphics.DrawString(FormatterText(HeaderText(0)), HeaderFont, Brushes.Black, CSng(e.MarginBounds.Left), MinY)
                End If
                If HeaderText(1) <> "" Then
                    Dim st As String = FormatterText(HeaderText(1))
                    Dim sSize As SizeF = e.Graphics.MeasureString(st, HeaderFont, e.MarginBounds.Width)
                    ' Centres the text by starting it half the spare width in from the left
                    ' margin; for example, a 650-wide margin area and 150-wide text start it 250
                    ' in.
                    e.Graphics.DrawString(st, HeaderFont, Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - sSize.Width) / 2, MinY)
                End If
                If HeaderText(2) <> "" Then
                    Dim st As String = FormatterText(HeaderText(2))
                    Dim sSize As SizeF = e.Graphics.MeasureString(st, HeaderFont, e.MarginBounds.Width)
                    ' Right-aligns the text by starting it at the right margin minus its measured
                    ' width.
                    e.Graphics.DrawString(st, HeaderFont, Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - sSize.Width), MinY)
                End If
                ' The header line height is reserved even when all three texts are empty.
                MinY += LineHeight
                If HeaderLine Then
                    e.Graphics.DrawLine(Pens.Black, e.MarginBounds.Left, MinY, e.MarginBounds.Right, MinY)
                    MinY += LineHeight
                End If
            End If

            If ShowFooter Then
                Dim LineHeight As Single = FooterFont.GetHeight(e.Graphics)
                ' Footer text sits one line height above the bottom margin. The rule is drawn one
                ' unit above the text's top, and MaxY is then restored.
                Dim MaxY As Single = e.MarginBounds.Bottom - LineHeight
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
            ' With a 650-wide margin area, an 800-pixel capture prints 800 * 650 / 1024 = 507.8
            ' wide, while a 1280-pixel capture is clamped to 650.
            If memoryImage.Width > MaxScreen Then
                Bredde = e.MarginBounds.Width
            Else
                Bredde = CSng(((memoryImage.Width * (e.MarginBounds.Width)) / MaxScreen))
            End If
            ' Height keeps the capture's aspect ratio and is truncated to a whole number. Venstre
            ' then centres the image between the margins.
            Højde = Fix(CSng(memoryImage.Height * Bredde / memoryImage.Width))
            Venstre = CSng((e.MarginBounds.Width - Bredde) / 2)
            e.Graphics.DrawImage(memoryImage, CType(e.MarginBounds.Left + Venstre, Single), MinY, Bredde, Højde)
        End Sub

        Public Sub Print(ByVal JPForm As System.Windows.Forms.Form)

            ' The form's Graphics only sets the bitmap's resolution. The pixels come from
            ' CopyFromScreen, which copies the screen rectangle at the form's location and size,
            ' so anything covering the form is captured too.
            Dim myGraphics As Graphics = JPForm.CreateGraphics()
            Dim s As Size = JPForm.Size
            If memoryImage IsNot Nothing Then memoryImage.Dispose()
            memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
            myGraphics.Dispose()
            Dim memoryGraphics As Graphics = System.Drawing.Graphics.FromImage(memoryImage)
            memoryGraphics.CopyFromScreen(JPForm.Location.X, JPForm.Location.Y, 0, 0, s)
            memoryGraphics.Dispose()

            JPPrintDialog.AllowPrintToFile = False
            JPDocument.DocumentName = DocumentName
            JPPrintDialog.Document = JPDocument
            JPPrintDialog.UseEXDialog = True
            ' The capture is taken before this dialog opens, so the dialog is not in the picture.
            ' Refresh repaints the form once the dialog has closed.
            If JPPrintDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                JPForm.Refresh()
                ' Reset before the job starts so that &p counts from 1.
                Sidenr = 0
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
        ''' Empty slots are returned unchanged. Otherwise &amp;d and &amp;t take
        ''' Dato2ShortDateString and Dato2ShortTimeString of the current time, and &amp;p takes
        ''' Sidenr.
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
