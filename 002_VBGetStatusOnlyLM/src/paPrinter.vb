Imports System
Imports System.Drawing
Imports System.Drawing.Printing

''' <summary>
''' Holds the text and page counts in fields because the PrintPage handler reads them on each call.
''' A second print on the same instance overwrites them.
''' </summary>
Public Class paPrinter
    Friend TextToBePrinted As String
    Friend PageCount As Integer
    Friend MaxPageCount As Integer

    ' The print method prints the given text on the specified printer,
    ' once per page, for the given number of pages.
    Public Sub print(ByVal text As String, ByVal MaxCount As Integer, ByVal CurrentlySelectedPrinter As String)
        TextToBePrinted = text
        MaxPageCount = MaxCount
        Dim doc As New PrintDocument()
        Using doc
            ' Set the printer name.
            doc.PrinterSettings.PrinterName = CurrentlySelectedPrinter
            ' Add the PrintPage method to the PrintPage event.
            AddHandler doc.PrintPage, AddressOf PrintPageHandler
            ' Reset before each print. Otherwise a second call would start at the previous count
            ' and stop after one page.
            PageCount = 0
            ' Call Print to print the document. The PrintPage event will
            ' be raised for each page that is printed.
            doc.Print()
            ' Remove the PrintPage method from the PrintPage event.
            RemoveHandler doc.PrintPage, AddressOf PrintPageHandler
        End Using
    End Sub

    ' The PrintPageHandler method prints the next page.
    Private Sub PrintPageHandler(ByVal sender As Object, _
        ByVal args As System.Drawing.Printing.PrintPageEventArgs)
        Using printFont As Font = New Font("Microsoft Sans Serif", 20), regularFont As New Font(printFont, FontStyle.Regular)
            ' Draw the string that needs printing.
            args.Graphics.DrawString(TextToBePrinted, regularFont, Brushes.Black, 50, 50)
        End Using

        ' Count the page that was printed.
        PageCount += 1
        ' The page is drawn before this check, so a MaxCount of 0 or 1 still prints one page. With
        ' MaxCount 3, pages 1 and 2 ask for more and page 3 ends the job.
        If PageCount < MaxPageCount Then
            ' Indicate that there are more pages to print.
            args.HasMorePages = True
        Else
            ' Indicate that there are no more pages to print.
            args.HasMorePages = False
        End If
    End Sub
End Class
