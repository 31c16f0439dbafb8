''' <summary>
''' The rules of Validate that the sheets are checked with, below the window and its dialogs.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' FuncTin is checked against the shared TinGlobal with a required length of 11. A value that
    ''' equals TinGlobal passes, and a blank value is refused. The cases expect an 11-digit value
    ''' that differs from TinGlobal in one digit (the last or the first) to be reported as invalid.
    ''' A 12-digit value gets the length message.
    ''' </summary>
    <Theory>
    <InlineData("09123456789", "Dealer TIN", "")>
    <InlineData("", "Dealer TIN", "Dealer TIN cannot be Blank")>
    <InlineData("09123456780", "Dealer TIN", " Invalid Dealer TIN")>
    <InlineData("19123456789", "Purchaser TIN", " Invalid Purchaser TIN")>
    <InlineData("091234567890", "Purchaser TIN", " Length of Purchaser TIN Must be 11")>
    Public Sub ATinIsTheSheetsOwnAndValid(ByVal Value As String, ByVal Field As String, ByVal Expected As String)
        ' FuncTin reads the shared TinGlobal, so it is set before every case. TestSupport turns
        ' off parallel test runs, so no other test can change it during the call.
        Validate.TinGlobal = "09123456789"
        AssertMessage(Expected, Validate.FuncTin(Value, 11, Field))
    End Sub

    ''' <summary>
    ''' "2009-2011" has the right shape but is refused, while "2009-2010" matches YearGlobal and
    ''' spans two following years. "2009/2010" fails on its separator before any year is compared.
    ''' </summary>
    <Theory>
    <InlineData("2009-2010", "")>
    <InlineData("", "Assessment Year cannot be Blank")>
    <InlineData("2009-2011", " Invalid Assessment Year")>
    <InlineData("2009/2010", " Assessment Year Must be in the format 2009-2010")>
    Public Sub AYearIsTwoFollowingYearsAsInTheFirstRow(ByVal Value As String, ByVal Expected As String)
        ' FuncYear compares against the shared YearGlobal, which holds the year of the sheet's
        ' first row, so it is set before each case.
        Validate.YearGlobal = "2009-2010"
        AssertMessage(Expected, Validate.FuncYear(Value, 9, "Assessment Year"))
    End Sub

    ''' <summary>
    ''' Both "/" and "-" separate day, month and year, and the day comes first, so "2010/01/01"
    ''' fails on format. Day and month ranges each have their own message. "31/02/2010" passes both
    ''' range checks and is refused only as a date that does not exist.
    ''' </summary>
    <Theory>
    <InlineData("31/03/2010", "")>
    <InlineData("01-04-2009", "")>
    <InlineData("", "Date cannot be Blank")>
    <InlineData("2010/01/01", " Date Must be in dd/mm/yyyy format.")>
    <InlineData("32/01/2010", " Invalid Date. Day must be between 1 and 31.")>
    <InlineData("01/13/2010", " Invalid Date. Month must be between 1 and 12.")>
    <InlineData("31/02/2010", " Invalid Date.")>
    Public Sub ADateIsARealDayWrittenDayFirst(ByVal Value As String, ByVal Expected As String)
        AssertMessage(Expected, Validate.FuncDate(Value, 10, "Date"))
    End Sub

    ''' <summary>
    ''' "1,000" is refused for its comma rather than read as a thousand. 19 digits is one more than
    ''' the maximum of 18. A negative number gets its own message instead of a numeric error.
    ''' </summary>
    <Theory>
    <InlineData("12.50", "")>
    <InlineData("", "Amount cannot be Blank")>
    <InlineData("abc", " Amount Must be Numeric.")>
    <InlineData("-1", "Amount cannot be Negative")>
    <InlineData("1,000", "Amount should not contain special characters.")>
    <InlineData("1234567890123456789", " Length of Amount Must be maximum 18")>
    Public Sub AnAmountIsAShortNonNegativeNumber(ByVal Value As String, ByVal Expected As String)
        AssertMessage(Expected, Validate.FuncNumericChkWithMaxLen(Value, 18, "Amount"))
    End Sub

    ''' <summary>
    ''' Unlike the other checks, FuncCharChk lets an empty value pass. "&amp;" counts as a special
    ''' character, and a length of 7 is over the maximum of 6.
    ''' </summary>
    <Theory>
    <InlineData("", "")>
    <InlineData("A1", "")>
    <InlineData("A&B", "Code should not contain special characters.")>
    <InlineData("ABCDEFG", " Length of Code Must be maximum 6")>
    Public Sub ATextIsShortWithoutSpecialCharacters(ByVal Value As String, ByVal Expected As String)
        AssertMessage(Expected, Validate.FuncCharChk(Value, 6, "Code"))
    End Sub

    ''' <summary>
    ''' An empty Expected means the field must pass, so the result has to be exactly "". Otherwise
    ''' only containment is asserted, which lets the message match whatever text surrounds it in the
    ''' result.
    ''' </summary>
    Private Shared Sub AssertMessage(ByVal Expected As String, ByVal Actual As String)
        If Expected = "" Then
            Assert.Equal("", Actual)
        Else
            Assert.Contains(Expected, Actual)
        End If
    End Sub

    ''' <summary>
    ''' A new folder with the three output folders that the checks write into.
    ''' </summary>
    Private Shared Function OutputFolder() As String
        ' The "N" format gives a GUID without hyphens, so each call makes a folder that no other
        ' test or run shares.
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "Form52A-" & Guid.NewGuid().ToString("N"))
        For Each SubFolder As String In {"Form52AErrors", "XML", "ZIP"}
            Directory.CreateDirectory(Path.Combine(Folder, SubFolder))
        Next
        ' Every new output folder comes with a new FileSystemObject in the shared fso1. The grid
        ' test also assigns a fresh one before its second check.
        Validate.fso1 = New Scripting.FileSystemObject
        Return Folder
    End Function

    ''' <summary>
    ''' The first row sets the column count, and every row, including the first, is added as data. A
    ''' later row with more cells than the first would not fit the columns.
    ''' </summary>
    Private Shared Function Table(ByVal ParamArray Rows()() As String) As DataTable
        Dim Result As New DataTable
        For Each Column As String In Rows(0)
            Result.Columns.Add()
        Next
        For Each Row As String() In Rows
            Result.Rows.Add(Row)
        Next
        Return Result
    End Function

    ''' <summary>
    ''' These are four parallel lists: field kinds, maximum lengths, names used in messages, and XML
    ''' tags. Entry i of each describes row i of the main form sheet.
    ''' </summary>
    Private Shared ReadOnly MainFormFields() As ArrayList = {
        New ArrayList From {"TIN", "AYear", "Date", "Date"},
        New ArrayList From {"11", "9", "10", "10"},
        New ArrayList From {"Dealer TIN", "Assessment Year", "Taxperiod begin from ", "Taxpriod ending on "},
        New ArrayList From {"tin", "assessment_year", "TaxperiodStarton", "TaxperiodEndon"}}

    <Fact>
    Public Sub TheMainFormPadsATenDigitTinAndReportsTheLineOfAFailingField()
        Dim Good As String = OutputFolder()
        ' The 10-digit TIN "9123456789" and the date "1/4/2009" pass, and the XML shows them
        ' padded to "09123456789" and "01/04/2009".
        Assert.True(Validate.ChkMainForm(Table({"Dealer TIN", "9123456789"}, {"Assessment Year", "2009-2010"}, {"From", "1/4/2009"}, {"To", "31/03/2010"}), MainFormFields(0), MainFormFields(1), MainFormFields(2), MainFormFields(3), "Main_Form", Good))
        Dim Xml As String = File.ReadAllText(Path.Combine(Good, "XML", "Form52AMainForm.xml"))
        Assert.Contains("<tin>09123456789</tin>", Xml)
        Assert.Contains("<TaxperiodStarton>01/04/2009</TaxperiodStarton>", Xml)

        Dim Bad As String = OutputFolder()
        ' RowErrMain and ColErrMain are shared lists that earlier checks may have filled, so they
        ' are cleared before counting this check's entries.
        Validate.RowErrMain.Clear()
        Validate.ColErrMain.Clear()
        Assert.False(Validate.ChkMainForm(Table({"Dealer TIN", "09123456789"}, {"Assessment Year", "2009-2011"}, {"From", "01/04/2009"}, {"To", "31/03/2010"}), MainFormFields(0), MainFormFields(1), MainFormFields(2), MainFormFields(3), "Main_Form", Bad))
        Assert.StartsWith("Errors in Line Number : 3", File.ReadAllText(Path.Combine(Bad, "Form52AErrors", "Form52AMain_Form.txt")))
        Assert.Equal({1}, Validate.RowErrMain.Cast(Of Integer)())
        Assert.Equal({1}, Validate.ColErrMain.Cast(Of Integer)())
        Assert.False(File.Exists(Path.Combine(Bad, "XML", "Form52AMainForm.xml")))
    End Sub

    <Fact>
    Public Sub AMainFormAmountIsMeasuredAgainstItsOwnLength()
        Dim Fields As New ArrayList From {"TIN", "AYear", "Number"}
        Dim Lengths As New ArrayList From {"11", "9", "18"}
        Dim Names As New ArrayList From {"Dealer TIN", "Assessment Year", "Amount"}
        Dim Tags As New ArrayList From {"tin", "assessment_year", "amount"}
        ' The amount has 10 digits and passes with its own entry of 18 in Lengths.
        Assert.True(Validate.ChkMainForm(Table({"Dealer TIN", "09123456789"}, {"Assessment Year", "2009-2010"}, {"Amount", "1234567890"}), Fields, Lengths, Names, Tags, "Main_Form", OutputFolder()))
    End Sub

    <Fact>
    Public Sub TheGridCheckPadsDatesAndMarksEachFailingCell()
        Dim Folder As String = OutputFolder()
        Validate.RowErrAnnx7a.Clear()
        Validate.ColErrAnnx7a.Clear()
        ' The grid check reads one record per row, so these lists run across the nine columns
        ' instead of down the rows.
        Dim Fields As New ArrayList From {"TIN", "AYear", "Char", "Number", "Char", "Date", "Char", "Char", "Char"}
        Dim Lengths As New ArrayList From {"11", "9", "3", "18", "20", "10", "200", "250", "250"}
        Dim Names As New ArrayList From {"Dealer TIN", "Assessment Year", "Month", "Amount", "TC Number", "Date", "Name of Bank", "Name  of  the  Branch", "Address  of  the  Branch"}
        Dim Tags As New ArrayList From {"DealerTin", "AssYear", "Month", "Amount", "TCno", "Date", "BankName", "Name_Branch", "Address_Branch"}
        Dim Sheet As DataTable = Table({"09123456789", "2009-2010", "Apr", "500", "TC1", "1/4/2009", "Bank", "Branch", "Road"})
        Assert.True(Validate.CheckGridValues(Sheet, Fields, Lengths, Names, Tags, "Annexure_7a", Folder))
        Assert.Contains("<Date>01/04/2009</Date>", File.ReadAllText(Path.Combine(Folder, "XML", "Form52AAnnexure7a.xml")))

        Validate.fso1 = New Scripting.FileSystemObject
        ' In the second row, "April" is 5 characters against the Month maximum of 3, and "5x" is
        ' not numeric in Amount. Each failing cell adds its own pair, giving rows {1, 1} and
        ' columns {2, 3}.
        Sheet.Rows.Add("09123456789", "2009-2010", "April", "5x", "TC2", "01/04/2009", "Bank", "Branch", "Road")
        Assert.False(Validate.CheckGridValues(Sheet, Fields, Lengths, Names, Tags, "Annexure_7a", Folder))
        Assert.Equal({1, 1}, Validate.RowErrAnnx7a.Cast(Of Integer)())
        Assert.Equal({2, 3}, Validate.ColErrAnnx7a.Cast(Of Integer)())
    End Sub

    <Fact>
    Public Sub AWorkbookIsValidOnlyWithTheMarkerAfterTheLastColumn()
        ' The main form's header has two field columns with the marker after them, so 2 passes and
        ' 1 fails. Annexure_1 holds only one empty cell, and asking for column 7 there throws
        ' instead of returning False.
        Dim File As String = WriteWorkbook(New Dictionary(Of String, String()()) From {{"Main_Form", ValidationTests.MainForm}, {"Annexure_1", {New String() {""}}}})
        Assert.True(Validate.ChkValidExcelFile(File, "Main_Form", 2))
        Assert.False(Validate.ChkValidExcelFile(File, "Main_Form", 1))
        Assert.ThrowsAny(Of Exception)(Function() Validate.ChkValidExcelFile(File, "Annexure_1", 7))
    End Sub

End Class
