Imports System.Xml
Imports System.Security.Cryptography
Imports System.Web
Imports Scripting
Imports CAPICOM
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Data.SqlClient


Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uploads the annexure and branch-detail XML files in txtXMLFold against the receipt number
    ''' typed in txtURcpt, optionally signed with the certificate chosen in CmbPendingDigiSign, and
    ''' appends one result per file to txtmsg1.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim DCertificateName As String
        DCertificateName = String.Empty
        Dim IsValid As Boolean = False
        Dim IsSign As Boolean
        ' lblIsValid is the state UploadXMLFiles reads to decide whether to build a password hash,
        ' so it starts every run at "False".
        lblIsValid.Text = "False"
        If Len(Trim(txtXMLFold.Text)) = 0 Then
            MsgBox("Please Select XML Folder")
            Exit Sub
        End If
        Dim DICertThumbprint As String = String.Empty
        Dim DICertSrNO As String = String.Empty
        ' Index 0 is the "Select" placeholder that GetCertificateItems puts first, so signing
        ' needs a real certificate to be chosen.
        If CheckBox2.Checked Then
            IsSign = True
            If CmbPendingDigiSign.SelectedIndex <> 0 Then

                Dim MyStore As CAPICOM.Store

                MyStore = New CAPICOM.Store
                MyStore.Open(CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)

                ' A certificate matches only if both its simple name and its "serial,thumbprint"
                ' string equal the chosen item. If several match, the last one wins. If none does,
                ' the three certificate strings stay empty and the upload still goes ahead with
                ' IsSign True.
                For Each Cert1 As CAPICOM.Certificate In MyStore.Certificates()
                    Dim PubInfo As String = Cert1.GetInfo(CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)

                    If Trim(CmbPendingDigiSign.SelectedItem.text) = Trim(PubInfo) And Trim(CmbPendingDigiSign.SelectedItem.value) = Cert1.SerialNumber & "," & Cert1.Thumbprint Then

                        DICertThumbprint = Cert1.Thumbprint
                        DICertSrNO = Cert1.SerialNumber
                        DCertificateName = Cert1.GetInfo(CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)

                    End If
                Next
                MyStore.Close()
            Else
                MsgBox("Please Select Digital Certificate")
                Exit Sub
            End If
        Else
            IsSign = False
        End If



        txtmsg1.Text = ""
        ' The tool check uses the ToolVersion constant. Answering No writes the abort message and
        ' returns before any file is read.
        If FileUploadRef.IsUpdatedTool("LOADFORM52AXMLFILE", ToolVersion) = False Then
            If MsgBox("New Version of Tool is available.This version of Tool may not be supported for Existing Returns." + vbCrLf + "Click YES to continue with this version and NO to abort.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                txtmsg1.Text = "File Upload has been Aborted."
                Exit Sub
            End If


        End If

        Dim directorys As DirectoryInfo = New DirectoryInfo(Trim(txtXMLFold.Text))

        ' Only files with the .xml extension in the folder itself are considered. GetFiles throws
        ' here if the folder does not exist, and nothing in this handler catches it.
        Dim files() As FileInfo = directorys.GetFiles("*.xml")

        ' IsValid here is the local declared above, not the form's field. Only lblIsValid.Text
        ' carries this state to UploadXMLFiles, where "True" skips the dealer hash if the form's
        ' IsValid field is also True.
        If GroupBoxCSC.Visible = True Then
            IsValid = True
            lblIsValid.Text = "True"
        Else
            lblmsg.Text = String.Empty
            IsValid = False
            lblIsValid.Text = "False"
        End If

        ' An FC user gets "True" even when the CSC branch above has just set "False".
        If GroupBoxFC.Visible = True Then
            IsValid = True
            lblIsValid.Text = "True"
        End If

        ' Files are matched by upper-cased name, so letter case on disk does not matter. Other
        ' names are ignored, and parts are sent in GetFiles order rather than annexure order. Each
        ' Load is outside UploadXMLFiles' Try, so malformed XML ends the whole handler.
        For Each File As FileInfo In files
            If UCase(File.Name) = "FORM52AANNEXURE1.XML" Then
                Dim xmlDoc As XmlDocument = New XmlDocument()
                xmlDoc.Load(File.FullName)
                ' Every call here passes the same TableName. ColumnName selects the part, and
                ' SheetName is only the label put in front of the service reply.
                txtmsg1.Text = txtmsg1.Text + UploadXMLFiles(xmlDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure1", "Form LIIA Annexure 1", ToolVersion, IsSign, DICertThumbprint, DCertificateName, DICertSrNO)
            End If
            If UCase(File.Name) = "FORM52AANNEXURE2.XML" Then
                Dim xmlDoc As XmlDocument = New XmlDocument()
                xmlDoc.Load(File.FullName)
                txtmsg1.Text = txtmsg1.Text + UploadXMLFiles(xmlDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure2", "Form LIIA Annexure 2", ToolVersion, IsSign, DICertThumbprint, DCertificateName, DICertSrNO)
            End If
            If UCase(File.Name) = "FORM52AANNEXURE3.XML" Then
                Dim xmlDoc As XmlDocument = New XmlDocument()
                xmlDoc.Load(File.FullName)
                txtmsg1.Text = txtmsg1.Text + UploadXMLFiles(xmlDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure3", "Form LIIA Annexure 3", ToolVersion, IsSign, DICertThumbprint, DCertificateName, DICertSrNO)
            End If
            If UCase(File.Name) = "FORM52AANNEXURE4.XML" Then
                Dim xmlDoc As XmlDocument = New XmlDocument()
                xmlDoc.Load(File.FullName)
                txtmsg1.Text = txtmsg1.Text + UploadXMLFiles(xmlDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure4", "Form LIIA Annexure 4", ToolVersion, IsSign, DICertThumbprint, DCertificateName, DICertSrNO)
            End If
            If UCase(File.Name) = "FORM52AANNEXURE5.XML" Then
                Dim xmlDoc As XmlDocument = New XmlDocument()
                xmlDoc.Load(File.FullName)
                txtmsg1.Text = txtmsg1.Text + UploadXMLFiles(xmlDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure5", "Form LIIA Annexure 5", ToolVersion, IsSign, DICertThumbprint, DCertificateName, DICertSrNO)
            End If
            If UCase(File.Name) = "FORM52AANNEXURE6.XML" Then
                Dim xmlDoc As XmlDocument = New XmlDocument()
                xmlDoc.Load(File.FullName)
                txtmsg1.Text = txtmsg1.Text + UploadXMLFiles(xmlDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure6", "Form LIIA Annexure 6", ToolVersion, IsSign, DICertThumbprint, DCertificateName, DICertSrNO)
            End If
            If UCase(File.Name) = "FORM52AANNEXURE7A.XML" Then
                Dim xmlDoc As XmlDocument = New XmlDocument()
                xmlDoc.Load(File.FullName)
                txtmsg1.Text = txtmsg1.Text + UploadXMLFiles(xmlDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure7a", "Form LIIA Annexure 7a", ToolVersion, IsSign, DICertThumbprint, DCertificateName, DICertSrNO)
            End If
            If UCase(File.Name) = "FORM52AANNEXURE7B.XML" Then
                Dim xmlDoc As XmlDocument = New XmlDocument()
                xmlDoc.Load(File.FullName)
                txtmsg1.Text = txtmsg1.Text + UploadXMLFiles(xmlDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure7b", "Form LIIA Annexure 7b", ToolVersion, IsSign, DICertThumbprint, DCertificateName, DICertSrNO)
            End If
            If UCase(File.Name) = "FORM52AANNEXURE7C.XML" Then
                Dim xmlDoc As XmlDocument = New XmlDocument()
                xmlDoc.Load(File.FullName)
                txtmsg1.Text = txtmsg1.Text + UploadXMLFiles(xmlDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure7c", "Form LIIA Annexure 7c", ToolVersion, IsSign, DICertThumbprint, DCertificateName, DICertSrNO)
            End If
            If UCase(File.Name) = "FORM52AANNEXURE8.XML" Then
                Dim xmlDoc As XmlDocument = New XmlDocument()
                xmlDoc.Load(File.FullName)
                txtmsg1.Text = txtmsg1.Text + UploadXMLFiles(xmlDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52AXMLFILE", "Form52AAnnexure8", "Form LIIA Annexure 8", ToolVersion, IsSign, DICertThumbprint, DCertificateName, DICertSrNO)
            End If

            If UCase(File.Name) = "FORM52ABRANCHDETAIL.XML" Then
                Dim xmlDoc As XmlDocument = New XmlDocument()
                xmlDoc.Load(File.FullName)
                txtmsg1.Text = txtmsg1.Text + UploadXMLFiles(xmlDoc, Trim(txtURcpt.Text), Trim(txtUPwd.Text), "LOADFORM52AXMLFILE", "Form52ABranchDetail", "Form LIIA Branch Detail", ToolVersion, IsSign, DICertThumbprint, DCertificateName, DICertSrNO)
            End If
        Next



        ' Resetting after the loop undoes the "True" that a successful upload leaves behind, so
        ' the next run starts out hashing again.
        lblIsValid.Text = "False"
    End Sub

    ''' <summary>
    ''' Sends one XML part to New_UploadRemXmlFile_Form52 for receipt RcptNo and returns "&gt;&gt;
    ''' SheetName : reply" plus a line break. Any exception in the body instead returns just its
    ''' message.
    ''' </summary>
    Public Function UploadXMLFiles(ByVal XMLDOC As XmlDocument, ByVal RcptNo As String, ByVal DealerPWD As String, ByVal TableName As String, ByVal ColumnName As String, ByVal SheetName As String, ByVal ToolVersion As String, ByVal IsDigitallySigned As Boolean, ByVal ThumbPrint As String, ByVal CN As String, ByVal SerialNo As String) As String
        Dim StrResult As String = String.Empty
        Dim DealerTin As String = String.Empty
        Dim hashVal As String = ""

        Try


            Dim DocElement As XmlElement = XMLDOC.DocumentElement
            Dim nodes As XmlNodeList
            ' The dealer TIN is the inner text of the first child of the first "Record" element. A
            ' document without Record elements makes nodes.Item(0) Nothing, and the resulting
            ' exception becomes the returned text.
            nodes = DocElement.GetElementsByTagName("Record")

            ' A fresh six-digit range value for each part, mixed into the hash and also sent
            ' beside it.
            Dim RndNo As String = RandomNumber(100000, 999999)


            ' The form's IsValid field is used here, not Button4_Click's local. The hash is
            ' skipped only when that field is True and the label reads anything but "False". In
            ' that case hashVal stays empty and "-" is sent in its place.
            If (IsValid = False) Or lblIsValid.Text = "False" Then
                DealerTin = nodes.Item(0).ChildNodes(0).InnerText.Trim()
                ' The hash is the upper-cased GetMD5Hash of (the lower-cased GetMD5Hash of
                ' password & TIN) & RndNo. For example, password "p", TIN "t" and RndNo "123456"
                ' hash "pt" first, then that result & "123456". A Nothing password counts as
                ' empty.
                hashVal = UCase(GetMD5Hash(LCase(GetMD5Hash(IIf(String.IsNullOrEmpty(DealerPWD), "", DealerPWD) & DealerTin)) + RndNo))

                ' For an FC user, the FC user id and password replace the dealer password and TIN
                ' in the same two-step hash.
                If GroupBoxFC.Visible = True Then
                    hashVal = UCase(GetMD5Hash(LCase(GetMD5Hash(txtFCUP_UserId.Text + txtFCUP_Pwd.Text)) + RndNo))
                End If
            End If

            ' The label's text, not a Boolean, is passed as the validity argument.
            Dim msg As String = FileUploadRef.New_UploadRemXmlFile_Form52(XMLDOC, Trim(RcptNo), TableName, ColumnName, ToolVersion, IIf(String.IsNullOrEmpty(hashVal), "-", hashVal), RndNo, lblIsValid.Text, IsDigitallySigned, ThumbPrint, CN, SerialNo)

            StrResult = ">> " + SheetName + " : " + msg + vbCrLf
            ' The comparison ignores case. A success makes later parts in the same run skip
            ' hashing when the IsValid field is also True.
            If UCase(msg) = "SUCCESS" Then
                lblIsValid.Text = "True"
            End If
        Catch ex As Exception
            ' The message comes back without the ">>" prefix or a line break, so it runs into the
            ' next part's result in the caller's text box.
            StrResult = ex.Message
        End Try
        Return StrResult
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' txtXMLFold changes only on OK. Cancelling keeps the folder already shown.
        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Desktop
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            txtXMLFold.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Builds the certificate list with a "Select" placeholder first, then one entry per
    ''' certificate in the current user's My store. Each entry's value is "serial,thumbprint" and
    ''' its text is the subject simple name. The upload and register handlers rebuild that exact
    ''' string to find the certificate again, so its format must stay in step with them.
    ''' </summary>
    Function GetCertificateItems() As List(Of ListItem)
        Dim mylist As New List(Of ListItem)()

        Dim MyStore As CAPICOM.Store

        MyStore = New CAPICOM.Store
        mylist.Add(New ListItem(0, "Select"))
        MyStore.Open(CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)

        For Each Cert1 As CAPICOM.Certificate In MyStore.Certificates()
            Dim value, text, Serial As String

            text = Cert1.GetInfo(CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)
            value = Cert1.Thumbprint
            Serial = Cert1.SerialNumber
            mylist.Add(New ListItem(Serial & "," & value, text))

        Next
        MyStore.Close()
        Return mylist
    End Function

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' Index 0 is the placeholder, so registration needs a real certificate to be chosen.
        btn_registerdc.Enabled = ComboBox4.SelectedIndex > 0
    End Sub

    ''' <summary>
    ''' Registers the certificate chosen in ComboBox4 for the TIN and e-Return password typed beside
    ''' it, shows the certificate's details in GroupBox4 and the service's answer to the user.
    ''' </summary>
    Private Sub btn_registerdc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_registerdc.Click
        Dim MyStore As New CAPICOM.Store
        MyStore.Open(CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, "My", CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)
        For Each Cert1 As CAPICOM.Certificate In MyStore.Certificates()
            ' Unlike the upload handlers, only the "serial,thumbprint" value is compared, not the
            ' name.
            If Trim(ComboBox4.SelectedItem.value) = Cert1.SerialNumber & "," & Cert1.Thumbprint Then
                lbl_friendlyName.Text = Cert1.GetInfo(CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME)
                lbl_issuer.Text = Cert1.GetInfo(CAPICOM_CERT_INFO_TYPE.CAPICOM_CERT_INFO_ISSUER_DNS_NAME)
                lbl_thumbprint.Text = Cert1.Thumbprint
                lbl_validfrom.Text = Cert1.ValidFromDate.ToString("dd/MM/yyyy")
                lbl_validto.Text = Cert1.ValidToDate.ToString("dd/MM/yyyy")
                ' This is a fresh range value for each registration, sent with the hash.
                Dim RndNo As String = RandomNumber(100000, 999999)
                ' This is the same two-step hash as the uploads. Here the password is used
                ' untrimmed and the TIN trimmed.
                Dim HashValue As String = UCase(GetMD5Hash(LCase(GetMD5Hash(txtDCPwd.Text & Trim(txt_tindr.Text))) & RndNo))
                ' The service's reply is shown as is, once for each matching certificate.
                MsgBox(FileUploadRef.RegDigitalSign(Trim(txt_tindr.Text), HashValue, RndNo, lbl_thumbprint.Text, Cert1.SerialNumber, lbl_friendlyName.Text, lbl_issuer.Text))
            End If
        Next
        MyStore.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' btnUpload_Click reads CheckBox1 and this combo, so the combo is usable only while
        ' signing is on.
        If CheckBox1.Checked = True Then
            CMBNew_DigiSign.Enabled = True
        Else

            CMBNew_DigiSign.Enabled = False
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Button4_Click reads CheckBox2 and this combo together in the same way.
        If CheckBox2.Checked = True Then
            CmbPendingDigiSign.Enabled = True
        Else
            CmbPendingDigiSign.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fetches acknowledgement data for a receipt with the FC user's credentials and has Reports
    ''' print it. The success message says the output goes to the Desktop.
    ''' </summary>
    Private Sub btnRptAck_Click(sender As Object, e As EventArgs) Handles btnRptAck.Click
        Dim obj As New Reports
        Dim StrHashstring As String
        Dim ds As New DataSet
        Dim receiptNo As String
        If GotInternet() = False Then
            MsgBox("You are NOT connected to Internet")
            Exit Sub
        End If
        ' The receipt must be exactly 14 characters and numeric. For example, "12345678901234"
        ' passes and "1234" is rejected before any service call.
        If (txtRptReceiptNo.Text.Length <> 14) Or (Not IsNumeric(txtRptReceiptNo.Text)) Then
            MsgBox("Invalid Receipt No.")
            Exit Sub
        End If
        Dim RndNo As String = RandomNumber(100000, 999999)
        Dim UPN As String = txtRptNFCID.Text
        ' This is the same two-step hash, built from the FC password & user id with a fresh range
        ' value.
        StrHashstring = UCase(GetMD5Hash(LCase(GetMD5Hash(txtRptNFCpwd.Text & UPN)) & RndNo))
        receiptNo = txtRptReceiptNo.Text
        ds = FileUploadRef.FC_AcknowledgementReport_Form52(receiptNo, UPN, StrHashstring, RndNo)

        ' Only a table named "Data" counts as found, but the row check looks at the first table.
        ' If "Data" exists and that first table is empty, no message appears at all.
        If (ds.Tables.Contains("Data")) Then
            If (ds.Tables(0).Rows.Count > 0) Then
                obj.FC_PrintAckReceipt(ds, receiptNo, txtRptNFCID.Text)
                MessageBox.Show("Report Has been saved on your Desktop.!!")
            End If
        Else
            MessageBox.Show("Records Not Found...!!!")
        End If
    End Sub

    Private Sub FCRC_RBMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCRC_RBMonth.CheckedChanged
        ' Each period radio resets the combos it touches to index 0, so a stale month or quarter
        ' is not carried over.
        FC_ComboMonth.SelectedIndex = 0
        FC_ComboMonth.Enabled = True
        FC_ComboQuarter.Enabled = False
    End Sub

    Private Sub FCRC_RBQuarter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCRC_RBQuarter.CheckedChanged
        FC_ComboQuarter.SelectedIndex = 0
        FC_ComboMonth.Enabled = False
        FC_ComboQuarter.Enabled = True
    End Sub

    Private Sub FCRC_RBYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCRC_RBYear.CheckedChanged
        FC_ComboMonth.SelectedIndex = 0
        FC_ComboQuarter.SelectedIndex = 0
        FC_ComboMonth.Enabled = False
        FC_ComboQuarter.Enabled = False
    End Sub

    Private Sub lnkFCUP_PrintReport_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkFCUP_PrintReport.LinkClicked
        ' The receipt number comes from the link's Name property, not its Text. The FC user id and
        ' password are copied so the report tab can build its hash without retyping.
        txtRptReceiptNo.Text = lnkFCUP_PrintReport.Name
        txtRptNFCID.Text = txtFCUP_UserId.Text
        txtRptNFCpwd.Text = txtFCUP_Pwd.Text
        ' This moves to the tab after the current one in the order left after SetUserType removed
        ' pages.
        TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
    End Sub

    Private Sub FCRC_RBDigitisedNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCRC_RBDigitisedNo.CheckedChanged
        ' Answering No fixes the expected record count at 0 and the date at now, and locks both.
        txtFCRC_ExpectedNoRec.Text = 0
        txtFCRC_ExpectedNoRec.Enabled = False
        FCRC_DatePicker.Enabled = False
        FCRC_DatePicker.Value = DateTime.Now
    End Sub
    Private Sub FCRC_RBDigitisedYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCRC_RBDigitisedYes.CheckedChanged
        ' Answering Yes clears the count so the user must enter one.
        txtFCRC_ExpectedNoRec.Text = ""
        txtFCRC_ExpectedNoRec.Enabled = True
        FCRC_DatePicker.Enabled = True
    End Sub

End Class
