''' <summary>
''' Writes the reports that the upload service's data is printed in.
''' </summary>
Public Class Reports

    ''' <summary>
    ''' Writes the acknowledgement of a receipt, one line for each row of table Data of ds, as
    ''' Acknowledgement_(receipt number).pdf on the user's Desktop.
    ''' </summary>
    Public Sub FC_PrintAckReceipt(ByVal ds As DataSet, ByVal ReceiptNo As String, ByVal UserId As String)
        Dim Desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        ' CreateDirectory does nothing when the folder already exists; it only makes sure the
        ' FileStream below has a folder to write into.
        IO.Directory.CreateDirectory(Desktop)
        Dim Doc As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4)
        ' FileMode.Create overwrites an earlier acknowledgement printed for the same receipt
        ' number.
        Using Output As New IO.FileStream(IO.Path.Combine(Desktop, "Acknowledgement_" & ReceiptNo & ".pdf"), IO.FileMode.Create)
            ' The writer must be tied to the document before Doc.Open.
            iTextSharp.text.pdf.PdfWriter.GetInstance(Doc, Output)
            Doc.Open()
            Doc.Add(New iTextSharp.text.Paragraph("Acknowledgement Report of Return Form-52A", iTextSharp.text.FontFactory.GetFont(iTextSharp.text.FontFactory.HELVETICA_BOLD, 14)))
            Doc.Add(New iTextSharp.text.Paragraph("Receipt Number : " & ReceiptNo))
            Doc.Add(New iTextSharp.text.Paragraph("User ID : " & UserId))
            Doc.Add(New iTextSharp.text.Paragraph("Printed on : " & Now.ToString("dd/MM/yyyy HH:mm") & vbLf & " "))
            Dim Data As DataTable = ds.Tables("Data")
            ' There is one equal-width PDF column for each DataTable column. PdfPTable wraps cells
            ' into rows by that count, so with 5 columns there are 5 header cells and then 5 cells
            ' for each data row.
            Dim Table As New iTextSharp.text.pdf.PdfPTable(Data.Columns.Count) With {.WidthPercentage = 100}
            For Each Column As DataColumn In Data.Columns
                Table.AddCell(New iTextSharp.text.Phrase(Column.ColumnName, iTextSharp.text.FontFactory.GetFont(iTextSharp.text.FontFactory.HELVETICA_BOLD, 9)))
            Next
            For Each Row As DataRow In Data.Rows
                For Each Value As Object In Row.ItemArray
                    ' A DBNull value prints as an empty cell.
                    Table.AddCell(New iTextSharp.text.Phrase(Value.ToString(), iTextSharp.text.FontFactory.GetFont(iTextSharp.text.FontFactory.HELVETICA, 9)))
                Next
            Next
            Doc.Add(Table)
            ' Closing the document writes out the pages, so it must happen before Using disposes
            ' the stream.
            Doc.Close()
        End Using
    End Sub

End Class
