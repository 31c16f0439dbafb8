' Turns spreadsheet data held in DataTables into one XML file per sheet, checking every cell
' against a per-column type code and writing readable error lines to a matching text file. The
' Check routines open the XML and error writers and call the Func* checkers cell by cell. They
' record failing row and column indexes in the module's paired lists, then keep either the zipped
' XML or the error file. The checkers share TinGlobal, YearGlobal and the FuncError scratch
' string, which the routines set before checking. ValidateExcelData later reloads the written XML
' files and compares each sheet's first TIN and year with the main form.
Imports System.IO
Imports System.Data.OleDb
Imports Scripting
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports Ionic.Zip
Module Validate
    ''' <summary>
    ''' Scratch result shared by every Func* checker; each one resets it to empty on entry and
    ''' returns it, so a value read after a call belongs only to the latest checker.
    ''' </summary>
    Private FuncError As String
    ''' <summary>
    ''' Errors for the cell being checked; the Check routines clear it before each cell and append
    ''' each checker's result, so a non-empty value marks that cell as failed. OpenRootTag also
    ''' appends to it.
    ''' </summary>
    Private ErrorMessage As String
    ''' <summary>
    ''' Assigned only by FuncTin and FuncSTin when a 10-character value without a leading zero
    ''' reaches their length test; nothing in this module reads it back.
    ''' </summary>
    Private ExcelValue As String
    ''' <summary>
    ''' Dealer TIN of the sheet being checked, taken from the first data row and padded to 11
    ''' characters when needed; FuncTin and FuncSTin compare cells against it, so it must be set
    ''' before those checks run.
    ''' </summary>
    Public TinGlobal As String
    ''' <summary>
    ''' Assessment year from the first data row; FuncYear rejects any year cell whose text differs
    ''' from it.
    ''' </summary>
    Public YearGlobal As String
    Public PeriodGlobal As String
    Public MonthGlobal As String
    Public QuarterGlobal As String
    Public Filename As String
    Public XMLFileName1 As String
    Public XMLFileName2 As String
    Public path1 As String
    Public ZIPXMLName As String
    ''' <summary>
    ''' Row indexes of failed cells, one list per sheet; each entry pairs with the entry at the same
    ''' position in the matching ColErr list. The Check routines only append, so entries from
    ''' earlier runs remain until something else clears the lists.
    ''' </summary>
    Public RowErrMain As New ArrayList
    Public RowErrAnnx1 As New ArrayList
    Public RowErrAnnx2 As New ArrayList
    Public RowErrAnnx3 As New ArrayList
    Public RowErrAnnx4 As New ArrayList
    Public RowErrAnnx5 As New ArrayList
    Public RowErrAnnx6 As New ArrayList
    Public RowErrAnnx7a As New ArrayList
    Public RowErrAnnx7b As New ArrayList
    Public RowErrAnnx7c As New ArrayList
    Public RowErrAnnx8 As New ArrayList
    Public RowErrBranchDetail As New ArrayList

    ''' <summary>
    ''' Column indexes paired position by position with the RowErr lists; ChkMainForm always records
    ''' column 1, because its values sit in the second column of the sheet.
    ''' </summary>
    Public ColErrMain As New ArrayList
    Public ColErrAnnx1 As New ArrayList
    Public ColErrAnnx2 As New ArrayList
    Public ColErrAnnx3 As New ArrayList
    Public ColErrAnnx4 As New ArrayList
    Public ColErrAnnx5 As New ArrayList
    Public ColErrAnnx6 As New ArrayList
    Public ColErrAnnx7a As New ArrayList
    Public ColErrAnnx7b As New ArrayList
    Public ColErrAnnx7c As New ArrayList
    Public ColErrAnnx8 As New ArrayList
    Public ColErrBranchDetail As New ArrayList

    Public ChkInstance As Boolean
    ''' <summary>
    ''' Shared FileSystemObject used to create the XML and error files; each Check routine sets it
    ''' to Nothing at its end, so a caller must assign a fresh instance before every call.
    ''' </summary>
    Public fso1 As FileSystemObject
    Public DIRName As String
    ''' <summary>
    ''' Writer for the current XML output; GenerateXML, OpenRootTag and CloseRootTag write to it as
    ''' well and need it open when they are called.
    ''' </summary>
    Public XMLFile As TextStream
    Private ErrorFile As TextStream
    ''' <summary>
    ''' Paths of the current error and XML files, kept so the routine can delete whichever of the
    ''' two is not wanted once all rows are checked.
    ''' </summary>
    Private ErrorFilePath As String
    Private XmlFilePath As String
    Public FolderCHK As String
    Public XMLFolderPath As String
    Public ProcessCount As Int32
    ''' <summary>
    ''' Commodity code list searched by ChkCommCode; its first table must be loaded, with codes in
    ''' column 0, before any CommCode column is checked.
    ''' </summary>
    Public DSXML As New DataSet

    ''' <summary>
    ''' Validates a grid sheet and writes each row as a Record element. ColumnType, ColumnLength,
    ''' ColumnName and ColumnXmlTag are parallel lists indexed by column, and DTab needs at least
    ''' ColumnType.Count columns. Returns True only when no cell failed; an empty table creates no
    ''' files and returns the default False.
    ''' </summary>
    Public Function CheckValues(ByVal DTab As DataTable, ByVal ColumnType As ArrayList, ByVal ColumnLength As ArrayList, ByVal ColumnName As ArrayList, ByVal ColumnXmlTag As ArrayList, ByVal XMLRootTag As String, ByVal DirectoryName As String) As Boolean
        Dim ErrorFound As Boolean = False
        Dim FirstFail As Boolean
        If DTab.Rows.Count > 0 Then
            ' XMLRootTag picks both file names under DirectoryName, whose Form52AErrors and XML
            ' subfolders must already exist. CreateTextFile's second argument True overwrites
            ' output from an earlier run, and the third, False, writes ASCII text.
            Select Case XMLRootTag
                Case "Main_Form"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AMain_Form.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AMainForm.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_1"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_1.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure1.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_2"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_2.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure2.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_3"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_3.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure3.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_4"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_4.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure4.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_5"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_5.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure5.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_6"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_6.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure6.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_7a"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_7a.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure7a.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_7b"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_7b.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure7b.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_7c"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_7c.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure7c.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_8"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_8.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure8.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Branch_Detail"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52ABranch_Detail.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52ABranchDetail.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
            End Select
            XMLFile.WriteLine("<?xml version='1.0'?>")
            ' The root element is named after the sheet; ValidateExcelData's ReadXml later treats
            ' the Record children as rows, so the Record wrapper must stay around each row.
            XMLFile.WriteLine("<" & XMLRootTag & ">")
            For X = 0 To DTab.Rows.Count - 1
                ' FirstFail is reset for each row, so the "Errors in Line Number" heading is
                ' written once per failing row, just before that row's first message.
                FirstFail = False
                XMLFile.WriteLine("<" & "Record" & ">")
                For Y = 0 To ColumnType.Count - 1
                    Dim Str1 As String = String.Empty
                    ErrorMessage = String.Empty
                    ' On row 0 the dealer TIN and year are read from columns 0 and 1 before any
                    ' cell of that row is checked, so FuncTin and FuncYear compare row 0 with
                    ' itself and every later row with row 0. The read repeats for each column of
                    ' row 0 with the same result.
                    If X = 0 Then
                        TinGlobal = Trim(IIf(IsDBNull(DTab.Rows(0).Item(0)), "", DTab.Rows(0).Item(0)))
                        YearGlobal = Trim(IIf(IsDBNull(DTab.Rows(0).Item(1)), "", DTab.Rows(0).Item(1)))
                        ' Padding example: "1234567890" has 10 characters and does not start with
                        ' 0, so it becomes "01234567890"; an 11-character value, or one already
                        ' starting with 0, is left unchanged.
                        If Mid(TinGlobal, 1, 1) <> "0" And (Len(TinGlobal) = 10) Then
                            TinGlobal = "0" & TinGlobal
                        End If
                    End If
                    ' Null cells become empty strings and Trim drops surrounding spaces, so a cell
                    ' holding only spaces counts as blank for every checker.
                    Str1 = Trim(IIf(IsDBNull(DTab.Rows(X).Item(Y)), "", DTab.Rows(X).Item(Y)))
                    ' TIN and STin cells get the same leading-zero padding as TinGlobal, so a
                    ' value that lost its leading zero still equals the padded TinGlobal and meets
                    ' the 11-character length.
                    If ColumnType(Y) = "TIN" Or ColumnType(Y) = "STin" Then
                        If Mid(Str1, 1, 1) <> "0" And (Len(Str1) = 10) Then
                            Str1 = "0" & Str1
                        End If
                    End If
                    ' Each type code is tested by its own If, so a column runs only the checker
                    ' for its code; a column with an unknown code runs none and is still written
                    ' to the XML as valid.
                    If ColumnType(Y) = "TIN" Then
                        ErrorMessage = ErrorMessage & FuncTin(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If (ColumnType(Y) = "AYear") Then
                        ErrorMessage = ErrorMessage & FuncYear(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    ' Single-digit day and month parts are padded so FuncDate's fixed positions
                    ' line up: "5/7/2010" becomes "05/07/2010". The padded text is also what goes
                    ' into the XML. Only values split by slashes into exactly three parts are
                    ' rewritten.
                    If ColumnType(Y) = "Date" Then
                        If Not String.IsNullOrEmpty(Str1) Then
                            Dim Values() = Split(Str1, "/")
                            If Values.Length = 3 Then
                                If Len(Values(0)) = 1 Then
                                    Values(0) = "0" & Values(0)
                                End If
                                If Len(Values(1)) = 1 Then
                                    Values(1) = "0" & Values(1)
                                End If
                                Str1 = Values(0) & "/" & Values(1) & "/" & Values(2)
                            End If
                        End If
                        ErrorMessage = ErrorMessage & FuncDate(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If (ColumnType(Y) = "Char") Then
                        ErrorMessage = ErrorMessage & FuncCharChk(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If (ColumnType(Y) = "Number") Then
                        ErrorMessage = ErrorMessage & FuncNumericChkWithMaxLen(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If (ColumnType(Y) = "NegNumber") Then
                        ErrorMessage = ErrorMessage & FuncWithNegValues(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If (ColumnType(Y) = "NumberWithFixLen") Then
                        ErrorMessage = ErrorMessage & FuncNumericChkWithFixLen(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If (ColumnType(Y) = "SaleOrPurchase") Then
                        ErrorMessage = ErrorMessage & FuncSaleOrPurchase(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If (ColumnType(Y) = "CommCode") Then
                        ErrorMessage = ErrorMessage & FuncCommCode(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If (ColumnType(Y) = "Type") Then
                        ErrorMessage = ErrorMessage & FuncType(Str1, ColumnLength(Y), ColumnName(Y))
                    End If

                    If (ColumnType(Y) = "STin") Then
                        ErrorMessage = ErrorMessage & FuncSTin(Str1, ColumnLength(Y), ColumnName(Y))
                    End If

                    If (ColumnType(Y) = "EXUPTin") Then
                        ErrorMessage = ErrorMessage & FuncEXUPTin(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    ' Columns with an empty ColumnName are still checked but are left out of the
                    ' XML.
                    If Not ColumnName(Y) = String.Empty Then
                        ' SecurityElement.Escape turns &, <, >, quotes and apostrophes into XML
                        ' entities, so cell text cannot break the surrounding element.
                        XMLFile.WriteLine("<" & ColumnXmlTag(Y) & ">" & System.Security.SecurityElement.Escape(Str1) & "</" & ColumnXmlTag(Y) & ">")
                    End If
                    If Not String.IsNullOrEmpty(ErrorMessage) Then
                        If FirstFail = False Then
                            ErrorFile.WriteLine("Errors in Line Number : " & X + 2 & vbCrLf)
                            FirstFail = True
                        End If
                        ' Each cell's messages are indented three spaces; checker messages end
                        ' with vbCrLf, so a cell with several problems spans several lines.
                        ErrorFile.WriteLine("   " & ErrorMessage)
                        ErrorFound = True
                        ' The failing cell's row and column go into this sheet's pair of lists; a
                        ' tag not listed here still writes the error text and fails the result,
                        ' but it is recorded in no list.
                        Select Case XMLRootTag
                            Case "Main_Form"
                                RowErrMain.Add(X)
                                ColErrMain.Add(Y)
                            Case "Annexure_1"
                                RowErrAnnx1.Add(X)
                                ColErrAnnx1.Add(Y)
                            Case "Annexure_2"
                                RowErrAnnx2.Add(X)
                                ColErrAnnx2.Add(Y)
                            Case "Annexure_3"
                                RowErrAnnx3.Add(X)
                                ColErrAnnx3.Add(Y)
                            Case "Annexure_4"
                                RowErrAnnx4.Add(X)
                                ColErrAnnx4.Add(Y)
                            Case "Annexure_5"
                                RowErrAnnx5.Add(X)
                                ColErrAnnx5.Add(Y)
                            Case "Annexure_6"
                                RowErrAnnx6.Add(X)
                                ColErrAnnx6.Add(Y)
                            Case "Annexure_7a"
                                RowErrAnnx7a.Add(X)
                                ColErrAnnx7a.Add(Y)
                            Case "Annexure_7b"
                                RowErrAnnx7b.Add(X)
                                ColErrAnnx7b.Add(Y)
                            Case "Annexure_7c"
                                RowErrAnnx7c.Add(X)
                                ColErrAnnx7c.Add(Y)
                            Case "Annexure_8"
                                RowErrAnnx8.Add(X)
                                ColErrAnnx8.Add(Y)
                            Case "Branch_Detail"
                                RowErrBranchDetail.Add(X)
                                ColErrBranchDetail.Add(Y)
                        End Select
                    End If
                Next
                XMLFile.WriteLine("</" & "Record" & ">")
            Next
            XMLFile.WriteLine("</" & XMLRootTag & ">")
            ' The writers are closed after fso1 is released; the TextStream objects keep working
            ' on their own once created.
            fso1 = Nothing
            XMLFile.Close()
            ErrorFile.Close()
            XMLFile = Nothing
            ErrorFile = Nothing
            ' Only one of the two files survives. On any error the XML is deleted and the error
            ' file is kept. Otherwise the error file is deleted and the XML is zipped into
            ' DirectoryName\ZIP\ under the same base name, for example Form52AAnnexure1.zip. The
            ' XML itself stays in the XML folder, where ValidateExcelData looks for it.
            If ErrorFound = True Then
                Kill(XmlFilePath)
                CheckValues = False
            Else
                Kill(ErrorFilePath)
                CreateZipFile(DirectoryName & "\ZIP\", Path.GetFileNameWithoutExtension(XmlFilePath) & ".zip", XmlFilePath)
                CheckValues = True
            End If
        Else
        End If

    End Function
    ''' <summary>
    ''' Validates a vertical sheet in which each DTab row is one field with its value in column 1,
    ''' so the column lists are indexed by row and the whole sheet becomes a single Record element.
    ''' DTab needs at least two rows, because the year is read from row 1. An empty table returns
    ''' the default False without creating files.
    ''' </summary>
    Public Function ChkMainForm(ByVal DTab As DataTable, ByVal ColumnType As ArrayList, ByVal ColumnLength As ArrayList, ByVal ColumnName As ArrayList, ByVal ColumnXmlTag As ArrayList, ByVal XMLRootTag As String, ByVal DirectoryName As String) As Boolean
        Dim ErrorFound As Boolean = False
        Dim FirstFail As Boolean
        If DTab.Rows.Count > 0 Then
            FirstFail = False
            ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AMain_Form.txt"
            XmlFilePath = DirectoryName & "\XML\Form52AMainForm.xml"
            XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
            ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
            XMLFile.WriteLine("<?xml version='1.0'?>")
            XMLFile.WriteLine("<" & XMLRootTag & ">")
            XMLFile.WriteLine("<" & "Record" & ">")
            ' TinGlobal starts from row 0 and YearGlobal from row 1. The TIN and AYear rows then
            ' overwrite them with their own padded text before checking, so FuncTin and FuncYear
            ' compare those cells with themselves.
            TinGlobal = Trim(IIf(IsDBNull(DTab.Rows(0).Item(1)), "", DTab.Rows(0).Item(1)))
            YearGlobal = Trim(IIf(IsDBNull(DTab.Rows(1).Item(1)), "", DTab.Rows(1).Item(1)))
            If Mid(TinGlobal, 1, 1) <> "0" And (Len(TinGlobal) = 10) Then
                TinGlobal = "0" & TinGlobal
            End If
            ' X is both the DTab row and the index into ColumnType and the other lists, so those
            ' lists need one entry per sheet row.
            For X = 0 To DTab.Rows.Count - 1
                Dim Str1 As String = String.Empty
                ErrorMessage = String.Empty
                Str1 = Trim(IIf(IsDBNull(DTab.Rows(X).Item(1)), "", DTab.Rows(X).Item(1)))
                If ColumnType(X) = "TIN" Or ColumnType(X) = "STin" Then
                    If Mid(Str1, 1, 1) <> "0" And (Len(Str1) = 10) Then
                        Str1 = "0" & Str1
                    End If
                End If
                If ColumnType(X) = "TIN" Then
                    TinGlobal = Str1
                    ErrorMessage = ErrorMessage & FuncTin(Str1, ColumnLength(X), ColumnName(X))
                End If
                If (ColumnType(X) = "AYear") Then
                    YearGlobal = Str1
                    ErrorMessage = ErrorMessage & FuncYear(Str1, ColumnLength(X), ColumnName(X))
                End If
                If (ColumnType(X) = "Char") Then
                    ErrorMessage = ErrorMessage & FuncCharChk(Trim(Str1), ColumnLength(X), ColumnName(X))
                End If
                If (ColumnType(X) = "Number") Then
                    ErrorMessage = ErrorMessage & FuncNumericChkWithMaxLen(Str1, ColumnLength(X), ColumnName(X))
                End If
                If ColumnType(X) = "Date" Then
                    Dim Values() = Split(Str1, "/")
                    If Values.Length = 3 Then
                        If Len(Values(0)) = 1 Then
                            Values(0) = "0" & Values(0)
                        End If
                        If Len(Values(1)) = 1 Then
                            Values(1) = "0" & Values(1)
                        End If
                        Str1 = Values(0) & "/" & Values(1) & "/" & Values(2)
                    End If
                    ErrorMessage = ErrorMessage & FuncDate(Str1, ColumnLength(X), ColumnName(X))
                End If
                ' Rows whose ColumnLength is 0 are checked but not written to the XML; this
                ' routine decides output by length, whereas the grid routines decide it by
                ' ColumnName.
                If Not CInt(ColumnLength(X)) = 0 Then
                    XMLFile.WriteLine("<" & ColumnXmlTag(X) & ">" & System.Security.SecurityElement.Escape(Str1) & "</" & ColumnXmlTag(X) & ">")
                End If
                If Not String.IsNullOrEmpty(ErrorMessage) Then
                    If FirstFail = False Then
                        ' FirstFail is set once before the loop, so only the first failing field
                        ' writes a heading, using its own X + 2. Messages from later failing
                        ' fields follow under that same heading.
                        ErrorFile.WriteLine("Errors in Line Number : " & X + 2 & vbCrLf)
                        FirstFail = True
                    End If
                    ErrorFile.WriteLine("   " & ErrorMessage)
                    ErrorFound = True
                    ' Only the Main_Form tag records errors here, always in column 1; with any
                    ' other tag the errors are still written and returned but not recorded.
                    Select Case XMLRootTag
                        Case "Main_Form"
                            RowErrMain.Add(X)
                            ColErrMain.Add(1)
                    End Select
                End If
            Next
            XMLFile.WriteLine("</" & "Record" & ">")
            XMLFile.WriteLine("</" & XMLRootTag & ">")
            fso1 = Nothing
            XMLFile.Close()
            ErrorFile.Close()
            XMLFile = Nothing
            ErrorFile = Nothing
            If ErrorFound = True Then
                Kill(XmlFilePath)
                ChkMainForm = False
            Else
                Kill(ErrorFilePath)
                ' The zip name is fixed rather than derived from XmlFilePath, though both give
                ' Form52AMainForm.
                CreateZipFile(DirectoryName & "\ZIP\", "Form52AMainForm.zip", XmlFilePath)
                ChkMainForm = True
            End If
        Else
        End If
    End Function
    ''' <summary>
    ''' Same flow as CheckValues, but only the TIN, AYear, Date, Char, Number and CommCode type
    ''' codes are checked; cells with other codes are written to the XML without any test.
    ''' </summary>
    Public Function CheckGridValues(ByVal DTab As DataTable, ByVal ColumnType As ArrayList, ByVal ColumnLength As ArrayList, ByVal ColumnName As ArrayList, ByVal ColumnXmlTag As ArrayList, ByVal XMLRootTag As String, ByVal DirectoryName As String) As Boolean
        Dim ErrorFound As Boolean = False
        Dim FirstFail As Boolean
        If DTab.Rows.Count > 0 Then
            Select Case XMLRootTag
                Case "Main_Form"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AMain_Form.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AMainForm.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_1"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_1.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure1.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_2"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_2.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure2.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_3"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_3.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure3.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_4"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_4.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure4.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_5"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_5.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure5.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_6"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_6.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure6.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_7a"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_7a.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure7a.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_7b"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_7b.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure7b.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_7c"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_7c.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure7c.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Annexure_8"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52AAnnexure_8.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52AAnnexure8.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
                Case "Branch_Detail"
                    ErrorFilePath = DirectoryName & "\Form52AErrors\Form52ABranch_Detail.txt"
                    XmlFilePath = DirectoryName & "\XML\Form52ABranchDetail.xml"
                    XMLFile = fso1.CreateTextFile(XmlFilePath, True, False)
                    ErrorFile = fso1.CreateTextFile(ErrorFilePath, True, False)
            End Select
            XMLFile.WriteLine("<?xml version='1.0'?>")
            XMLFile.WriteLine("<" & XMLRootTag & ">")
            For X = 0 To DTab.Rows.Count - 1
                FirstFail = False
                XMLFile.WriteLine("<" & "Record" & ">")
                For Y = 0 To ColumnType.Count - 1
                    Dim Str1 As String = String.Empty
                    ErrorMessage = String.Empty
                    If X = 0 Then
                        ' TinGlobal is read and padded at Y = 0, before its own cell is checked
                        ' against it, and YearGlobal is read at Y = 1.
                        Select Case Y
                            Case 0
                                TinGlobal = Trim(IIf(IsDBNull(DTab.Rows(X).Item(Y)), "", DTab.Rows(X).Item(Y)))
                                If Mid(TinGlobal, 1, 1) <> "0" And (Len(TinGlobal) = 10) Then
                                    TinGlobal = "0" & TinGlobal
                                End If
                            Case 1
                                YearGlobal = Trim(IIf(IsDBNull(DTab.Rows(X).Item(Y)), "", DTab.Rows(X).Item(Y)))
                        End Select
                    End If
                    Str1 = Trim(IIf(IsDBNull(DTab.Rows(X).Item(Y)), "", DTab.Rows(X).Item(Y)))
                    If ColumnType(Y) = "TIN" Or ColumnType(Y) = "STin" Then
                        If Mid(Str1, 1, 1) <> "0" And (Len(Str1) = 10) Then
                            Str1 = "0" & Str1
                        End If
                    End If
                    If ColumnType(Y) = "TIN" Then
                        ErrorMessage = ErrorMessage & FuncTin(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If (ColumnType(Y) = "AYear") Then
                        ErrorMessage = ErrorMessage & FuncYear(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If ColumnType(Y) = "Date" Then
                        ' Unlike CheckValues, the split also runs for an empty cell; Split of an
                        ' empty string yields one empty part, so the value is unchanged and
                        ' FuncDate reports it as blank.
                        Dim Values() = Split(Str1, "/")
                        If Values.Length = 3 Then
                            If Len(Values(0)) = 1 Then
                                Values(0) = "0" & Values(0)
                            End If
                            If Len(Values(1)) = 1 Then
                                Values(1) = "0" & Values(1)
                            End If
                            Str1 = Values(0) & "/" & Values(1) & "/" & Values(2)
                        End If
                        ErrorMessage = ErrorMessage & FuncDate(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If (ColumnType(Y) = "Char") Then
                        ErrorMessage = ErrorMessage & FuncCharChk(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If (ColumnType(Y) = "Number") Then
                        ErrorMessage = ErrorMessage & FuncNumericChkWithMaxLen(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If (ColumnType(Y) = "CommCode") Then
                        ErrorMessage = ErrorMessage & FuncCommCode(Str1, ColumnLength(Y), ColumnName(Y))
                    End If
                    If Not ColumnName(Y) = String.Empty Then
                        XMLFile.WriteLine("<" & ColumnXmlTag(Y) & ">" & System.Security.SecurityElement.Escape(Str1) & "</" & ColumnXmlTag(Y) & ">")
                    End If
                    If Not String.IsNullOrEmpty(ErrorMessage) Then
                        If FirstFail = False Then
                            ErrorFile.WriteLine("Errors in Line Number : " & X + 2 & vbCrLf)
                            FirstFail = True
                        End If
                        ErrorFile.WriteLine("   " & ErrorMessage)
                        ErrorFound = True
                        Select Case XMLRootTag
                            Case "Main_Form"
                                RowErrMain.Add(X)
                                ColErrMain.Add(Y)
                            Case "Annexure_1"
                                RowErrAnnx1.Add(X)
                                ColErrAnnx1.Add(Y)
                            Case "Annexure_2"
                                RowErrAnnx2.Add(X)
                                ColErrAnnx2.Add(Y)
                            Case "Annexure_3"
                                RowErrAnnx3.Add(X)
                                ColErrAnnx3.Add(Y)
                            Case "Annexure_4"
                                RowErrAnnx4.Add(X)
                                ColErrAnnx4.Add(Y)
                            Case "Annexure_5"
                                RowErrAnnx5.Add(X)
                                ColErrAnnx5.Add(Y)
                            Case "Annexure_6"
                                RowErrAnnx6.Add(X)
                                ColErrAnnx6.Add(Y)
                            Case "Annexure_7a"
                                RowErrAnnx7a.Add(X)
                                ColErrAnnx7a.Add(Y)
                            Case "Annexure_7b"
                                RowErrAnnx7b.Add(X)
                                ColErrAnnx7b.Add(Y)
                            Case "Annexure_7c"
                                RowErrAnnx7c.Add(X)
                                ColErrAnnx7c.Add(Y)
                            Case "Annexure_8"
                                RowErrAnnx8.Add(X)
                                ColErrAnnx8.Add(Y)
                            Case "Branch_Detail"
                                RowErrBranchDetail.Add(X)
                                ColErrBranchDetail.Add(Y)
                        End Select
                    End If
                Next
                XMLFile.WriteLine("</" & "Record" & ">")
            Next
            XMLFile.WriteLine("</" & XMLRootTag & ">")
            fso1 = Nothing
            XMLFile.Close()
            ErrorFile.Close()
            XMLFile = Nothing
            ErrorFile = Nothing
            If ErrorFound = True Then
                Kill(XmlFilePath)
                CheckGridValues = False
            Else
                Kill(ErrorFilePath)
                ' The zip takes the XML file's base name, so each sheet gets its own archive in
                ' the ZIP folder.
                CreateZipFile(DirectoryName & "\ZIP\", Path.GetFileNameWithoutExtension(XmlFilePath) & ".zip", XmlFilePath)
                CheckGridValues = True
            End If
        Else
        End If

    End Function

    ''' <summary>
    ''' Returns all problems for a TIN as one string, each message ending in a line break; blank
    ''' input returns only the blank message. Only a field named exactly "Dealer TIN" must equal
    ''' TinGlobal. The numeric test runs only when ValidateTIN passes, so that pair adds at most one
    ''' message.
    ''' </summary>
    Public Function FuncTin(ByVal DealerTin As String, ByVal FieldLength As Int32, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(DealerTin) Or DealerTin = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If FieldName = "Dealer TIN" Then
                If Not DealerTin = TinGlobal Then
                    FuncError = FuncError & " Invalid " & FieldName & vbCrLf
                End If
            End If
            ' A 10-character value without a leading zero escapes the length message; the Check
            ' routines pad such values before calling, so there they arrive with 11 characters.
            If Not Len(DealerTin) = FieldLength Then
                If Mid(DealerTin, 1, 1) <> "0" And (Len(DealerTin) = 10) Then
                    ExcelValue = "0" & DealerTin
                Else
                    FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & vbCrLf
                End If
            End If
            If Not ValidateTIN(DealerTin) Then
                FuncError = FuncError & " Invalid " & FieldName & vbCrLf
            ElseIf Not IsNumeric(DealerTin) Then
                FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            End If
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Creates a new ValidTinUP for each call and returns its ValidTin result unchanged.
    ''' </summary>
    Public Function ValidateTIN(ByVal TIN As String) As Boolean
        Dim chk As New TinValidateUP.ValidTinUP
        If chk.ValidTin(TIN) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Expects "yyyy-yyyy" with consecutive years and the same text as YearGlobal. "2009-2010"
    ''' passes: Val("2009") + 1 = 2010 = Val("2010"), and character 5 is "-". "2009-2011" fails the
    ''' sequence test. The tests are independent, so one bad value can collect several messages.
    ''' </summary>
    Public Function FuncYear(ByVal AssessmentYear As String, ByVal FieldLength As Int32, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(AssessmentYear) Or AssessmentYear = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            ' The comparison is exact text, so "2009-2010 " with a trailing space would differ;
            ' the callers trim both sides before they get here.
            If Not AssessmentYear = YearGlobal Then
                FuncError = FuncError & " Invalid " & FieldName & vbCrLf
            End If
            If Not Len(AssessmentYear) = FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " must be " & FieldLength & vbCrLf
            End If
            ' Val reads leading digits and returns 0 for text it cannot read, so "abcd-efgh" gives
            ' 0 + 1 against 0 and fails.
            If Not Val(Mid(AssessmentYear, 1, 4)) + 1 = Val(Mid(AssessmentYear, 6, 4)) Then
                FuncError = FuncError & " Invalid " & FieldName & vbCrLf
            End If
            If Not Mid(AssessmentYear, 5, 1) = "-" Then
                FuncError = FuncError & " " & FieldName & " Must be in the format 2009-2010" & vbCrLf
            End If
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Dashes and dots become slashes first, so "05-07-2010" and "05.07.2010" are checked as
    ''' "05/07/2010". The normalised form stays local; the caller's XML keeps the original
    ''' separators.
    ''' </summary>
    Public Function FuncDate(ByVal Fieldvalue As String, ByVal FieldLength As Int32, ByVal FieldName As String) As String
        Fieldvalue = Replace(Fieldvalue, "-", "/")
        Fieldvalue = Replace(Fieldvalue, ".", "/")
        FuncError = ""
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            ' Length must equal FieldLength exactly; a complete dd/mm/yyyy value has 10
            ' characters.
            If Not Len(Fieldvalue) = FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " Must be maximum.Must be in dd/mm/yyyy format. " & vbCrLf
            End If

            ' Day is characters 1-2, month 4-5 and year 7-10; "05/07/2010" yields "05", "07" and
            ' "2010". The range tests run only when the separators and digits are in place, so
            ' CInt never receives non-numeric text.
            If (Not Mid(Fieldvalue, 3, 1) = "/") Or (Not Mid(Fieldvalue, 6, 1) = "/") Then
                FuncError = FuncError & " " & FieldName & " Must be in dd/mm/yyyy format." & vbCrLf
            Else
                If Not IsNumeric(Mid(Fieldvalue, 1, 2)) Or Not IsNumeric(Mid(Fieldvalue, 4, 2)) Or Not IsNumeric(Mid(Fieldvalue, 7, 4)) Then
                    FuncError = FuncError & " Invalid " & FieldName & ". Must be valid date in dd/mm/yyyy format." & vbCrLf
                Else
                    If CInt(Mid(Fieldvalue, 1, 2)) < 1 Or CInt(Mid(Fieldvalue, 1, 2)) > 31 Then
                        FuncError = FuncError & " Invalid " & FieldName & ". Day must be between 1 and 31." & vbCrLf
                    End If
                    If CInt(Mid(Fieldvalue, 4, 2)) < 1 Or CInt(Mid(Fieldvalue, 4, 2)) > 12 Then
                        FuncError = FuncError & " Invalid " & FieldName & ". Month must be between 1 and 12." & vbCrLf
                    End If
                    If (CInt(Mid(Fieldvalue, 7, 4))) < 1 Then
                        FuncError = FuncError & " Invalid " & FieldName & ". Year is Wrong." & vbCrLf
                    End If
                    ' IsDate catches dates that pass the ranges but do not exist, such as
                    ' "31/02/2010"; it parses with the current culture's date settings.
                    If Not IsDate(Fieldvalue) Then
                        FuncError = FuncError & " Invalid " & FieldName & "." & vbCrLf
                    End If
                End If
            End If
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Splits on "/" and builds a DateTime with part 2 as the year, part 0 as the month and part 1
    ''' as the day, so "07/05/2010" means 5 July 2010. Any conversion or range failure, including
    ''' fewer than three parts, is caught and returns False.
    ''' </summary>
    Private Function ValidateDate(ByVal dateString As String) As Boolean
        Try
            Dim strDateArr() As String = dateString.Split("/")
            Dim o_date As New DateTime(Convert.ToInt32(strDateArr(2)), Convert.ToInt32(strDateArr(0)), Convert.ToInt32(strDateArr(1)))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Blank is an error. Otherwise the numeric, special-character, sign and maximum-length tests
    ''' each add their own message. "-12" with FieldLength 2 is numeric but negative and 3
    ''' characters long, so it gets two messages. A comma counts as special, so "1,000" is rejected.
    ''' </summary>
    Public Function FuncNumericChkWithMaxLen(ByVal Fieldvalue As String, ByVal FieldLength As Int32, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not IsNumeric(Fieldvalue) Then
                FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            End If
            If Not InStr(Fieldvalue, "&") = 0 Or Not InStr(Fieldvalue, "*") = 0 Or Not InStr(Fieldvalue, "#") = 0 Or Not InStr(Fieldvalue, ";") = 0 Or Not InStr(Fieldvalue, "'") = 0 Or Not InStr(Fieldvalue, ",") = 0 Then
                FuncError = FuncError & FieldName & " should not contain special characters. " & vbCrLf
            End If
            ' The sign test is guarded by IsNumeric so CDbl only receives text it can convert.
            If IsNumeric(Fieldvalue) Then
                If CDbl(Fieldvalue) < 0 Then
                    FuncError = FuncError & FieldName & " cannot be Negative " & vbCrLf
                End If
            End If
            If Len(Fieldvalue) > FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " Must be maximum " & FieldLength & vbCrLf
            End If
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Like FuncNumericChkWithMaxLen but without the sign test, so "-250" passes when within
    ''' length; the minus sign counts toward the maximum length.
    ''' </summary>
    Public Function FuncWithNegValues(ByVal Fieldvalue As String, ByVal FieldLength As Int32, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not InStr(Fieldvalue, "&") = 0 Or Not InStr(Fieldvalue, "*") = 0 Or Not InStr(Fieldvalue, "#") = 0 Or Not InStr(Fieldvalue, ";") = 0 Or Not InStr(Fieldvalue, "'") = 0 Or Not InStr(Fieldvalue, ",") = 0 Then
                FuncError = FuncError & FieldName & " should not contain special characters. " & vbCrLf
            End If
            If Len(Fieldvalue) > FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " Must be maximum " & FieldLength & vbCrLf
            End If
            If Not IsNumeric(Fieldvalue) Then
                FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            End If
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Length must equal FieldLength exactly, so shorter values fail too: with FieldLength 6,
    ''' "12345" gives Mylength 5 and is reported.
    ''' </summary>
    Public Function FuncNumericChkWithFixLen(ByVal Fieldvalue As String, ByVal FieldLength As Int32, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not InStr(Fieldvalue, "&") = 0 Or Not InStr(Fieldvalue, "*") = 0 Or Not InStr(Fieldvalue, "#") = 0 Or Not InStr(Fieldvalue, ";") = 0 Or Not InStr(Fieldvalue, "'") = 0 Or Not InStr(Fieldvalue, ",") = 0 Then
                FuncError = FuncError & FieldName & " should not contain special characters. " & vbCrLf
            End If
            Dim Mylength As Long
            ' For a value longer than FieldLength, the length is taken from Format's output with
            ' FieldLength's digits as the format string, and that result must still equal
            ' FieldLength.
            If Len(Fieldvalue) > FieldLength Then
                Dim mystr As String
                mystr = Format(FieldLength, "0")
                Mylength = Len(Format(Fieldvalue, mystr))
            Else
                Mylength = Len(Fieldvalue)
            End If
            If Mylength <> FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & vbCrLf
            End If
            If Not IsNumeric(Fieldvalue) Then
                FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            End If
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Free-text check with no blank test, so empty cells pass. Only the maximum length and the
    ''' characters &amp; * # ; ' are rejected. Commas are allowed here, unlike in the numeric
    ''' checkers.
    ''' </summary>
    Public Function FuncCharChk(ByVal Fieldvalue As String, ByVal FieldLength As Int32, ByVal FieldName As String) As String
        FuncError = ""
        If Len(Fieldvalue) > FieldLength Then
            FuncError = FuncError & " Length of " & FieldName & " Must be maximum " & FieldLength & vbCrLf
        End If
        If Not InStr(Fieldvalue, "&") = 0 Or Not InStr(Fieldvalue, "*") = 0 Or Not InStr(Fieldvalue, "#") = 0 Or Not InStr(Fieldvalue, ";") = 0 Or Not InStr(Fieldvalue, "'") = 0 Then
            FuncError = FuncError & FieldName & " should not contain special characters. " & vbCrLf
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' The length test uses a fixed 8, and FieldLength appears only in the message text. The list
    ''' lookup runs even when the length is wrong, so a short code can get both messages.
    ''' </summary>
    Public Function FuncCommCode(ByVal Fieldvalue As String, ByVal FieldLength As Int32, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not Len(Fieldvalue) = 8 Then
                FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & "." & vbCrLf
            End If
            If Not ChkCommCode(Fieldvalue) Then
                FuncError = FuncError + " Invalid " & FieldName & ".Please refer to the list of Commodity Codes to get correct Commodity Codes." & vbCrLf
            End If
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Linear scan of DSXML's first table comparing the trimmed text of column 0 with the trimmed
    ''' code. The comparison is case-sensitive, and the loop keeps going after a match, so every
    ''' check costs a full pass. An empty list makes every code invalid.
    ''' </summary>
    Public Function ChkCommCode(ByVal CommCode As String) As Boolean
        Dim DR As DataRow
        ChkCommCode = False
        For Each DR In DSXML.Tables(0).Rows
            If Trim(DR(0).ToString) = Trim(CommCode) Then
                ChkCommCode = True
            End If
        Next
    End Function
    Public Function FuncSaleOrPurchase(ByVal Fieldvalue As String, ByVal FieldLength As Int32, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not Len(Fieldvalue) = FieldLength Then
                FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & vbCrLf
            End If
            ' S or P in either case; with FieldLength 1, "s" passes, while "Sale" fails both the
            ' length and the letter test.
            If (Not UCase(Fieldvalue) = "S") And (Not UCase(Fieldvalue) = "P") Then
                FuncError = FuncError & " " & FieldName & " Must be either S or P.S for Sale and P for Purchase." & vbCrLf
            End If
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' The two allowed values come from FieldName. Word1 is the single character after the first
    ''' "(", and Word2 is the FieldLength characters after the first "/". "Kind (A/B)" with
    ''' FieldLength 1 gives "A" and "B"; FieldLength 2 would give "B)". Without a "(" InStr returns
    ''' 0, and Word1 becomes FieldName's first character. Matching ignores case.
    ''' </summary>
    Public Function FuncType(ByVal Fieldvalue As String, ByVal FieldLength As Int32, ByVal FieldName As String) As String
        FuncError = ""
        Dim Word1 As String
        Dim Word2 As String
        If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            Word1 = Mid(FieldName, InStr(FieldName, "(") + 1, 1)
            Word2 = Mid(FieldName, InStr(FieldName, "/") + 1, FieldLength)
            If String.IsNullOrEmpty(Fieldvalue) Or Fieldvalue = "" Then
                FuncError = FuncError & " " & FieldName & " Must be either " & Word1 & " or " & Word2 & vbCrLf
            End If
            If (Not UCase(Fieldvalue) = UCase(Word1)) And (Not UCase(Fieldvalue) = UCase(Word2)) Then
                FuncError = FuncError & " " & FieldName & " Must be either " & Word1 & " or " & Word2 & vbCrLf
            End If
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Checks a counterparty TIN. If ValidateTIN fails, only the single "Invalid" message is added,
    ''' unless the value is the literal listed below. Values that pass must then differ from
    ''' TinGlobal, have FieldLength characters and be numeric.
    ''' </summary>
    Public Function FuncSTin(ByVal DealerTin As String, ByVal FieldLength As Int32, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(DealerTin) Or DealerTin = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            ' The literal eleven-zero value skips ValidateTIN and goes on to the remaining tests.
            If Not ValidateTIN(DealerTin) And Not DealerTin = "00000000000" Then
                FuncError = FuncError & " Invalid " & FieldName & vbCrLf
            Else
                If DealerTin = TinGlobal Then
                    FuncError = FuncError & " Invalid " & FieldName & ".Seller/Purchase TIN should be different from Dealer TIN" & vbCrLf
                End If
                If Not Len(DealerTin) = FieldLength Then
                    If Mid(DealerTin, 1, 1) <> "0" And (Len(DealerTin) = 10) Then
                        ExcelValue = "0" & DealerTin
                    Else
                        FuncError = FuncError & " Length of " & FieldName & " Must be " & FieldLength & vbCrLf
                    End If
                End If
                If Not IsNumeric(DealerTin) Then
                    FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
                End If
            End If
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Requires exactly 11 characters and a numeric value; FieldLength is not used. The Check
    ''' routines do not pad this type, so a 10-digit value fails the length test.
    ''' </summary>
    Public Function FuncEXUPTin(ByVal EXUPTin As String, ByVal FieldLength As Int32, ByVal FieldName As String) As String
        FuncError = ""
        If String.IsNullOrEmpty(EXUPTin) Or EXUPTin = "" Then
            FuncError = FuncError & FieldName & " cannot be Blank " & vbCrLf
        Else
            If Not IsNumeric(EXUPTin) Then
                FuncError = FuncError & " " & FieldName & " Must be Numeric." & vbCrLf
            End If
            If Not Len(EXUPTin) = 11 Then
                FuncError = FuncError & " " & FieldName & " Must be 11 digits only." & vbCrLf
            End If
        End If
        Return FuncError
    End Function
    ''' <summary>
    ''' Writes one element to XMLFile, which must already be open. The text is trimmed but not
    ''' escaped, so callers must pass text without markup characters.
    ''' </summary>
    Public Sub GenerateXML(ByVal RSData As String, ByVal TagXML As String)
        XMLFile.WriteLine("<" & TagXML & ">" & Trim(RSData) & "</" & TagXML & ">")
    End Sub
    ''' <summary>
    ''' Flags "1" and "2" both write an opening Record tag; any other flag writes nothing and
    ''' appends "Invalid Type" to ErrorMessage.
    ''' </summary>
    Public Sub OpenRootTag(ByVal XMLFileFlag As String)
        If XMLFileFlag = "1" Then
            XMLFile.WriteLine("<Record>")
        ElseIf XMLFileFlag = "2" Then
            XMLFile.WriteLine("<Record>")
        Else
            ErrorMessage = ErrorMessage & "Invalid Type"
        End If
    End Sub
    ''' <summary>
    ''' Mirrors OpenRootTag but ignores other flags silently, so open and close must use the same
    ''' flag to keep the XML balanced.
    ''' </summary>
    Public Sub CloseRootTag(ByVal XMLFileFlag As String)
        If XMLFileFlag = "1" Then
            XMLFile.WriteLine("</Record>")
        ElseIf XMLFileFlag = "2" Then
            XMLFile.WriteLine("</Record>")
        End If
    End Sub
    ''' <summary>
    ''' Reads the first row of the named sheet through the ACE OLE DB provider. Returns True when
    ''' the cell at ColumnIndex equals a fixed marker string, and False when it is null or any other
    ''' value. HDR=NO makes the sheet's first row data row 0 rather than column names. IMEX=1 reads
    ''' mixed columns as text, so the comparison is made on text.
    ''' </summary>
    Public Function ChkValidExcelFile(ByVal file As String, ByVal Sheet As String, ByVal ColumnIndex As Integer) As Boolean
        Dim ocn As OleDbConnection = New OleDbConnection
        Dim ocm As OleDbCommand = New OleDbCommand
        Dim da As OleDbDataAdapter = New OleDbDataAdapter
        Dim OIsThere As Boolean
        Dim ds As New DataSet

        ocn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & file & ";Extended Properties=""Excel 12.0 Xml;MaxScanRows=0;HDR=NO;IMEX=1;"";Persist Security Info=False"
        Dim sql As String = String.Empty
        ' Only the listed sheet names get a query; any other name leaves sql empty.
        If Sheet = "Main_Form" Then
            sql = "SELECT  top 1 * FROM [Main_Form$]"
        ElseIf Sheet = "Annexure_1" Then
            sql = "SELECT  top 1 * FROM [Annexure_1$]"
        ElseIf Sheet = "Annexure_2" Then
            sql = "SELECT top 1 * FROM [Annexure_2$]"
        ElseIf Sheet = "Annexure_3" Then
            sql = "SELECT top 1 * FROM [Annexure_3$]"
        ElseIf Sheet = "Annexure_4" Then
            sql = "SELECT top 1 * FROM [Annexure_4$]"
        ElseIf Sheet = "Annexure_5" Then
            sql = "SELECT top 1 * FROM [Annexure_5$]"
        ElseIf Sheet = "Annexure_6" Then
            sql = "SELECT top 1 * FROM [Annexure_6$]"
        ElseIf Sheet = "Annexure_7a" Then
            sql = "SELECT top 1 * FROM [Annexure_7a$]"
        ElseIf Sheet = "Annexure_7b" Then
            sql = "SELECT top 1 * FROM [Annexure_7b$]"
        ElseIf Sheet = "Annexure_7c" Then
            sql = "SELECT top 1 * FROM [Annexure_7c$]"
        ElseIf Sheet = "Annexure_8" Then
            sql = "SELECT top 1 * FROM [Annexure_8$]"
        ElseIf Sheet = "Branch_Detail" Then
            sql = "SELECT top 1 * FROM [Branch_Detail$]"
        End If
        ' The connection opens before the Try, so a failure to open is not covered by the Finally.
        ' Once open, the Finally closes it even when the query fails.
        ocn.Open()
        Try
            ocm = New OleDbCommand(sql, ocn)
            da.SelectCommand = ocm
            da.Fill(ds, "Data")
        Finally
            ocn.Close()
        End Try
        ' Rows(0) assumes the query returned a row, and ColumnIndex must be below the number of
        ' columns read.
        If IIf(IsDBNull(ds.Tables("Data").Rows(0).Item(ColumnIndex)), "", ds.Tables("Data").Rows(0).Item(ColumnIndex)) = "NICSO" Then
            OIsThere = True
        Else
            OIsThere = False
        End If
        ChkValidExcelFile = OIsThere

    End Function
    ''' <summary>
    ''' Builds a password-protected zip with DotNetZip. Password is set before AddFile so the added
    ''' entry is encrypted with it. The empty directory argument stores the file at the archive
    ''' root. The target path is plain concatenation, so zipFileStoragePath needs a trailing
    ''' backslash, as the callers' "\ZIP\" provides. The Using block disposes the archive after
    ''' Save.
    ''' </summary>
    Public Sub CreateZipFile(ByVal zipFileStoragePath As String, ByVal zipFileName As String, ByVal fileToCompress As String)
        Using zip As ZipFile = New ZipFile()
            zip.Password = "<ZIP_PASSWORD>"
            zip.AddFile(Path.GetFullPath(fileToCompress), "")
            zip.Save(zipFileStoragePath + zipFileName)
        End Using
    End Sub
    ''' <summary>
    ''' Loads each expected XML file found in XMLPath into its own table, matching names
    ''' case-insensitively. It then checks that the main form exists and that each loaded sheet's
    ''' first record carries the main form's TIN and year in its first two columns. Messages collect
    ''' in ErrMsg, and any failed check makes the result False.
    ''' </summary>
    Public Function ValidateExcelData(ByVal XMLPath As String) As Boolean
        Dim ErrMsg As String = String.Empty
        Dim myxmlds As New DataSet
        Dim tablemain_form As New DataTable
        Dim tableannex_1 As New DataTable
        Dim tableannex_2 As New DataTable
        Dim tableannex_3 As New DataTable
        Dim tableannex_4 As New DataTable
        Dim tableannex_5 As New DataTable
        Dim tableannex_6 As New DataTable
        Dim tableannex_7a As New DataTable
        Dim tableannex_7b As New DataTable
        Dim tableannex_7c As New DataTable
        Dim tableannex_8 As New DataTable
        Dim tablebranchdetail As New DataTable

        Dim d As New DirectoryInfo(Trim(XMLPath))
        ' Only .xml files directly inside XMLPath are considered, and names not listed below are
        ' ignored.
        Dim Files As FileInfo() = d.GetFiles("*.xml")
        ValidateExcelData = True

        Dim TinNumber As String = String.Empty
        Dim AsmYear As String = String.Empty

        Dim file As FileInfo
        For Each file In Files
            If UCase(file.Name()) = UCase("Form52AMainForm.XML") Then
                ' ReadXml turns the Record elements into the first table, one row per Record and
                ' one column per child element. Copy detaches that table so the variable can be
                ' reused for the next file.
                myxmlds = New DataSet
                myxmlds.Clear()
                myxmlds.Dispose()
                myxmlds.ReadXml(XMLPath & "\Form52AMainForm.xml")
                tablemain_form = myxmlds.Tables(0).Copy()
            ElseIf UCase(file.Name()) = UCase("Form52AAnnexure1.XML") Then
                myxmlds = New DataSet
                myxmlds.Clear()
                myxmlds.Dispose()
                myxmlds.ReadXml(XMLPath & "\Form52AAnnexure1.xml")
                tableannex_1 = myxmlds.Tables(0).Copy()
            ElseIf UCase(file.Name()) = UCase("Form52AAnnexure2.XML") Then
                myxmlds = New DataSet
                myxmlds.Clear()
                myxmlds.Dispose()
                myxmlds.ReadXml(XMLPath & "\Form52AAnnexure2.xml")
                tableannex_2 = myxmlds.Tables(0).Copy()
            ElseIf UCase(file.Name()) = UCase("Form52AAnnexure3.XML") Then
                myxmlds = New DataSet
                myxmlds.Clear()
                myxmlds.Dispose()
                myxmlds.ReadXml(XMLPath & "\Form52AAnnexure3.xml")
                tableannex_3 = myxmlds.Tables(0).Copy()
            ElseIf UCase(file.Name()) = UCase("Form52AAnnexure4.XML") Then
                myxmlds = New DataSet
                myxmlds.Clear()
                myxmlds.Dispose()
                myxmlds.ReadXml(XMLPath & "\Form52AAnnexure4.xml")
                tableannex_4 = myxmlds.Tables(0).Copy()
            ElseIf UCase(file.Name()) = UCase("Form52AAnnexure5.XML") Then
                myxmlds = New DataSet
                myxmlds.Clear()
                myxmlds.Dispose()
                myxmlds.ReadXml(XMLPath & "\Form52AAnnexure5.xml")
                tableannex_5 = myxmlds.Tables(0).Copy()
            ElseIf UCase(file.Name()) = UCase("Form52AAnnexure6.XML") Then
                myxmlds = New DataSet
                myxmlds.Clear()
                myxmlds.Dispose()
                myxmlds.ReadXml(XMLPath & "\Form52AAnnexure6.xml")
                tableannex_6 = myxmlds.Tables(0).Copy()
            ElseIf UCase(file.Name()) = UCase("Form52AAnnexure7a.XML") Then
                myxmlds = New DataSet
                myxmlds.Clear()
                myxmlds.Dispose()
                myxmlds.ReadXml(XMLPath & "\Form52AAnnexure7a.xml")
                tableannex_7a = myxmlds.Tables(0).Copy()
            ElseIf UCase(file.Name()) = UCase("Form52AAnnexure7b.XML") Then
                myxmlds = New DataSet
                myxmlds.Clear()
                myxmlds.Dispose()
                myxmlds.ReadXml(XMLPath & "\Form52AAnnexure7b.xml")
                tableannex_7b = myxmlds.Tables(0).Copy()
            ElseIf UCase(file.Name()) = UCase("Form52AAnnexure7c.XML") Then
                myxmlds = New DataSet
                myxmlds.Clear()
                myxmlds.Dispose()
                myxmlds.ReadXml(XMLPath & "\Form52AAnnexure7c.xml")
                tableannex_7c = myxmlds.Tables(0).Copy()
            ElseIf UCase(file.Name()) = UCase("Form52AAnnexure8.XML") Then
                myxmlds = New DataSet
                myxmlds.Clear()
                myxmlds.Dispose()
                myxmlds.ReadXml(XMLPath & "\Form52AAnnexure8.xml")
                tableannex_8 = myxmlds.Tables(0).Copy()
            ElseIf UCase(file.Name()) = UCase("Form52ABranchDetail.xml") Then
                myxmlds = New DataSet
                myxmlds.Clear()
                myxmlds.Dispose()
                myxmlds.ReadXml(XMLPath & "\Form52ABranchDetail.xml")
                tablebranchdetail = myxmlds.Tables(0).Copy()
            End If
        Next
        ' Tables whose files were not found stay empty, which skips their checks below; only the
        ' main form is required. A missing main form shows its own message box at once.
        If (tablemain_form.Rows.Count = 0) Then
            ErrMsg = ErrMsg & ">> Main Form is Mandatory to upload" & vbCrLf
            MsgBox(ErrMsg)
            ValidateExcelData = False
        End If
        If tablemain_form.Rows.Count > 0 Then
            ' The main form's values are trimmed, but the annexure values are compared untrimmed
            ' and as text. Extra spaces or different number formatting therefore count as a
            ' mismatch.
            TinNumber = Trim(tablemain_form.Rows(0)(0).ToString)
            AsmYear = Trim(tablemain_form.Rows(0)(1).ToString)
        End If
        ' Only the first record of each sheet is compared; later rows are checked per cell by the
        ' Check routines, not here.
        If (tableannex_1.Rows.Count > 0) Then
            If (tableannex_1.Rows(0)(0).ToString <> TinNumber Or tableannex_1.Rows(0)(1).ToString <> AsmYear) Then
                ErrMsg = ErrMsg & ">> Tin Number/Assessment Year  in Annexure1 Sheet does not Match with Main Form." & vbCrLf
                ValidateExcelData = False
            End If
        End If
        If (tableannex_2.Rows.Count > 0) Then
            If (tableannex_2.Rows(0)(0).ToString <> TinNumber Or tableannex_2.Rows(0)(1).ToString <> AsmYear) Then
                ErrMsg = ErrMsg & ">> Tin Number/Assessment Year  in Annexure2  Sheet does not Match with Main Form." & vbCrLf
                ValidateExcelData = False
            End If
        End If
        If (tableannex_3.Rows.Count > 0) Then
            If (tableannex_3.Rows(0)(0).ToString <> TinNumber Or tableannex_3.Rows(0)(1).ToString <> AsmYear) Then
                ErrMsg = ErrMsg & ">> Tin Number/Assessment Year   in Annexure-3 Sheet does not Match with Main Form." & vbCrLf
                ValidateExcelData = False
            End If
        End If
        If (tableannex_4.Rows.Count > 0) Then
            If (tableannex_4.Rows(0)(0).ToString <> TinNumber Or tableannex_4.Rows(0)(1).ToString <> AsmYear) Then
                ErrMsg = ErrMsg & ">> Tin Number/Assessment Year  in Annexure-4 Sheet does not Match with Main Form." & vbCrLf
                ValidateExcelData = False
            End If
        End If
        If (tableannex_5.Rows.Count > 0) Then
            If (tableannex_5.Rows(0)(0).ToString <> TinNumber Or tableannex_5.Rows(0)(1).ToString <> AsmYear) Then
                ErrMsg = ErrMsg & ">> Tin Number/Assessment Year  in Annexure-5 Sheet does not Match with Main Form." & vbCrLf
                ValidateExcelData = False
            End If
        End If
        If (tableannex_6.Rows.Count > 0) Then
            If (tableannex_6.Rows(0)(0).ToString <> TinNumber Or tableannex_6.Rows(0)(1).ToString <> AsmYear) Then
                ErrMsg = ErrMsg & ">> Tin Number/Assessment Year in Annexure-6 Sheet does not Match with Main Form." & vbCrLf
                ValidateExcelData = False
            End If
        End If
        If (tableannex_7a.Rows.Count > 0) Then
            If (tableannex_7a.Rows(0)(0).ToString <> TinNumber Or tableannex_7a.Rows(0)(1).ToString <> AsmYear) Then
                ErrMsg = ErrMsg & ">> Tin Number/Assessment Year in Annexure-7 Sheet does not Match with Main Form." & vbCrLf
                ValidateExcelData = False
            End If
        End If
        If (tableannex_7b.Rows.Count > 0) Then
            If (tableannex_7b.Rows(0)(0).ToString <> TinNumber Or tableannex_7b.Rows(0)(1).ToString <> AsmYear) Then
                ErrMsg = ErrMsg & ">> Tin Number/Assessment Year in Annexure-8a Sheet does not Match with Main Form." & vbCrLf
                ValidateExcelData = False
            End If
        End If
        If (tableannex_7c.Rows.Count > 0) Then
            If (tableannex_7c.Rows(0)(0).ToString <> TinNumber Or tableannex_7c.Rows(0)(1).ToString <> AsmYear) Then
                ErrMsg = ErrMsg & ">> Tin Number/Assessment Year in Annexure-8b Sheet does not Match with Main Form." & vbCrLf
                ValidateExcelData = False
            End If
        End If
        If (tableannex_8.Rows.Count > 0) Then
            If (tableannex_8.Rows(0)(0).ToString <> TinNumber Or tableannex_8.Rows(0)(1).ToString <> AsmYear) Then
                ErrMsg = ErrMsg & ">> Tin Number/Assessment Year in Annexure-8c Sheet does not Match with Main Form." & vbCrLf
                ValidateExcelData = False
            End If
        End If
        If (tablebranchdetail.Rows.Count > 0) Then
            If (tablebranchdetail.Rows(0)(0).ToString <> TinNumber Or tablebranchdetail.Rows(0)(1).ToString <> AsmYear) Then
                ErrMsg = ErrMsg & ">> Tin Number/Assessment Year in BranchDetail Sheet does not Match with Main Form." & vbCrLf
                ValidateExcelData = False
            End If
        End If
        ' The closing instruction is appended and shown only when something was found. A missing
        ' main form therefore produces a second message box that repeats the first one's text.
        If Len(Trim(ErrMsg)) > 0 Then
            ErrMsg = ErrMsg & "Please Rectify these Errors,Validate and Create ZIP's Again and then try to Upload Files"
            MsgBox(ErrMsg)
            ValidateExcelData = False
        End If
    End Function
End Module
