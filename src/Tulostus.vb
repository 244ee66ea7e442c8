' A form loads a plain-text file from the path in tiedPolku into RichTextBox1, lets the user
' choose margins and orientation, and prints the box's text across as many pages as needed. Page
' setup stores margins in PrintPageSettings1 and orientation in vaakaTul, and the print button
' copies both onto PrintDocument2 before calling Print. The PrintPage handler eats stringToPrint,
' shared across pages, by cutting off what fitted on each page. For that reason stringToPrint must
' be refilled with the full text before every print run.
Imports System.IO
Imports System.Drawing.Printing
Public Class Tulostus

    Dim vaakaTul As Boolean
    Private Sub Tulostus_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        RichTextBox1.Anchor = AnchorStyles.Top + AnchorStyles.Bottom + AnchorStyles.Left + AnchorStyles.Right
        GroupBox1.Anchor = AnchorStyles.Right

        Try
            ' If the file can't be opened or read, the error message is shown and the box keeps
            ' whatever text it had.
            Dim fs As New System.IO.FileStream(tiedPolku, System.IO.FileMode.Open) 'FileStream viittaa fileen, ei sisälly Try-lauseen fs As New-puolikkaaseen
            RichTextBox1.LoadFile(fs, RichTextBoxStreamType.PlainText)
            fs.Close()
            stringToPrint = RichTextBox1.Text
        Catch a As Exception
            MessageBox.Show(a.Message)
        End Try

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try

            PageSetupDialog1.EnableMetric = True

            ' The dialog edits PrintPageSettings1 itself, so the margins chosen here carry over to
            ' later print runs.
            PageSetupDialog1.PageSettings = PrintPageSettings1

            PageSetupDialog1.ShowDialog()

            PrintPageSettings1.Margins = PageSetupDialog1.PageSettings.Margins

            ' Orientation is kept in vaakaTul so Button3_Click can apply it to PrintDocument2.
            If PageSetupDialog1.PageSettings.Landscape = True Then
                vaakaTul = True
            Else
                vaakaTul = False

            End If


        Catch b As Exception
            MessageBox.Show(b.Message)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            PrintDocument2.DefaultPageSettings = PrintPageSettings1
            ' PrintPage trims stringToPrint as it goes, so it is refilled here to make each run
            ' start from the full text.
            stringToPrint = RichTextBox1.Text
            PrintDialog1.Document = PrintDocument2

            Dim Result As DialogResult = PrintDialog1.ShowDialog()


            If Result = DialogResult.OK Then

                PrintDocument2.PrinterSettings.Copies = PrintDialog1.PrinterSettings.Copies

                PrintDocument2.DefaultPageSettings.Margins = PrintPageSettings1.Margins

                If vaakaTul = True Then
                    PrintDocument2.DefaultPageSettings.Landscape = True
                End If
                PrintDocument2.Print()
            End If


        Catch b As Exception
            MessageBox.Show(b.Message)
        End Try
        ' Copies goes back to 1 so the next print dialog opens with a single copy.
        PrintDialog1.PrinterSettings.Copies = 1
    End Sub

    Private Sub PrintDocument2_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim linesFilled As Integer = 0
        Dim charsFitted As Integer = 0
        Dim textToPrint As String
        Dim formatToPrint As New StringFormat
        Dim fontToPrint As Font = New Font("Courier New", 11, FontStyle.Bold)

        Dim txtBox As RectangleF = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)

        ' The measured area is two font lines shorter than txtBox, so text counted as fitting
        ' stays clear of the bottom margin.
        Dim stringExtent As SizeF = New SizeF(e.MarginBounds.Width, (e.MarginBounds.Height - (2 * fontToPrint.GetHeight(e.Graphics))))

        formatToPrint.Trimming = StringTrimming.Word

        ' With word trimming, charsFitted gets how many characters of stringToPrint fit inside
        ' stringExtent.
        e.Graphics.MeasureString(stringToPrint, fontToPrint, stringExtent, formatToPrint, charsFitted, linesFilled)

        textToPrint = stringToPrint.Substring(0, charsFitted)

        e.Graphics.DrawString(textToPrint, fontToPrint, Brushes.Black, txtBox, formatToPrint)

        ' For example, with 5000 characters and 1800 fitting, this page draws the first 1800 and
        ' keeps the other 3200. HasMorePages then calls this handler again for the next page.
        If charsFitted < stringToPrint.Length Then
            stringToPrint = stringToPrint.Substring(charsFitted)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
        fontToPrint.Dispose()
        formatToPrint.Dispose()

    End Sub
End Class
