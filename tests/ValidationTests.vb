
''' <summary>
''' Choosing the workbook, validating its sheets into XML and ZIP or an error report,
''' and correcting a failed sheet in the grid; each through the window's own handlers.
''' </summary>
Public Class ValidationTests
    Implements IDisposable

    ''' <summary>
    ''' Sheet(2, ...) puts the marker at header index 2, after the two field columns. The workbook
    ''' test and AWorkbookWithoutTheMarkerIsInvalid rely on that position.
    ''' </summary>
    Friend Shared ReadOnly MainForm As String()() = Sheet(2, {"Dealer TIN", "09123456789"}, {"Assessment Year", "2009-2010"}, {"Taxperiod begin from", "01/04/2009"}, {"Taxperiod ending on", "31/03/2010"})
    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test starts with its own window of user
    ''' type "D", which Dispose closes.
    ''' </summary>
    Private ReadOnly Window As MenuPage = OpenWindow("D")

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseWindows()
    End Sub

    ''' <summary>
    ''' Chooses the workbook with "Select Excel File to ZIP", as its user does.
    ''' </summary>
    Friend Shared Sub SelectWorkbook(ByVal Window As MenuPage, ByVal File As String)
        ' The file name is set first so that DialogAnswers, pressing Open, makes the dialog return
        ' this file.
        Window.OpenFileDialog1.FileName = File
        Using New DialogAnswers()
            Click(Window.LinkLabel1)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingTheWorkbookShowsItAndKeepsItsFolder()
        Dim File As String = WriteWorkbook(New Dictionary(Of String, String()()) From {{"Main_Form", MainForm}})
        SelectWorkbook(Window, File)
        Assert.Equal(File, Window.TextBox1.Text)
        Assert.Equal(Path.GetDirectoryName(File), Validate.DIRName)

        ' With Cancel, neither TextBox1 nor DIRName takes the new file name, even though the
        ' dialog was given one.
        Window.OpenFileDialog1.FileName = Path.Combine(Path.GetTempPath(), "ReturnForm52A.xlsx")
        Using New DialogAnswers(DialogResult.Cancel)
            Click(Window.LinkLabel1)
        End Using
        Assert.Equal(File, Window.TextBox1.Text)
        Assert.Equal(Path.GetDirectoryName(File), Validate.DIRName)
    End Sub

    <Fact>
    Public Sub AGoodMainFormGivesItsXmlAndPasswordZip()
        Dim File As String = WriteWorkbook(New Dictionary(Of String, String()()) From {{"Main_Form", MainForm}})
        SelectWorkbook(Window, File)
        Click(Window.LinkMainForm)
        Dim Folder As String = Path.GetDirectoryName(File)
        Assert.Equal("Success", Window.Linkmain.Text)
        Assert.Contains("<tin>09123456789</tin>", IO.File.ReadAllText(Path.Combine(Folder, "XML", "Form52AMainForm.xml")))
        ' The ZIP must hold exactly one entry, the XML file, and that entry must be encrypted.
        Using Zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(Path.Combine(Folder, "ZIP", "Form52AMainForm.zip"))
            Assert.Equal("Form52AMainForm.xml", Zip.Entries.Single().FileName)
            Assert.True(Zip.Entries.Single().UsesEncryption)
        End Using
        Assert.False(IO.File.Exists(Path.Combine(Folder, "Form52AErrors", "Form52AMain_Form.txt")))
    End Sub

    <Fact>
    Public Sub AGoodAnnexure8GivesItsXmlAndZip()
        Dim File As String = WriteWorkbook(New Dictionary(Of String, String()()) From {{"Annexure_8", Sheet(7, {"09123456789", "2009-2010", "1000", "200", "800", "800", "0"})}})
        SelectWorkbook(Window, File)
        Click(Window.lnkAnnexure8)
        Dim Folder As String = Path.GetDirectoryName(File)
        Assert.Equal("Success", Window.LinkAnnx8.Text)
        Assert.True(Window.PB12.Visible)
        Assert.Contains("<Net_payable>800</Net_payable>", IO.File.ReadAllText(Path.Combine(Folder, "XML", "Form52AAnnexure8.xml")))
        Assert.True(IO.File.Exists(Path.Combine(Folder, "ZIP", "Form52AAnnexure8.zip")))
    End Sub

    <Fact>
    Public Sub AnAnnexureWithABadCellGivesItsErrorReportInsteadOfXml()
        Dim File As String = WriteWorkbook(New Dictionary(Of String, String()()) From {{"Annexure_1", Sheet(7, {"09123456789", "2009-2010", "A1", "Goods", "100", "0", "0"}, {"09123456789", "2009-2010", "A2", "Goods", "-5", "0", "0"})}})
        SelectWorkbook(Window, File)
        Click(Window.lnkAnnexure1)
        Dim Folder As String = Path.GetDirectoryName(File)
        Assert.Equal("Remove Errors", Window.LinkAnnx1.Text)
        ' A failed sheet's picture box shows its own ErrorImage.
        Assert.Same(Window.PB2.ErrorImage, Window.PB2.Image)
        Dim Report As String = IO.File.ReadAllText(Path.Combine(Folder, "Form52AErrors", "Form52AAnnexure_1.txt"))
        Assert.Contains("Errors in Line Number : 3", Report)
        Assert.Contains("Vat goods Amount cannot be Negative", Report)
        Assert.False(IO.File.Exists(Path.Combine(Folder, "XML", "Form52AAnnexure1.xml")))
    End Sub

    <Fact>
    Public Sub AFailedSheetIsCorrectedInTheGridIntoItsXmlAndZip()
        ' The grid colours cells from the shared Branch Detail error lists, so earlier entries are
        ' cleared first.
        Validate.RowErrBranchDetail.Clear()
        Validate.ColErrBranchDetail.Clear()
        ' The 10-digit TIN in the first row is padded rather than refused. The "#" in "Branch #2"
        ' makes the second row's name the only failing cell.
        Dim File As String = WriteWorkbook(New Dictionary(Of String, String()()) From {{"Branch_Detail", Sheet(4, {"9123456789", "2009-2010", "Branch One", "Near <Clock> Tower"}, {"09123456789", "2009-2010", "Branch #2", "Mall Road"})}})
        SelectWorkbook(Window, File)
        Click(Window.lnkBranchDetail)
        Assert.Equal("Remove Errors", Window.Linkbranchdetail.Text)

        Click(Window.Linkbranchdetail)
        Dim Grid As GridData = Application.OpenForms.OfType(Of GridData)().Single()
        ' DataGridView's Item takes the column first. The failing cell (column 2, row 1) is red,
        ' and the first cell of its row is CornflowerBlue, while the good row's first cell is not.
        Assert.Equal(Color.Red, Grid.DataGridView1.Item(2, 1).Style.BackColor)
        Assert.Equal(Color.CornflowerBlue, Grid.DataGridView1.Item(0, 1).Style.BackColor)
        Assert.NotEqual(Color.CornflowerBlue, Grid.DataGridView1.Item(0, 0).Style.BackColor)

        ' BtnChkData checks the edited grid again, so the corrected name reaches the XML and ZIP.
        ' No error report is left afterwards.
        Grid.DataGridView1.Item(2, 1).Value = "Branch Two"
        Click(Grid.BtnChkData)
        Dim Folder As String = Path.GetDirectoryName(File)
        Assert.Equal(Color.Green, Grid.lblErr.ForeColor)
        Assert.Contains("<BranchName>Branch Two</BranchName>", IO.File.ReadAllText(Path.Combine(Folder, "XML", "Form52ABranchDetail.xml")))
        ' The address read back through an XML parser equals the original text, so its angle
        ' brackets were escaped rather than written as tags.
        Assert.Equal("Near <Clock> Tower", WrittenValue(Path.Combine(Folder, "XML", "Form52ABranchDetail.xml"), "BranchAddress"))
        Assert.True(IO.File.Exists(Path.Combine(Folder, "ZIP", "Form52ABranchDetail.zip")))
        Assert.False(IO.File.Exists(Path.Combine(Folder, "Form52AErrors", "Form52ABranch_Detail.txt")))
    End Sub

    <Fact>
    Public Sub ATextWithAngleBracketsIsWrittenAsWellFormedXml()
        Dim File As String = WriteWorkbook(New Dictionary(Of String, String()()) From {{"Branch_Detail", Sheet(4, {"09123456789", "2009-2010", "Branch One", "Near <Clock> Tower"})}})
        SelectWorkbook(Window, File)
        Click(Window.lnkBranchDetail)
        Assert.Equal("Near <Clock> Tower", WrittenValue(Path.Combine(Path.GetDirectoryName(File), "XML", "Form52ABranchDetail.xml"), "BranchAddress"))
    End Sub

    ''' <summary>
    ''' The text of the first element of that name in an XML file that the program wrote.
    ''' </summary>
    Private Shared Function WrittenValue(ByVal File As String, ByVal Tag As String) As String
        Dim Written As New Xml.XmlDocument
        ' Load throws on a file that is not well-formed, and index 0 throws when no element has
        ' that name, so either case fails the calling test.
        Written.Load(File)
        Return Written.GetElementsByTagName(Tag)(0).InnerText
    End Function

    <Fact>
    Public Sub AWorkbookUnderAnotherNameIsRefusedBeforeAnyFolderIsMade()
        Dim File As String = WriteWorkbook(New Dictionary(Of String, String()()) From {{"Main_Form", MainForm}})
        Dim Renamed As String = Path.Combine(Path.GetDirectoryName(File), "Return.xlsx")
        ' Only the file name changes, and the content is the same valid main form. The refusal
        ' must come before any XML folder is created next to it.
        IO.File.Move(File, Renamed)
        SelectWorkbook(Window, Renamed)
        Using Answers As New DialogAnswers()
            Click(Window.LinkMainForm)
            Assert.Equal({"Sorry, Incorrect file selected"}, Answers.Messages)
        End Using
        Assert.False(Directory.Exists(Path.Combine(Path.GetDirectoryName(File), "XML")))
    End Sub

    <Fact>
    Public Sub AWorkbookWithoutTheMarkerIsInvalid()
        ' Each row is copied so that replacing the marker does not change the shared MainForm used
        ' by other tests.
        Dim OldTemplate As String()() = MainForm.Select(Function(Row) Row.ToArray()).ToArray()
        OldTemplate(0)(2) = "VERSION5"
        SelectWorkbook(Window, WriteWorkbook(New Dictionary(Of String, String()()) From {{"Main_Form", OldTemplate}}))
        Click(Window.LinkMainForm)
        Assert.StartsWith("Invalid Excel File", Window.lblerr.Text)
        Assert.Equal("Pending", Window.Linkmain.Text)
    End Sub

    <Fact>
    Public Sub AnEmptySheetGivesNoFiles()
        ' Sheet(4) with no rows has only its header. Directory.GetFiles throws if the folder is
        ' missing, so the test also requires an XML folder to be made, just with no files in it.
        Dim File As String = WriteWorkbook(New Dictionary(Of String, String()()) From {{"Branch_Detail", Sheet(4)}})
        SelectWorkbook(Window, File)
        Click(Window.lnkBranchDetail)
        Assert.Equal("No Data Found..", Window.Linkbranchdetail.Text)
        Assert.Empty(Directory.GetFiles(Path.Combine(Path.GetDirectoryName(File), "XML")))
    End Sub

End Class
