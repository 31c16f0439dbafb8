Imports System.Security.Cryptography
Imports ReturnForm52A.DefaultMod
Imports System.Xml
Imports System.IO
Imports CAPICOM

Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sent to IsUpdatedTool and to every upload call, so the service can compare it with its
    ''' newest tool.
    ''' </summary>
    Public Const ToolVersion As String = "TOOL6.0"

    ''' <summary>
    ''' Shapes the form for user type "F", "C" or "D" by removing tab pages and hiding group boxes.
    ''' Any other value leaves the form as designed. The GroupBoxCSC and GroupBoxFC visibility set
    ''' here later decides lblIsValid in Button4_Click and which credentials UploadXMLFiles hashes.
    ''' </summary>
    Friend Sub SetUserType(ByVal UserType As String)
        If UserType = "F" Then
            ' Type "F" keeps the FC groups and the CSC page, but hides the dealer and CSC groups.
            TabControl1.TabPages.Remove(TabPage2)
            TabPage3.Text = "Upload Files"
            Label24.Text = "              Upload Files"
            Label24.TextAlign = ContentAlignment.MiddleCenter
            GroupBoxDealer.Visible = False
            GroupBoxCSC.Visible = False
            GroupBoxCSCRPT.Visible = False
            Label18.Text = "Please enter Temporary Receipt Number :"
        ElseIf UserType = "C" Then
            ' Type "C" keeps only the CSC groups among the three user groups.
            TabControl1.TabPages.Remove(TabPage2)
            TabControl1.TabPages.Remove(TabPage7)
            GroupBoxDealer.Visible = False
            GroupBoxFC.Visible = False
            GroupBoxFCRPT.Visible = False
        ElseIf UserType = "D" Then
            ' Type "D" keeps the dealer group and hides the CSC and FC groups.
            TabControl1.TabPages.Remove(TabPage6)
            TabControl1.TabPages.Remove(TabPage7)
            GroupBoxCSC.Visible = False
            GroupBoxFC.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Hands the start's user type, the first command-line argument (D when none is given), to
    ''' SetUserType, and lists the current user's certificates in the three certificate boxes.
    ''' </summary>
    Private Sub MenuPage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUserType(If(My.Application.CommandLineArgs.Count > 0, My.Application.CommandLineArgs(0), "D"))
        ' Mono leaves the page that takes a removed selected page's place hidden.
        TabControl1.SelectedTab.Show()
        ' The list is built once and its items are shared by all three combos. Setting index 0
        ' starts each combo on the placeholder, and for ComboBox4 it also fires the handler that
        ' disables btn_registerdc.
        Dim Items() As ListItem = GetCertificateItems().ToArray()
        For Each Combo As ComboBox In {CMBNew_DigiSign, CmbPendingDigiSign, ComboBox4}
            Combo.Items.AddRange(Items)
            Combo.SelectedIndex = 0
        Next
    End Sub

    ''' <summary>
    ''' Mono stacks a page's frame group box over the controls added before it, and over a label that
    ''' grows from no width, hiding them; once the page is shown, and when such a label grows, the
    ''' page's controls are stacked again in their own order.
    ''' </summary>
    Private Sub RestackPage(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged, lblRcpt.SizeChanged, lblmsg.SizeChanged
        ' ToList takes a snapshot because BringToFront reorders the collection during the loop.
        ' Going from last to first and bringing each control forward leaves the first one on top,
        ' which restores the collection's own z-order.
        For Each Child As Control In TabControl1.SelectedTab.Controls.Cast(Of Control)().Reverse().ToList()
            Child.BringToFront()
        Next
    End Sub

    ''' <summary>
    ''' Uploads a new return. It first sends the main form to get or reuse a receipt number, then
    ''' sends each annexure and the branch detail against that receipt through UploadXMLFiles.
    ''' </summary>
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        If Len(Trim(txtPwd.Text)) = 0 Then
            MsgBox("Please Enter e-Return Password")
            Exit Sub
        End If

        If Len(Trim(txtPan.Text)) = 0 Then
            MsgBox("Please Enter PAN Number")
            Exit Sub
        End If

        If Len(Trim(txtXml.Text)) = 0 Then
            MsgBox("Please Select XML Folder")
            Exit Sub
        End If

        ' A False result from ValidateExcelData for the folder stops the upload before any
        ' certificate or service call.
        If ValidateExcelData(Trim(txtXml.Text)) = False Then
            Exit Sub
        End If

        ' ThumbPrint and strSerialNumber have no initial value, so they are passed as Nothing when
        ' signing is off or no certificate matches.
        Dim IsSigned As Boolean
        Dim strSerialNumber, ThumbPrint As String
        Dim s As String = String.Empty
        Dim strSubjectName As String = String.Empty

        If CheckBox1.Checked = True Then
            IsSigned = True

            If CMBNew_DigiSign.SelectedIndex <> 0 Then

                Dim Store As New Store

                Store.Open(CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)

                ' As in Button4_Click, both the name and "serial,thumbprint" must match, and the
                ' last match wins.
                For Each oCert As Certificate In Store.Certificates
                    s = oCert.GetInfo(CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)
                    If Trim(CMBNew_DigiSign.SelectedItem.text) = Trim(s) And Trim(CMBNew_DigiSign.SelectedItem.value) = oCert.SerialNumber + "," + oCert.Thumbprint Then
                        ThumbPrint = oCert.Thumbprint
                        strSerialNumber = oCert.SerialNumber
                        strSubjectName = oCert.GetInfo(CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)
                    End If
                Next
                Store.Close()
            Else
                MsgBox("Please Select Digital Certificate")
                Exit Sub
            End If
        Else
            IsSigned = False
        End If

        If FileUploadRef.IsUpdatedTool("LOADFORM52AXMLFILE", ToolVersion) = False Then
            If MsgBox("New Version of Tool is available.This version of Tool may not be supported for Existing Returns." & vbCrLf & "Click YES to continue with this version and NO to abort.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                lblRcptMsg.Text = "File Upload has been Aborted."
                Exit Sub
            End If
        End If

        lblRcptMsg.Text = ""
        Dim Value As String = String.Empty
        Dim RndNo As String
        Dim HashValue As String

        ' This range value is used only for the main form. UploadXMLFiles draws its own for each
        ' annexure.
        RndNo = CStr(RandomNumber(100000, 999999))
        Dim rd As DirectoryInfo = New DirectoryInfo(Trim(txtXml.Text))
        Dim aryFi() As FileInfo = rd.GetFiles("*.xml")
        Dim fi As FileInfo
        lblmsg.Text = String.Empty
        ' The first loop handles only the main form, because the annexures in the second loop need
        ' the receipt number it produces.
        For Each fi In aryFi
            Dim CurrentDoc As New System.Xml.XmlDocument
            If UCase(fi.Name) = "FORM52AMAINFORM.XML" Then
                CurrentDoc.Load(fi.FullName)
                Dim rootMainS As XmlElement = CurrentDoc.DocumentElement
                Dim elemListMainS As XmlNodeList = rootMainS.GetElementsByTagName("Record")
                Dim DealerTin As String = elemListMainS(0).ChildNodes(0).InnerText.Trim
                ' The password is checked trimmed above but hashed here untrimmed. The TIN comes
                ' from the first child of the first Record.
                HashValue = UCase(GetMD5Hash(LCase(GetMD5Hash(txtPwd.Text + DealerTin)) + RndNo))

                ' An unregistered TIN stops the upload before anything is sent.
                If FileUploadRef.IsRegistered(DealerTin) = False Then
                    lblRcptMsg.Text = "You are a New User.Please visit http://comtaxup.nic.in and register in e-Return Filing." & vbCrLf
                    Exit Sub
                End If

                ' The first two children of the first Record go to the existing-return check. The
                ' reply is read as "receipt~True" or "receipt~False".
                Dim ExistingReturn As String = FileUploadRef.IsExistingReturnForm52(elemListMainS(0).ChildNodes(0).InnerText.Trim, elemListMainS(0).ChildNodes(1).InnerText.Trim, "Form52A")
                Dim ArrList As Array = ExistingReturn.Split("~")

                ' "False" and any answer other than "True" both start a new receipt. "True" lets
                ' the user choose between reusing the old receipt and starting a new one.
                If Trim(ArrList.GetValue(1)) = "False" Then
                    Value = FileUploadRef.New_UploadEReturnFile_Form52(CurrentDoc, RndNo, HashValue, ToolVersion, Trim(txtPan.Text), "LOADFORM52AXMLFILE", "Form52AMain", IsSigned, ThumbPrint, strSubjectName, strSerialNumber)
                ElseIf Trim(ArrList.GetValue(1)) = "True" Then
                    If (MsgBox("Receipt Number " + Trim(ArrList.GetValue(0)) + " already exist for this period." & vbCrLf & vbCrLf + "Click YES to Upload return on Existing Receipt Number " & vbCrLf + "Click No to Upload Return on New Receipt Number", MsgBoxStyle.YesNo, "Previous Receipt Found.")) = MsgBoxResult.Yes Then
                        ' The reused receipt is shown in lblRcpt, and the main form is re-sent on
                        ' it, with the form's IsValid field passed as the validity argument.
                        lblRcpt.Text = Trim(ArrList.GetValue(0))
                        Value = FileUploadRef.New_UploadRemXmlFile_Form52(CurrentDoc, Trim(lblRcpt.Text), "LOADFORM52AXMLFILE", "Form52AMain", ToolVersion, HashValue, RndNo, IsValid, IsSigned, ThumbPrint, strSubjectName, strSerialNumber)
                    Else
                        Value = FileUploadRef.New_UploadEReturnFile_Form52(CurrentDoc, RndNo, HashValue, ToolVersion, Trim(txtPan.Text), "LOADFORM52AXMLFILE", "Form52AMain", IsSigned, ThumbPrint, strSubjectName, strSerialNumber)
                    End If
                    ' Only this branch also writes the raw reply, so the existing-return path
                    ' reports the main form twice.
                    lblRcptMsg.Text = lblRcptMsg.Text + ">> Form-52A Main Form : " + Value + vbCrLf
                Else
                    Value = FileUploadRef.New_UploadEReturnFile_Form52(CurrentDoc, RndNo, HashValue, ToolVersion, Trim(txtPan.Text), "LOADFORM52AXMLFILE", "Form52AMain", IsSigned, ThumbPrint, strSubjectName, strSerialNumber)
                End If

                ' A reply shorter than 15 characters is taken as the receipt number, and anything
                ' longer as an error that stops the upload. For example, a 14-digit receipt
                ' passes, matching the 14-digit rule in btnRptAck.
                If Value.Length < 15 Then
                    lblmsg.Visible = True
                    lblmsg.Text = "Please note down your Receipt Number for any Future References "
                    lblRcptMsg.Text = lblRcptMsg.Text + ">> Main Form : Success" + vbCrLf
                    lblRcpt.Text = Trim(Value)
                    ' Setting both the field and the label makes UploadXMLFiles skip the
                    ' per-annexure hash and send "-" instead.
                    IsValid = True
                    lblIsValid.Text = "True"
                Else
                    lblRcptMsg.Text = lblRcptMsg.Text + Trim(Value) + vbCrLf
                    Exit Sub
                End If

            End If
        Next

        ' The annexures go against whatever lblRcpt shows. If the folder had no main form file,
        ' that is the receipt left from an earlier action.
        For Each fi In aryFi
            If UCase(fi.Name) = "FORM52AANNEXURE1.XML" Then
                Dim CurrentDoc As New System.Xml.XmlDocument
                CurrentDoc.Load(fi.FullName)

                lblRcptMsg.Text = lblRcptMsg.Text + UploadXMLFiles(CurrentDoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure1", "Form LIIA Annexure 1", ToolVersion, IsSigned, ThumbPrint, strSubjectName, strSerialNumber)

            End If

            If UCase(fi.Name) = "FORM52AANNEXURE2.XML" Then
                Dim CurrentDoc As New System.Xml.XmlDocument
                CurrentDoc.Load(fi.FullName)

                lblRcptMsg.Text = lblRcptMsg.Text + UploadXMLFiles(CurrentDoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure2", "Form LIIA Annexure 2", ToolVersion, IsSigned, ThumbPrint, strSubjectName, strSerialNumber)

            End If

            If UCase(fi.Name) = "FORM52AANNEXURE3.XML" Then
                Dim CurrentDoc As New System.Xml.XmlDocument
                CurrentDoc.Load(fi.FullName)

                lblRcptMsg.Text = lblRcptMsg.Text + UploadXMLFiles(CurrentDoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure3", "Form LIIA Annexure 3", ToolVersion, IsSigned, ThumbPrint, strSubjectName, strSerialNumber)

            End If

            If UCase(fi.Name) = "FORM52AANNEXURE4.XML" Then
                Dim CurrentDoc As New System.Xml.XmlDocument
                CurrentDoc.Load(fi.FullName)

                lblRcptMsg.Text = lblRcptMsg.Text + UploadXMLFiles(CurrentDoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure4", "Form LIIA Annexure 4", ToolVersion, IsSigned, ThumbPrint, strSubjectName, strSerialNumber)

            End If

            If UCase(fi.Name) = "FORM52AANNEXURE5.XML" Then
                Dim CurrentDoc As New System.Xml.XmlDocument
                CurrentDoc.Load(fi.FullName)

                lblRcptMsg.Text = lblRcptMsg.Text + UploadXMLFiles(CurrentDoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure5", "Form LIIA Annexure 5", ToolVersion, IsSigned, ThumbPrint, strSubjectName, strSerialNumber)

            End If

            If UCase(fi.Name) = "FORM52AANNEXURE6.XML" Then
                Dim CurrentDoc As New System.Xml.XmlDocument
                CurrentDoc.Load(fi.FullName)

                lblRcptMsg.Text = lblRcptMsg.Text + UploadXMLFiles(CurrentDoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure6", "Form LIIA Annexure 6", ToolVersion, IsSigned, ThumbPrint, strSubjectName, strSerialNumber)

            End If

            If UCase(fi.Name) = "FORM52AANNEXURE7A.XML" Then
                Dim CurrentDoc As New System.Xml.XmlDocument
                CurrentDoc.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text + UploadXMLFiles(CurrentDoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure7a", "Form LIIA Annexure 7", ToolVersion, IsSigned, ThumbPrint, strSubjectName, strSerialNumber)
            End If

            If UCase(fi.Name) = "FORM52AANNEXURE7B.XML" Then
                Dim CurrentDoc As New System.Xml.XmlDocument
                CurrentDoc.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text + UploadXMLFiles(CurrentDoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure7b", "Form LIIA Annexure 7b", ToolVersion, IsSigned, ThumbPrint, strSubjectName, strSerialNumber)
            End If

            If UCase(fi.Name) = "FORM52AANNEXURE7C.XML" Then
                Dim CurrentDoc As New System.Xml.XmlDocument
                CurrentDoc.Load(fi.FullName)
                lblRcptMsg.Text = lblRcptMsg.Text + UploadXMLFiles(CurrentDoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure7c", "Form LIIA Annexure 7c", ToolVersion, IsSigned, ThumbPrint, strSubjectName, strSerialNumber)
            End If

            If UCase(fi.Name) = "FORM52AANNEXURE8.XML" Then
                Dim CurrentDoc As New System.Xml.XmlDocument
                CurrentDoc.Load(fi.FullName)

                lblRcptMsg.Text = lblRcptMsg.Text + UploadXMLFiles(CurrentDoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure8", "Form LIIA Annexure 8", ToolVersion, IsSigned, ThumbPrint, strSubjectName, strSerialNumber)

            End If

            If UCase(fi.Name) = "FORM52ABRANCHDETAIL.XML" Then
                Dim CurrentDoc As New System.Xml.XmlDocument
                CurrentDoc.Load(fi.FullName)

                lblRcptMsg.Text = lblRcptMsg.Text + UploadXMLFiles(CurrentDoc, Trim(lblRcpt.Text), Trim(txtPwd.Text), "LOADFORM52AXMLFILE", "Form52ABranchDetail", "Form LII Branch Detail", ToolVersion, IsSigned, ThumbPrint, strSubjectName, strSerialNumber)
            End If
        Next

        ' The label is reset once all parts are sent. The IsValid field stays True for later
        ' uploads.
        lblIsValid.Text = "False"
    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' txtXml changes only on OK.
        If OpenFolder.ShowDialog() = DialogResult.OK Then
            txtXml.Text = OpenFolder.SelectedPath
        End If
    End Sub
End Class
