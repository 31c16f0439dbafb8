' Shows one worksheet's rows in a grid, lets the user check them again, and colours the rows and
' cells reported as faulty. A caller first loads the form through LoadDatagrid with a table, the
' sheet name and two parallel error lists. The sheet name is kept in lblSheetname and later
' decides which column rules apply. The check button copies the grid back into a new DataTable,
' makes sure three output folders exist under DIRName, and hands the table to ValidateData.
' ValidateData builds per-sheet column descriptions, clears that sheet's shared error lists on
' ReturnForm52A.Validate, runs the matching check, reports the outcome in lblErr and re-binds the
' grid with the resulting highlights.
Imports System.Data.OleDb
Public Class GridData
   
    ''' <summary>
    ''' First binding of a sheet. ErrRow and ErrCol are read as parallel lists: entry n of ErrRow is
    ''' a grid row index and entry n of ErrCol identifies the faulty column in that row, so ErrCol
    ''' needs at least as many entries as ErrRow. The sheet name stored here is what the check
    ''' button later uses to choose validation rules, so this method has to run before the button
    ''' does anything useful.
    ''' </summary>
    Public Sub LoadDatagrid(ByVal dt As DataTable, ByVal SheetName As String, ByVal ErrRow As ArrayList, ByVal ErrCol As ArrayList)
        Try
            ' The column is removed from the caller's own table object, so the caller sees it gone
            ' too. Removing it before binding keeps it out of the grid and out of the table the
            ' check button later rebuilds from the grid. If the table has no "NICSO" column,
            ' Remove throws, control jumps to the catch, and neither the grid nor the sheet name
            ' is set.
            dt.Columns.Remove("NICSO")

            DataGridView1.DataSource = dt
            ' The name is trimmed here and again when read back, so the Select Case in
            ' ValidateData compares against exact names such as "Main_Form" or "Annexure_7a".
            lblSheetname.Text = Trim(SheetName)

            'For Changing Backcolor to Cornflower Blue for Include in Error Report
            If ErrRow.Count > 0 Then
                ' Styling runs after the DataSource assignment because the cells being coloured
                ' belong to the rows that binding creates. For each error entry the whole row
                ' turns cornflower blue, then the one reported cell turns red. Example: ErrRow {2,
                ' 5} with ErrCol {1, 3} leaves rows 2 and 5 blue, with the cell at column 1 of row
                ' 2 and the cell at column 3 of row 5 red. An empty ErrRow leaves the grid
                ' unstyled.
                For Count2 As Integer = 0 To ErrRow.Count - 1
                    For i As Integer = 0 To DataGridView1.Columns.Count - 1
                        ' The full row is repainted on every entry, so a row listed twice keeps
                        ' only its last red cell. With ErrRow {2, 2} and ErrCol {1, 3}, the second
                        ' pass turns column 1 of row 2 back to blue and then makes column 3 red.
                        DataGridView1.Item(i, ErrRow(Count2)).Style.BackColor = Color.CornflowerBlue
                    Next
                    ' Item takes the column first and the row second. A row index or column
                    ' reference the grid does not have throws here. The catch then ends the loop,
                    ' so earlier entries stay coloured and later ones are never applied.
                    DataGridView1.Item(ErrCol(Count2), ErrRow(Count2)).Style.BackColor = Color.Red
                Next
            End If
        Catch ex As Exception
            ' Every failure in this method ends in the same fixed message; the exception object is
            ' not shown to the user.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Does the same binding and highlighting as LoadDatagrid, but is used after a check run from
    ''' this form. It removes no "NICSO" column, so a table without that column binds without error.
    ''' It also leaves lblSheetname untouched, so the next click of the check button still targets
    ''' the same sheet.
    ''' </summary>
    Public Sub LoadDatagridFromSamePage(ByVal dt As DataTable, ByVal ErrRow As ArrayList, ByVal ErrCol As ArrayList)
        Try
            ' Re-binding to the table just rebuilt from the grid regenerates the grid rows.
            ' Colours from a previous check therefore do not carry over before the new ones are
            ' applied.
            DataGridView1.DataSource = dt

            'For Changing Backcolor to Cornflower Blue for Include in Error Report
            If ErrRow.Count > 0 Then
                ' Uses the same per-entry painting as LoadDatagrid: the row goes blue, then the
                ' reported cell goes red. A row that appears more than once keeps only its last
                ' red cell.
                For Count2 As Integer = 0 To ErrRow.Count - 1
                    For i As Integer = 0 To DataGridView1.Columns.Count - 1
                        DataGridView1.Item(i, ErrRow(Count2)).Style.BackColor = Color.CornflowerBlue
                    Next
                    DataGridView1.Item(ErrCol(Count2), ErrRow(Count2)).Style.BackColor = Color.Red
                Next
            End If
        Catch ex As Exception
            ' A bad row index or column reference from the validator's lists ends here, leaving
            ' any highlights applied before it in place.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' The check works on what the user currently sees, including edits typed into the grid,
    ''' because it copies every cell back out of DataGridView1. It does not reuse the table
    ''' originally passed to LoadDatagrid.
    ''' </summary>
    Private Sub BtnChkData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChkData.Click
        Try

            Dim DT As New DataTable
            For i As Integer = 0 To DataGridView1.Columns.Count - 1
                ' Each new column is named after the grid column's DataPropertyName, which for
                ' bound columns is the source column name. Columns.Add(name) creates String
                ' columns, so the validator receives every value in a text-typed column. Two grid
                ' columns with the same property name make Add throw, and the click ends in the
                ' catch message.
                DT.Columns.Add(DataGridView1.Columns(i).DataPropertyName)
            Next

            ' Grid row j becomes table row j and cell k becomes field k. A row index into this
            ' table is therefore also the index of the same row in the grid, which the later
            ' highlighting relies on when it uses the error rows as grid indices.
            For j As Integer = 0 To DataGridView1.Rows.Count - 1
                Dim dr As DataRow = DT.NewRow()
                For k As Integer = 0 To DataGridView1.Columns.Count - 1
                    dr(k) = DataGridView1.Rows(j).Cells(k).Value
                Next
                DT.Rows.Add(dr)
            Next

            ' A new FileSystemObject from the Scripting runtime is stored in a shared field of
            ' ReturnForm52A.Validate on every click, so that class holds the instance created
            ' here.
            ReturnForm52A.Validate.fso1 = New Scripting.FileSystemObject
            ' Each of the three folders under DIRName is created only when it is missing, so
            ' repeated checks reuse the existing folders. Form52AErrors and XML are the folders
            ' the lblErr messages later point the user to.
            If Not ReturnForm52A.Validate.fso1.FolderExists(DIRName & "\Form52AErrors") Then
                ReturnForm52A.Validate.fso1.CreateFolder(DIRName & "\Form52AErrors")
            End If
            If Not ReturnForm52A.Validate.fso1.FolderExists(DIRName & "\XML") Then
                ReturnForm52A.Validate.fso1.CreateFolder(DIRName & "\XML")
            End If
            If Not ReturnForm52A.Validate.fso1.FolderExists(DIRName & "\ZIP") Then
                ReturnForm52A.Validate.fso1.CreateFolder(DIRName & "\ZIP")
            End If
            ' The sheet name is read back from lblSheetname, where LoadDatagrid stored it. If no
            ' name was stored, or the name matches none of the cases in ValidateData, nothing is
            ' validated and lblErr keeps its previous text.
            ValidateData(Trim(lblSheetname.Text), DT)

        Catch ex As Exception
            ' Errors while rebuilding the table or creating the folders land here before
            ' ValidateData runs, so the grid and lblErr keep their earlier state.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' For each recognised sheet name, builds four lists kept in step: a kind tag per column (TIN,
    ''' AYear, Char, Number or Date), a length written as text, a display name and an XML element
    ''' name. These go to the validator together with the table, the sheet name and DIRName. The
    ''' Boolean result only chooses the lblErr message and colour; the grid is re-bound with that
    ''' sheet's error lists in both outcomes. A name matching no case falls through the Select Case
    ''' with no message at all.
    ''' </summary>
    Public Sub ValidateData(ByVal SheetName As String, ByVal dtab As DataTable)
        Try
            Select Case SheetName
                'For Main_Form Sheet Validation
                Case "Main_Form"
                    ' The four lists must keep the same count and order. Adding a column means
                    ' adding one entry to each list at the same position, because nothing here
                    ' checks that their lengths match.
                    Dim DbField As New ArrayList

                    Dim DbFieldLength As New ArrayList
                    Dim ColName As New ArrayList
                    Dim XMLColName As New ArrayList

                    ' Main_Form has four columns: entry 0 is kind "TIN" with length "11" and
                    ' display name "Dealer TIN", and both tax-period columns use kind "Date" with
                    ' length "10".
                    DbField.Add("TIN")
                    DbField.Add("AYear")
                    DbField.Add("Date")
                    DbField.Add("Date")


                    ' Lengths are added as strings, so the validator receives text such as "11"
                    ' rather than numbers.
                    DbFieldLength.Add("11")
                    DbFieldLength.Add("9")
                    DbFieldLength.Add("10")
                    DbFieldLength.Add("10")


                    ColName.Add("Dealer TIN")
                    ColName.Add("Assessment Year")
                    ColName.Add("Taxperiod begin from ")
                    ColName.Add("Taxpriod ending on ")

                    ' Main_Form uses the element names "tin" and "assessment_year"; most other
                    ' sheets use "DealerTin" and "AssYear" for the same two leading columns.
                    XMLColName.Add("tin")
                    XMLColName.Add("assessment_year")
                    XMLColName.Add("TaxperiodStarton")
                    XMLColName.Add("TaxperiodEndon")


                    ' The validator is not handed these lists as arguments. The form reads
                    ' RowErrMain and ColErrMain back after the call, so clearing them first stops
                    ' entries from an earlier check being highlighted again.
                    ReturnForm52A.Validate.RowErrMain.Clear()
                    ReturnForm52A.Validate.ColErrMain.Clear()
                    ' Only Main_Form goes through ChkMainForm; every other sheet name goes through
                    ' CheckGridValues with the same argument list.
                    If Not ReturnForm52A.Validate.ChkMainForm(dtab, DbField, DbFieldLength, ColName, XMLColName, SheetName, DIRName.ToString()) Then
                        ' On a failed check the message names the Form52AErrors folder that the
                        ' check button makes sure exists.
                        lblErr.Text = "Error Found.Please refer to error file at " & DIRName.ToString & "\Form52AErrors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        ' Highlighting runs in both branches, so a passing check still re-binds
                        ' the grid to the rebuilt table; if the lists are empty, nothing is
                        ' coloured.
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrMain, ReturnForm52A.Validate.ColErrMain)
                    Else
                        lblErr.Text = "XML Files created at " & DIRName.ToString & "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrMain, ReturnForm52A.Validate.ColErrMain)

                    End If

                    
                    'For  Annexure 1
                Case "Annexure_1"
                    ' Annexure_1 and Annexure_2 build identical lists of seven columns. Only the
                    ' shared error lists they clear and read differ, so a layout change meant for
                    ' both sheets needs matching edits in both cases.
                    Dim DbField As New ArrayList
                    Dim DbFieldLength As New ArrayList
                    Dim ColName As New ArrayList
                    Dim XMLColName As New ArrayList

                        ' The code column is kind "Char" with length "6", the description column
                        ' is kind "Char" with length "250", and the three amounts are kind
                        ' "Number" with length "18".
                        DbField.Add("TIN")
                        DbField.Add("AYear")
                        DbField.Add("Char")
                        DbField.Add("Char")
                        DbField.Add("Number")
                        DbField.Add("Number")
                    DbField.Add("Number")


                    DbFieldLength.Add("11")
                    DbFieldLength.Add("9")
                    DbFieldLength.Add("6")
                    DbFieldLength.Add("250")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")

                    ColName.Add("Dealer TIN")
                    ColName.Add("Assessment Year")
                    ColName.Add("Code")
                    ColName.Add("")
                    ColName.Add("Vat goods Amount")
                    ColName.Add("Non Vat goods Amount")
                    ColName.Add("Exempt  goods Amount")


                    XMLColName.Add("tin")
                    XMLColName.Add("assessment_year")
                    XMLColName.Add("Code")
                    XMLColName.Add("")
                    XMLColName.Add("VatgoodsAmount")
                    XMLColName.Add("NonVatgoodsAmount")
                    XMLColName.Add("ExemptgoodsAmount")

                    ' Each sheet has its own pair of shared error lists on ReturnForm52A.Validate.
                    ' Highlights for Annexure_1 are therefore read only from RowErrAnnx1 and
                    ' ColErrAnnx1, never from another sheet's check.
                    ReturnForm52A.Validate.RowErrAnnx1.Clear()
                    ReturnForm52A.Validate.ColErrAnnx1.Clear()

                    ' The Boolean result decides only which message and colour lblErr shows.
                    If Not ReturnForm52A.Validate.CheckGridValues(dtab, DbField, DbFieldLength, ColName, XMLColName, SheetName, DIRName.ToString()) Then
                        lblErr.Text = "Error Found.Please refer to error file at " & DIRName.ToString & "\Form52AErrors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        ' These are the same two lists cleared just before the call, read back
                        ' after it.
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx1, ReturnForm52A.Validate.ColErrAnnx1)

                    Else
                        lblErr.Text = "XML Files created at " & DIRName.ToString & "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True

                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx1, ReturnForm52A.Validate.ColErrAnnx1)

                    End If

                    'For  Annexure 2
                Case "Annexure_2"
                    ' Annexure_2 uses the same column kinds, lengths and names as Annexure_1,
                    ' paired with the RowErrAnnx2 and ColErrAnnx2 lists.
                    Dim DbField As New ArrayList
                    Dim DbFieldLength As New ArrayList
                    Dim ColName As New ArrayList
                    Dim XMLColName As New ArrayList

                        DbField.Add("TIN")
                        DbField.Add("AYear")
                        DbField.Add("Char")
                        DbField.Add("Char")
                        DbField.Add("Number")
                        DbField.Add("Number")
                    DbField.Add("Number")


                    DbFieldLength.Add("11")
                    DbFieldLength.Add("9")
                    DbFieldLength.Add("6")
                    DbFieldLength.Add("250")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")

                    ColName.Add("Dealer TIN")
                    ColName.Add("Assessment Year")
                    ColName.Add("Code")
                    ColName.Add("")
                    ColName.Add("Vat goods Amount")
                    ColName.Add("Non Vat goods Amount")
                    ColName.Add("Exempt  goods Amount")

                    XMLColName.Add("tin")
                    XMLColName.Add("assessment_year")
                    XMLColName.Add("Code")
                    XMLColName.Add("")
                    XMLColName.Add("VatgoodsAmount")
                    XMLColName.Add("NonVatgoodsAmount")
                    XMLColName.Add("ExemptgoodsAmount")


                    ' This sheet's lists are cleared before the check so the highlight pass
                    ' reflects only this run.
                    ReturnForm52A.Validate.RowErrAnnx2.Clear()
                    ReturnForm52A.Validate.ColErrAnnx2.Clear()

                    If Not ReturnForm52A.Validate.CheckGridValues(dtab, DbField, DbFieldLength, ColName, XMLColName, SheetName, DIRName.ToString()) Then
                        lblErr.Text = "Error Found.Please refer to error file at " & DIRName.ToString & "\Form52AErrors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx2, ReturnForm52A.Validate.ColErrAnnx2)

                    Else
                        lblErr.Text = "XML Files created at " & DIRName.ToString & "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx2, ReturnForm52A.Validate.ColErrAnnx2)

                    End If

                    'For  Annexure 3
                Case "Annexure_3"
                    ' Annexure_3 has five columns: TIN, assessment year, a commodity name of kind
                    ' "Char" with length "200", and two stock amounts of kind "Number" with length
                    ' "18".
                    Dim DbField As New ArrayList
                    Dim DbFieldLength As New ArrayList
                    Dim ColName As New ArrayList
                    Dim XMLColName As New ArrayList

                    DbField.Add("TIN")
                    DbField.Add("AYear")
                    DbField.Add("Char")
                    DbField.Add("Number")
                    DbField.Add("Number")


                    DbFieldLength.Add("11")
                    DbFieldLength.Add("9")
                    DbFieldLength.Add("200")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")


                    ColName.Add("Dealer TIN")
                    ColName.Add("Assessment Year")
                    ColName.Add("Commodity Name")
                    ColName.Add("Opening Stock")
                    ColName.Add("Closing Stock")


                    XMLColName.Add("DealerTin")
                    XMLColName.Add("AssYear")
                    XMLColName.Add("CommName")
                    XMLColName.Add("OpenStock")
                    XMLColName.Add("ClosingStock")


                    ReturnForm52A.Validate.RowErrAnnx3.Clear()
                    ReturnForm52A.Validate.ColErrAnnx3.Clear()
                    ' The same call pattern as the other annexures; only the lists read back
                    ' afterwards are specific to this sheet.
                    If Not ReturnForm52A.Validate.CheckGridValues(dtab, DbField, DbFieldLength, ColName, XMLColName, SheetName, DIRName.ToString()) Then
                        lblErr.Text = "Error Found.Please refer to error file at " & DIRName.ToString & "\Form52AErrors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx3, ReturnForm52A.Validate.ColErrAnnx3)

                    Else
                        lblErr.Text = "XML Files created at " & DIRName.ToString & "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx3, ReturnForm52A.Validate.ColErrAnnx3)
                    End If

                    'For  Annexure 4
                Case "Annexure_4"
                    ' Annexure_4 has six columns. Tax Rate uses the same kind "Number" and length
                    ' "18" as the purchase amounts on either side of it.
                    Dim DbField As New ArrayList
                    Dim DbFieldLength As New ArrayList

                    Dim ColName As New ArrayList
                    Dim XMLColName As New ArrayList

                    DbField.Add("TIN")
                    DbField.Add("AYear")
                    DbField.Add("Char")
                    DbField.Add("Number")
                    DbField.Add("Number")
                    DbField.Add("Number")


                    DbFieldLength.Add("11")
                    DbFieldLength.Add("9")
                    DbFieldLength.Add("200")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")

                    ColName.Add("Dealer TIN")
                    ColName.Add("Assessment Year")
                    ColName.Add("Commodity Name")
                    ColName.Add("Turnover on Purchase")
                    ColName.Add("Tax Rate")
                    ColName.Add("Purchase Tax Amount")


                    XMLColName.Add("DealerTin")
                    XMLColName.Add("AssYear")
                    XMLColName.Add("CommName")
                    XMLColName.Add("PurchaseAmount")
                    XMLColName.Add("TaxRate")
                    XMLColName.Add("PurchaseTaxAmount")

                    ReturnForm52A.Validate.RowErrAnnx4.Clear()
                    ReturnForm52A.Validate.ColErrAnnx4.Clear()
                    ' Failure and success both end in re-binding the grid with RowErrAnnx4 and
                    ' ColErrAnnx4.
                    If Not ReturnForm52A.Validate.CheckGridValues(dtab, DbField, DbFieldLength, ColName, XMLColName, SheetName, DIRName.ToString()) Then
                        lblErr.Text = "Error Found.Please refer to error file at " & DIRName.ToString & "\Form52AErrors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx4, ReturnForm52A.Validate.ColErrAnnx4)
                    Else
                        lblErr.Text = "XML Files created at " & DIRName.ToString & "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx4, ReturnForm52A.Validate.ColErrAnnx4)

                    End If
                    'For  Annexure 5
                Case "Annexure_5"
                    ' Annexure_5 has seven columns: three leading identity columns, then four of
                    ' kind "Number" with length "18" for the two turnovers, the rate and the tax
                    ' amount.
                    Dim DbField As New ArrayList
                    Dim DbFieldLength As New ArrayList
                    Dim ColName As New ArrayList
                    Dim XMLColName As New ArrayList

                    DbField.Add("TIN")
                    DbField.Add("AYear")
                    DbField.Add("Char")
                    DbField.Add("Number")
                    DbField.Add("Number")
                    DbField.Add("Number")
                    DbField.Add("Number")


                    DbFieldLength.Add("11")
                    DbFieldLength.Add("9")
                    DbFieldLength.Add("200")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")


                    ColName.Add("Dealer TIN")
                    ColName.Add("Assessment Year")
                    ColName.Add("Commodity Name")
                    ColName.Add("Vat goods Turnover on sale")
                    ColName.Add("Non-Vat goods Turnover on sale")
                    ColName.Add("Tax Rate")
                    ColName.Add("Sale Tax Amount")


                    XMLColName.Add("DealerTin")
                    XMLColName.Add("AssYear")
                    XMLColName.Add("CommName")
                    XMLColName.Add("VatgoodsTurnover")
                    XMLColName.Add("NonvatgoodsTurnover")
                    XMLColName.Add("TaxRate")
                    XMLColName.Add("SaleTaxAmount")


                    ReturnForm52A.Validate.RowErrAnnx5.Clear()
                    ReturnForm52A.Validate.ColErrAnnx5.Clear()

                    ' CheckGridValues receives "Annexure_5" as the sheet name along with the four
                    ' lists built above.
                    If Not ReturnForm52A.Validate.CheckGridValues(dtab, DbField, DbFieldLength, ColName, XMLColName, SheetName, DIRName.ToString()) Then
                        lblErr.Text = "Error Found.Please refer to error file at " & DIRName.ToString & "\Form52AErrors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx5, ReturnForm52A.Validate.ColErrAnnx5)

                    Else

                        lblErr.Text = "XML Files created at " & DIRName.ToString & "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx5, ReturnForm52A.Validate.ColErrAnnx5)
                    End If

                    'For  Annexure 6
                Case "Annexure_6"
                    ' Annexure_6 has five columns, sharing the code and description kinds of
                    ' Annexure_1 ("Char" with lengths "6" and "250"), followed by one amount.
                    Dim DbField As New ArrayList
                    Dim DbFieldLength As New ArrayList
                    Dim ColName As New ArrayList
                    Dim XMLColName As New ArrayList

                    DbField.Add("TIN")
                    DbField.Add("AYear")
                    DbField.Add("Char")
                    DbField.Add("Char")
                    DbField.Add("Number")


                    DbFieldLength.Add("11")
                    DbFieldLength.Add("9")
                    DbFieldLength.Add("6")
                    DbFieldLength.Add("250")
                    DbFieldLength.Add("18")


                    ColName.Add("Dealer TIN")
                    ColName.Add("Assessment Year")
                    ColName.Add("Code")
                    ColName.Add("")
                    ColName.Add("Amount")


                    XMLColName.Add("DealerTin")
                    XMLColName.Add("AssYear")
                    XMLColName.Add("Code")
                    XMLColName.Add("")
                    XMLColName.Add("Amount")


                    ReturnForm52A.Validate.RowErrAnnx6.Clear()
                    ReturnForm52A.Validate.ColErrAnnx6.Clear()
                    ' This sheet's results are read from RowErrAnnx6 and ColErrAnnx6 once the call
                    ' returns.
                    If Not ReturnForm52A.Validate.CheckGridValues(dtab, DbField, DbFieldLength, ColName, XMLColName, SheetName, DIRName.ToString()) Then
                        lblErr.Text = "Error Found.Please refer to error file at " & DIRName.ToString & "\Form52AErrors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx6, ReturnForm52A.Validate.ColErrAnnx6)

                    Else
                        lblErr.Text = "XML Files created at " & DIRName.ToString & "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx6, ReturnForm52A.Validate.ColErrAnnx6)
                    End If

                    'For  Annexure 7a
                Case "Annexure_7a"
                    ' Annexure_7a has nine columns mixing kinds. Month is kind "Char" with length
                    ' "3" while Date is kind "Date" with length "10", and the bank, branch name
                    ' and branch address are "Char" with lengths "200", "250" and "250".
                    Dim DbField As New ArrayList
                    Dim DbFieldLength As New ArrayList
                    Dim ColName As New ArrayList
                    Dim XMLColName As New ArrayList

                    DbField.Add("TIN")
                    DbField.Add("AYear")
                    DbField.Add("Char")
                    DbField.Add("Number")
                    DbField.Add("Char")
                    DbField.Add("Date")
                    DbField.Add("Char")
                    DbField.Add("Char")
                    DbField.Add("Char")


                    DbFieldLength.Add("11")
                    DbFieldLength.Add("9")
                    DbFieldLength.Add("3")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("20")
                    DbFieldLength.Add("10")
                    DbFieldLength.Add("200")
                    DbFieldLength.Add("250")
                    DbFieldLength.Add("250")

                    ColName.Add("Dealer TIN")
                    ColName.Add("Assessment Year")
                    ColName.Add("Month")
                    ColName.Add("Amount")
                    ColName.Add("TC Number")
                    ColName.Add("Date")
                    ColName.Add("Name of Bank")
                    ColName.Add("Name  of  the  Branch")
                    ColName.Add("Address  of  the  Branch")

                    XMLColName.Add("DealerTin")
                    XMLColName.Add("AssYear")
                    XMLColName.Add("Month")
                    XMLColName.Add("Amount")
                    XMLColName.Add("TCno")
                    XMLColName.Add("Date")
                    XMLColName.Add("BankName")
                    XMLColName.Add("Name_Branch")
                    XMLColName.Add("Address_Branch")

                    ReturnForm52A.Validate.RowErrAnnx7a.Clear()
                    ReturnForm52A.Validate.ColErrAnnx7a.Clear()

                    ' The same check-and-report pattern as the other sheets, using the 7a error
                    ' lists.
                    If Not ReturnForm52A.Validate.CheckGridValues(dtab, DbField, DbFieldLength, ColName, XMLColName, SheetName, DIRName.ToString()) Then
                        lblErr.Text = "Error Found.Please refer to error file at " & DIRName.ToString & "\Form52AErrors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx7a, ReturnForm52A.Validate.ColErrAnnx7a)

                    Else
                        lblErr.Text = "XML Files created at " & DIRName.ToString & "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx7a, ReturnForm52A.Validate.ColErrAnnx7a)

                    End If

                    'For  Annexure 7b
                Case "Annexure_7b"
                    Dim DbField As New ArrayList
                    Dim DbFieldLength As New ArrayList
                    Dim ColName As New ArrayList
                    Dim XMLColName As New ArrayList

                    ' Annexure_7b has five columns. The year-from-which-adjusted column is kind
                    ' "Char" with length "4", not the "AYear" kind used for the assessment year.
                    DbField.Add("TIN")
                    DbField.Add("AYear")
                    DbField.Add("Char")
                    DbField.Add("Number")
                    DbField.Add("Char")

                    DbFieldLength.Add("11")
                    DbFieldLength.Add("9")
                    DbFieldLength.Add("3")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("4")

                    ColName.Add("Dealer TIN")
                    ColName.Add("Assessment Year")
                    ColName.Add("Month in  which adjusted")
                    ColName.Add("Amount")
                    ColName.Add("Year from which adjusted")

                    XMLColName.Add("DealerTin")
                    XMLColName.Add("AssYear")
                    XMLColName.Add("Month")
                    XMLColName.Add("Amount")
                    XMLColName.Add("Year")

                    ReturnForm52A.Validate.RowErrAnnx7b.Clear()
                    ReturnForm52A.Validate.ColErrAnnx7b.Clear()

                    ' The outcome is shown in lblErr, and the grid is re-bound with RowErrAnnx7b
                    ' and ColErrAnnx7b.
                    If Not ReturnForm52A.Validate.CheckGridValues(dtab, DbField, DbFieldLength, ColName, XMLColName, SheetName, DIRName.ToString()) Then
                        lblErr.Text = "Error Found.Please refer to error file at " & DIRName.ToString & "\Form52AErrors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx7b, ReturnForm52A.Validate.ColErrAnnx7b)

                    Else
                        lblErr.Text = "XML Files created at " & DIRName.ToString & "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx7b, ReturnForm52A.Validate.ColErrAnnx7b)
                    End If

                    'For  Annexure 7c
                Case "Annexure_7c"
                    Dim DbField As New ArrayList
                    Dim DbFieldLength As New ArrayList
                    Dim ColName As New ArrayList
                    Dim XMLColName As New ArrayList

                    ' Annexure_7c has only identity and amount columns: two of kind "Number" with
                    ' length "18" after TIN and assessment year.
                    DbField.Add("TIN")
                    DbField.Add("AYear")
                    DbField.Add("Number")
                    DbField.Add("Number")


                    DbFieldLength.Add("11")
                    DbFieldLength.Add("9")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")

                    ColName.Add("Dealer TIN")
                    ColName.Add("Assessment Year")
                    ColName.Add("Deposi in Treasury/Bank")
                    ColName.Add("Deposit  by adjustment")

                    XMLColName.Add("DealerTin")
                    XMLColName.Add("AssYear")
                    XMLColName.Add("AmountDeposited_Treasury_Bank")
                    XMLColName.Add("Deposit_adjustment")

                    ReturnForm52A.Validate.RowErrAnnx7c.Clear()
                    ReturnForm52A.Validate.ColErrAnnx7c.Clear()

                    ' This sheet's results are read from RowErrAnnx7c and ColErrAnnx7c.
                    If Not ReturnForm52A.Validate.CheckGridValues(dtab, DbField, DbFieldLength, ColName, XMLColName, SheetName, DIRName.ToString()) Then
                        lblErr.Text = "Error Found.Please refer to error file at " & DIRName.ToString & "\Form52AErrors"

                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx7c, ReturnForm52A.Validate.ColErrAnnx7c)

                    Else
                        lblErr.Text = "XML Files created at " & DIRName.ToString & "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx7c, ReturnForm52A.Validate.ColErrAnnx7c)

                    End If

                    'For  Annexure 8
                Case "Annexure_8"
                    Dim DbField As New ArrayList
                    Dim DbFieldLength As New ArrayList
                    Dim ColName As New ArrayList
                    Dim XMLColName As New ArrayList

                    ' Annexure_8 has seven columns: after TIN and assessment year, five columns of
                    ' kind "Number" with length "18".
                    DbField.Add("TIN")
                    DbField.Add("AYear")
                    DbField.Add("Number")
                    DbField.Add("Number")
                    DbField.Add("Number")
                    DbField.Add("Number")
                    DbField.Add("Number")


                    DbFieldLength.Add("11")
                    DbFieldLength.Add("9")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")
                    DbFieldLength.Add("18")

                    ColName.Add("Dealer TIN")
                    ColName.Add("Assessment Year")
                    ColName.Add("Tax Payable")
                    ColName.Add("ITC  adjusted")
                    ColName.Add("Net  payable")
                    ColName.Add("Tax deposited/adjusted")
                    ColName.Add("Demand/Refund")

                    XMLColName.Add("DealerTin")
                    XMLColName.Add("AssYear")
                    XMLColName.Add("Tax_Payable")
                    XMLColName.Add("ITC_adjusted")
                    XMLColName.Add("Net_payable")
                    XMLColName.Add("Tax_deposited_adjusted")
                    XMLColName.Add("Demand_Refund")

                    ReturnForm52A.Validate.RowErrAnnx8.Clear()
                    ReturnForm52A.Validate.ColErrAnnx8.Clear()

                    ' A failed check points to the error folder, a passing one to the XML folder,
                    ' and the grid is re-bound either way.
                    If Not ReturnForm52A.Validate.CheckGridValues(dtab, DbField, DbFieldLength, ColName, XMLColName, SheetName, DIRName.ToString()) Then
                        lblErr.Text = "Error Found.Please refer to error file at " & DIRName.ToString & "\Form52AErrors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx8, ReturnForm52A.Validate.ColErrAnnx8)

                    Else
                        lblErr.Text = "XML Files created at " & DIRName.ToString & "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrAnnx8, ReturnForm52A.Validate.ColErrAnnx8)

                    End If

                    'For  Branch_Detail
                Case "Branch_Detail"
                    Dim DbField As New ArrayList
                    Dim DbFieldLength As New ArrayList
                    Dim ColName As New ArrayList
                    Dim XMLColName As New ArrayList

                    ' Branch_Detail has four columns: TIN, assessment year, branch name ("Char",
                    ' "200") and branch address ("Char", "250"). The entries are added list by
                    ' list in the same order as the other cases, only without blank lines between
                    ' the lists.
                    DbField.Add("TIN")
                    DbField.Add("AYear")
                    DbField.Add("Char")
                    DbField.Add("Char")
                    DbFieldLength.Add("11")
                    DbFieldLength.Add("9")
                    DbFieldLength.Add("200")
                    DbFieldLength.Add("250")
                    ColName.Add("Dealer TIN")
                    ColName.Add("Assessment Year")
                    ColName.Add("Branch Name")
                    ColName.Add("Branch Address")
                    XMLColName.Add("DealerTin")
                    XMLColName.Add("AssYear")
                    XMLColName.Add("BranchName")
                    XMLColName.Add("BranchAddress")
                    ReturnForm52A.Validate.RowErrBranchDetail.Clear()
                    ReturnForm52A.Validate.ColErrBranchDetail.Clear()

                    ' The same pattern again, with the branch-detail error lists read back after
                    ' the call.
                    If Not ReturnForm52A.Validate.CheckGridValues(dtab, DbField, DbFieldLength, ColName, XMLColName, SheetName, DIRName.ToString()) Then
                        lblErr.Text = "Error Found.Please refer to error file at " & DIRName.ToString & "\Form52AErrors"
                        lblErr.ForeColor = Color.Red
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrBranchDetail, ReturnForm52A.Validate.ColErrBranchDetail)

                    Else
                        lblErr.Text = "XML Files created at " & DIRName.ToString & "\XML"
                        lblErr.ForeColor = Color.Green
                        lblErr.Visible = True
                        LoadDatagridFromSamePage(dtab, ReturnForm52A.Validate.RowErrBranchDetail, ReturnForm52A.Validate.ColErrBranchDetail)
                    End If
            End Select

        Catch ex As Exception
            ' If the validator throws, lblErr is never updated, so it keeps whatever message the
            ' previous check left. The grid also keeps its previous binding and colours.
            MsgBox("An Error Occured in the application.Please check the data in your excel sheet.If the problem persist,please contact Commercial Taxes Department", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        End Try

    End Sub


    ''' <summary>
    ''' Closes the form without checking or copying anything from the grid.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Close()
    End Sub
End Class
