' STAND-IN for Excel's OLE DB provider (Microsoft.ACE.OLEDB.12.0), which exists on Windows only.
' Compiled into the program, these three classes take the place of the framework's
' System.Data.OleDb ones. They understand the connection strings and the
' "SELECT [top N] * FROM [Sheet$]" queries that the program sends, honour HDR=YES/NO (unnamed
' columns become F1, F2, ...) and give every value as text, as IMEX=1 does. The workbook is read
' with MiniExcel.

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Friend ReadOnly Property DataSource As String
            Get
                Return Text.RegularExpressions.Regex.Match(ConnectionString, "Data Source=([^;]*)", Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value
            End Get
        End Property

        Friend ReadOnly Property HasHeaderRow As Boolean
            Get
                Return Not Text.RegularExpressions.Regex.IsMatch(ConnectionString, "HDR=NO", Text.RegularExpressions.RegexOptions.IgnoreCase)
            End Get
        End Property

        Public Sub Open()
        End Sub

        Public Sub Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        ''' <summary>
        ''' Reads the sheet named in the query into table srcTable of dataSet and returns the
        ''' number of rows read.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim query As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(SelectCommand.CommandText, "^\s*SELECT\s+(?:top\s+(\d+)\s+)?\*\s+FROM\s+\[(.+)\$\]\s*$", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not query.Success Then Throw New InvalidOperationException("Syntax error in query: " & SelectCommand.CommandText)
            Dim rows As New List(Of Object())
            For Each row As IDictionary(Of String, Object) In MiniExcelLibs.MiniExcel.Query(SelectCommand.Connection.DataSource, sheetName:=query.Groups(2).Value)
                rows.Add(row.Values.ToArray())
            Next
            Dim table As DataTable = If(dataSet.Tables.Contains(srcTable), dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable))
            Dim columnCount As Integer = If(rows.Count = 0, 0, rows(0).Length)
            For i As Integer = 0 To columnCount - 1
                Dim name As String = "F" & (i + 1)
                If SelectCommand.Connection.HasHeaderRow Then
                    Dim header As String = CellText(rows(0)(i))
                    If header <> "" AndAlso Not table.Columns.Contains(header) Then name = header
                End If
                If Not table.Columns.Contains(name) Then table.Columns.Add(name, GetType(String))
            Next
            Dim first As Integer = If(SelectCommand.Connection.HasHeaderRow, 1, 0)
            Dim last As Integer = rows.Count - 1
            If query.Groups(1).Success Then last = Math.Min(last, first + CInt(query.Groups(1).Value) - 1)
            For r As Integer = first To last
                Dim values(columnCount - 1) As Object
                For i As Integer = 0 To columnCount - 1
                    Dim value As Object = rows(r)(i)
                    values(i) = If(value Is Nothing, CObj(DBNull.Value), CellText(value))
                Next
                table.Rows.Add(values)
            Next
            Return last - first + 1
        End Function

        Private Shared Function CellText(ByVal value As Object) As String
            If TypeOf value Is Date Then Return CDate(value).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            Return Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
