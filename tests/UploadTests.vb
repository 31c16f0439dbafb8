''' <summary>
''' Uploads against the running upload service stand-in, through the window's own handlers:
''' uploading a new return, pending files on a receipt, signing, registering a certificate and the
''' acknowledgement report.
''' </summary>
Public Class UploadTests
    Implements IDisposable

    ''' <summary>
    ''' The service accepts Password for Tin, and the refusal cases vary one or the other.
    ''' </summary>
    Private Const Tin As String = "09123456789"
    Private Const Password As String = "dealer52"

    ''' <summary>
    ''' Each test gets a new instance that xUnit disposes afterwards, so every window opened by the
    ''' helpers is closed here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseWindows()
    End Sub

    ''' <summary>
    ''' Validates a new workbook's Main Form and Annexure 8, and its Branch Detail when asked,
    ''' through the window's handlers, and gives the folder of the XML files made.
    ''' </summary>
    Friend Shared Function MakeXmlFolder(ByVal DealerTin As String, ByVal Year As String, ByVal AnnexureYear As String, Optional ByVal WithBranches As Boolean = False) As String
        ' AnnexureYear is separate from Year so that a test can make Annexure 8 disagree with the
        ' main form. Branch_Detail is always written but is only validated when WithBranches is
        ' set.
        Dim Sheets As New Dictionary(Of String, String()()) From {
            {"Main_Form", Sheet(2, {"Dealer TIN", DealerTin}, {"Assessment Year", Year}, {"Taxperiod begin from", "01/04/2009"}, {"Taxperiod ending on", "31/03/2010"})},
            {"Annexure_8", Sheet(7, {DealerTin, AnnexureYear, "1000", "200", "800", "800", "0"})},
            {"Branch_Detail", Sheet(4, {DealerTin, Year, "Branch One", "Station Road"})}}
        Dim File As String = WriteWorkbook(Sheets)
        ' Click raises each handler directly, so validation is done before the next line runs.
        ' Disposing the window afterwards leaves the files it wrote in place.
        Using Window As MenuPage = OpenWindow("D")
            ValidationTests.SelectWorkbook(Window, File)
            Click(Window.LinkMainForm)
            Click(Window.lnkAnnexure8)
            If WithBranches Then Click(Window.lnkBranchDetail)
        End Using
        ' The handlers write their XML into a folder next to the workbook, and WriteWorkbook makes
        ' a new folder on every call, so each result is a fresh XML folder.
        Return Path.Combine(Path.GetDirectoryName(File), "XML")
    End Function

    ''' <summary>
    ''' Uploads the folder as a new return with "Upload Files", the XML folder chosen with Browse,
    ''' answering the tool's questions with Answer; gives the window and the messages shown.
    ''' </summary>
    Private Shared Function UploadNewReturn(ByVal XmlFolder As String, ByVal DealerPassword As String, ByVal Answer As DialogResult, Optional ByVal Certificate As TestCertificate = Nothing) As Tuple(Of MenuPage, List(Of String))
        Dim Window As MenuPage = OpenWindow("D")
        Window.TabControl1.SelectedTab = Window.TabPage2
        Window.txtPwd.Text = DealerPassword
        Window.txtPan.Text = "ABCDE1234F"
        ' The path is set before Browse so that DialogAnswers, pressing OK, makes the folder
        ' dialog return it.
        Window.OpenFolder.SelectedPath = XmlFolder
        ' Answer is given to every message box shown during both Browse and Upload. For example,
        ' the repeated-upload test answers Yes to the question about an existing receipt.
        Using Answers As New DialogAnswers(Answer)
            Click(Window.btnBrowse)
            ' With a certificate, signing is switched on and its combo item is chosen by matching
            ' serial number and thumbprint.
            If Certificate IsNot Nothing Then
                Window.CheckBox1.Checked = True
                Window.CMBNew_DigiSign.SelectedIndex = Certificate.IndexIn(Window.CMBNew_DigiSign)
            End If
            Click(Window.btnUpload)
            ' The tuple is built before Dispose stops the timer. The window stays open for the
            ' test to read, and the class's Dispose closes it.
            Return Tuple.Create(Window, Answers.Messages)
        End Using
    End Function

    Private Shared Function NewReceipt() As String
        Return UploadNewReturn(MakeXmlFolder(Tin, "2009-2010", "2009-2010"), Password, DialogResult.No).Item1.lblRcpt.Text
    End Function

    <Fact>
    Public Sub ADealerUploadsANewReturnAndGetsItsReceiptNumber()
        Dim Upload = UploadNewReturn(MakeXmlFolder(Tin, "2009-2010", "2009-2010"), Password, DialogResult.No)
        Assert.Matches("^[0-9]{14}$", Upload.Item1.lblRcpt.Text)
        Assert.Contains(">> Main Form : Success", Upload.Item1.lblRcptMsg.Text)
        Assert.Contains(">> Form LIIA Annexure 8 : Success", Upload.Item1.lblRcptMsg.Text)
    End Sub

    <Fact>
    Public Sub ASecondUploadOfThePeriodIsOfferedTheExistingReceipt()
        Dim XmlFolder As String = MakeXmlFolder(Tin, "2009-2010", "2009-2010")
        Dim First As String = UploadNewReturn(XmlFolder, Password, DialogResult.Yes).Item1.lblRcpt.Text
        Dim Second = UploadNewReturn(XmlFolder, Password, DialogResult.Yes)
        Assert.Equal(First, Second.Item1.lblRcpt.Text)
        Assert.StartsWith("Receipt Number " & First & " already exist for this period.", Second.Item2.Single())
        Assert.Contains(">> Form LIIA Annexure 8 : Success", Second.Item1.lblRcptMsg.Text)
    End Sub

    <Theory>
    <InlineData(Tin, "wrong", "Invalid e-Return Password")>
    <InlineData("09000000001", Password, "You are a New User")>
    Public Sub ANewReturnIsRefusedToAWrongDealerOrPassword(ByVal DealerTin As String, ByVal DealerPassword As String, ByVal Refusal As String)
        ' Whether the password is wrong or the TIN is unknown, the refusal appears in lblRcptMsg
        ' and no receipt number is shown.
        Dim Upload = UploadNewReturn(MakeXmlFolder(DealerTin, "2009-2010", "2009-2010"), DealerPassword, DialogResult.No)
        Assert.Contains(Refusal, Upload.Item1.lblRcptMsg.Text)
        Assert.Equal("", Upload.Item1.lblRcpt.Text)
    End Sub

    <Theory>
    <InlineData("", "2009-2010", "Please Enter e-Return Password")>
    <InlineData(Password, "2010-2011", ">> Tin Number/Assessment Year in Annexure-8c Sheet does not Match with Main Form.")>
    Public Sub NothingIsUploadedWithoutPasswordOrWithSheetsOfAnotherYear(ByVal DealerPassword As String, ByVal AnnexureYear As String, ByVal Message As String)
        ' Both cases stop before anything is sent. The first message box text starts with the
        ' reason, and lblRcptMsg stays empty. In the second case the annexure year is 2010-2011
        ' against the main form's 2009-2010.
        Dim Upload = UploadNewReturn(MakeXmlFolder(Tin, "2009-2010", AnnexureYear), DealerPassword, DialogResult.OK)
        Assert.StartsWith(Message, Upload.Item2.First())
        Assert.Equal("", Upload.Item1.lblRcptMsg.Text)
    End Sub

    <Theory>
    <InlineData("D", Password, ">> Form LIIA Branch Detail : Success")>
    <InlineData("C", "", ">> Form LIIA Branch Detail : Success")>
    <InlineData("F", "centre52", ">> Form LIIA Branch Detail : Success")>
    <InlineData("D", "", ">> Form LIIA Branch Detail : Invalid e-Return Password")>
    <InlineData("F", "wrong", ">> Form LIIA Branch Detail : Invalid e-Return Password")>
    Public Sub PendingFilesGoUpOnTheReceiptNumber(ByVal UserType As String, ByVal UserPassword As String, ByVal Answer As String)
        ' A real receipt is made first, so the outcome depends only on the user type and password.
        Dim ReceiptNo As String = NewReceipt()
        Dim Window As MenuPage = OpenWindow(UserType)
        Window.TabControl1.SelectedTab = Window.TabPage3
        Window.txtURcpt.Text = ReceiptNo
        Window.txtUPwd.Text = UserPassword
        Window.txtFCUP_UserId.Text = "FC0001"
        ' The same value fills both the dealer password box and the FCUP password box. In these
        ' cases, C succeeds with no password, D needs the dealer password, and F is refused with a
        ' wrong one.
        Window.txtFCUP_Pwd.Text = UserPassword
        ' WithBranches makes sure a Branch Detail file is present, since that is the line the
        ' assertion looks for.
        Window.FolderBrowserDialog1.SelectedPath = MakeXmlFolder(Tin, "2009-2010", "2009-2010", WithBranches:=True)
        ' Button3 is clicked while DialogAnswers is live, so any dialog it opens is confirmed with
        ' the preset folder. Button4 then uploads.
        Using New DialogAnswers()
            Click(Window.Button3)
            Click(Window.Button4)
        End Using
        Assert.Contains(Answer, Window.txtmsg1.Text)
    End Sub

    <Fact>
    Public Sub PendingFilesNeedAnExistingReceiptNumber()
        Dim Window As MenuPage = OpenWindow("D")
        Window.TabControl1.SelectedTab = Window.TabPage3
        ' The number has the 14-digit shape of a receipt but was never issued, and the folder is
        ' typed in directly without browsing. The refusal is reported for each file.
        Window.txtURcpt.Text = "19990101000001"
        Window.txtUPwd.Text = Password
        Window.txtXMLFold.Text = MakeXmlFolder(Tin, "2009-2010", "2009-2010")
        Click(Window.Button4)
        Assert.Contains(">> Form LIIA Annexure 8 : Receipt Number does not exist.", Window.txtmsg1.Text)
    End Sub

    <Fact>
    Public Sub ASignedReturnGoesUpOnceItsCertificateIsRegistered()
        ' The certificate sits in the current user's My store only inside this Using block, so the
        ' registration it gets here applies to a certificate that is removed afterwards.
        Using Certificate As New TestCertificate
            Dim XmlFolder As String = MakeXmlFolder(Tin, "2009-2010", "2009-2010")
            Dim Unregistered = UploadNewReturn(XmlFolder, Password, DialogResult.No, Certificate)
            Assert.Contains("This Digital Signature is not registered for the TIN.", Unregistered.Item1.lblRcptMsg.Text)

            ' The same XML folder that was refused unsigned-for-this-TIN now gets a 14-digit
            ' receipt, once registration succeeds.
            Assert.Equal({"Digital Signature registered successfully."}, RegisterCertificate(Certificate, Password).Item2)
            Dim Signed = UploadNewReturn(XmlFolder, Password, DialogResult.No, Certificate)
            Assert.Matches("^[0-9]{14}$", Signed.Item1.lblRcpt.Text)
            Assert.Contains(">> Form LIIA Annexure 8 : Success", Signed.Item1.lblRcptMsg.Text)
        End Using
    End Sub

    Private Shared Function RegisterCertificate(ByVal Certificate As TestCertificate, ByVal DealerPassword As String) As Tuple(Of MenuPage, List(Of String))
        Dim Window As MenuPage = OpenWindow("D")
        Window.TabControl1.SelectedTab = Window.TabPage4
        Window.txt_tindr.Text = Tin
        Window.txtDCPwd.Text = DealerPassword
        ' The certificate box is looked up by name among GroupBox11's controls. If IndexIn finds
        ' no item, it returns -1, which leaves no certificate selected.
        Dim Certificates As ComboBox = CType(Window.GroupBox11.Controls("ComboBox4"), ComboBox)
        Certificates.SelectedIndex = Certificate.IndexIn(Certificates)
        Using Answers As New DialogAnswers()
            Click(Window.btn_registerdc)
            Return Tuple.Create(Window, Answers.Messages)
        End Using
    End Function

    <Fact>
    Public Sub RegisteringACertificateShowsItsDetailsAndTheAnswer()
        Using Certificate As New TestCertificate
            ' The wrong password comes first so that it cannot register the certificate. The third
            ' attempt then shows that a second registration of the same certificate is refused.
            Dim Wrong = RegisterCertificate(Certificate, "wrong")
            Assert.Equal({"Invalid e-Return Password. Please enter the correct password."}, Wrong.Item2)
            Dim Registered = RegisterCertificate(Certificate, Password)
            Assert.Equal({"Digital Signature registered successfully."}, Registered.Item2)
            ' After registration, GroupBox4 shows the certificate's thumbprint and its simple
            ' name.
            Assert.Equal(Certificate.Certificate.Thumbprint, Registered.Item1.GroupBox4.Controls("lbl_thumbprint").Text)
            Assert.Equal(Certificate.Certificate.GetNameInfo(X509NameType.SimpleName, False), Registered.Item1.GroupBox4.Controls("lbl_friendlyName").Text)
            Assert.Equal({"This Digital Signature is already registered for the TIN."}, RegisterCertificate(Certificate, Password).Item2)
        End Using
    End Sub

    <Theory>
    <InlineData("C", "", "")>
    <InlineData("F", "FC0001", "centre52")>
    Public Sub TheAcknowledgementOfAReceiptIsPrintedOnTheDesktop(ByVal UserType As String, ByVal UserId As String, ByVal UserPassword As String)
        Dim ReceiptNo As String = NewReceipt()
        Dim Messages As List(Of String) = PrintAcknowledgement(UserType, ReceiptNo, UserId, UserPassword)
        Assert.Equal({"Report Has been saved on your Desktop.!!"}, Messages)
        ' The report goes to the desktop as "Acknowledgement_" followed by the receipt number and
        ' ".pdf".
        Dim Report As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "Acknowledgement_" & ReceiptNo & ".pdf")
        Dim Reader As New iTextSharp.text.pdf.PdfReader(Report)
        ' The raw content of page 1 is read as ASCII, where PDF text appears as literal strings in
        ' parentheses. That is why the expected texts are wrapped in "(" and ")".
        Dim Page As String = Text.Encoding.ASCII.GetString(Reader.GetPageContent(1))
        Reader.Close()
        ' The report is deleted before the assertions, so a failing assertion does not leave it on
        ' the desktop.
        File.Delete(Report)
        Assert.Contains("(Receipt Number : " & ReceiptNo & ")", Page)
        Assert.Contains("(Form52AMain)", Page)
        Assert.Contains("(Form52AAnnexure8)", Page)
    End Sub

    <Theory>
    <InlineData("19990101000001", "FC0001", "centre52", "Records Not Found...!!!")>
    <InlineData("", "FC0001", "wrong", "Records Not Found...!!!")>
    <InlineData("1234", "FC0001", "centre52", "Invalid Receipt No.")>
    Public Sub NoAcknowledgementForAnUnknownReceiptOrAWrongPassword(ByVal ReceiptNo As String, ByVal UserId As String, ByVal UserPassword As String, ByVal Message As String)
        ' An empty ReceiptNo is replaced by a newly issued one, so the wrong-password case is
        ' refused on a receipt that does exist. "1234" is refused for its form before any lookup.
        If ReceiptNo = "" Then ReceiptNo = NewReceipt()
        Assert.Equal({Message}, PrintAcknowledgement("F", ReceiptNo, UserId, UserPassword))
    End Sub

    Private Shared Function PrintAcknowledgement(ByVal UserType As String, ByVal ReceiptNo As String, ByVal UserId As String, ByVal UserPassword As String) As List(Of String)
        Dim Window As MenuPage = OpenWindow(UserType)
        Window.TabControl1.SelectedTab = Window.TabPage6
        Window.txtRptReceiptNo.Text = ReceiptNo
        Window.txtRptNFCID.Text = UserId
        Window.txtRptNFCpwd.Text = UserPassword
        Using Answers As New DialogAnswers()
            Click(Window.btnRptAck)
            Return Answers.Messages
        End Using
    End Function

    <Fact>
    Public Sub TheServiceTellsAnOutdatedToolVersion()
        ' The service client is called directly. The tool's own ToolVersion is accepted and
        ' "TOOL5.0" is not.
        Dim Service As New FileUpload.UploadXMLFile_Form52
        Assert.True(Service.IsUpdatedTool("LOADFORM52AXMLFILE", MenuPage.ToolVersion))
        Assert.False(Service.IsUpdatedTool("LOADFORM52AXMLFILE", "TOOL5.0"))
    End Sub

End Class
