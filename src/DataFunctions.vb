''' <summary>
''' Reads one sheet of the return's workbook into a table. The workbook is opened as
''' Validate.ChkValidExcelFile opens it, but with HDR=YES, so the sheet's first row names the
''' columns.
''' </summary>
Public Class DataFunctions

    Public Function LoadData(ByVal file As String, ByVal sql As String, ByVal sheet As String) As DataTable
        Dim ocn As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & file & ";Extended Properties=""Excel 12.0 Xml;MaxScanRows=0;HDR=YES;IMEX=1;"";Persist Security Info=False")
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New DataSet
        ocn.Open()
        Try
            da.SelectCommand = New System.Data.OleDb.OleDbCommand(sql, ocn)
            da.Fill(ds, sheet)
        Finally
            ocn.Close()
        End Try
        Return ds.Tables(sheet)
    End Function

End Class
