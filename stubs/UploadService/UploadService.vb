' STAND-IN for the tax department's upload web service (UploadXMLFile_Form52.asmx), a server
' that can't be had here. A small SOAP 1.1 server on HttpListener that answers the calls of the
' tool's client class FileUpload.UploadXMLFile_Form52. It holds the tool's current version, the
' registered dealers and the facilitation-centre users (service-data.xml beside it), checks every
' password hash as the tool computes it, issues 14-digit receipt numbers, and keeps the receipts,
' the uploaded XML files and the registered certificates in its state file.
' Usage: mono UploadService.exe [address to listen on] [state file]
Module UploadService
    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const ServiceNs As String = "http://tempuri.org/"
    Private ReadOnly Data As New DataSet("ServiceData")
    Private StateFile As String

    Sub Main(ByVal Args() As String)
        Dim Prefix As String = If(Args.Length > 0, Args(0), "http://127.0.0.1:8052/")
        StateFile = If(Args.Length > 1, Args(1), IO.Path.Combine(IO.Path.GetTempPath(), "UploadService-state.xml"))
        For Each Definition As String In {"Tool:Name,Version", "Dealer:Tin,Password", "FCUser:UserId,Password", "Receipt:ReceiptNo,Tin,AssessmentYear,PAN,CreatedOn", "Upload:ReceiptNo,FileName,Xml,DigitallySigned,ThumbPrint,UploadedOn", "Certificate:Tin,ThumbPrint,SerialNo,CN,IssuerName"}
            Dim Table As DataTable = Data.Tables.Add(Definition.Split(":"c)(0))
            For Each Column As String In Definition.Split(":"c)(1).Split(","c)
                Table.Columns.Add(Column)
            Next
        Next
        Data.ReadXml(If(IO.File.Exists(StateFile), StateFile, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "service-data.xml")), XmlReadMode.IgnoreSchema)
        Dim Listener As New Net.HttpListener
        Listener.Prefixes.Add(Prefix)
        Listener.Start()
        Console.WriteLine("Upload service listening on " & Prefix)
        Do
            Dim Context As Net.HttpListenerContext = Listener.GetContext()
            Dim Answer As New IO.MemoryStream
            Using Writer As XmlWriter = XmlWriter.Create(Answer, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False)})
                Writer.WriteStartElement("soap", "Envelope", SoapNs)
                Writer.WriteStartElement("soap", "Body", SoapNs)
                Try
                    If Context.Request.HttpMethod <> "POST" Then Throw New InvalidOperationException("UploadXMLFile_Form52 web service: send SOAP requests by POST.")
                    Dim Request As New XmlDocument
                    Request.Load(Context.Request.InputStream)
                    Dim Method As XmlElement = CType(Request.GetElementsByTagName("Body", SoapNs)(0).SelectSingleNode("*"), XmlElement)
                    Dim Result As Object = Perform(Method)
                    Writer.WriteStartElement(Method.LocalName & "Response", ServiceNs)
                    Writer.WriteStartElement(Method.LocalName & "Result", ServiceNs)
                    If TypeOf Result Is DataSet Then
                        CType(Result, DataSet).WriteXmlSchema(Writer)
                        CType(Result, DataSet).WriteXml(Writer, XmlWriteMode.DiffGram)
                    Else
                        Writer.WriteString(If(TypeOf Result Is Boolean, LCase(Result.ToString()), Result.ToString()))
                    End If
                Catch ex As Exception
                    Context.Response.StatusCode = 500
                    Writer.WriteStartElement("soap", "Fault", SoapNs)
                    Writer.WriteElementString("faultcode", "soap:Server")
                    Writer.WriteElementString("faultstring", ex.Message)
                End Try
            End Using
            Try
                Context.Response.ContentType = "text/xml; charset=utf-8"
                Context.Response.OutputStream.Write(Answer.ToArray(), 0, CInt(Answer.Length))
                Context.Response.Close()
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is Net.HttpListenerException
                ' The caller hung up before the answer.
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Does the work of one web method and gives its result.
    ''' </summary>
    Private Function Perform(ByVal Method As XmlElement) As Object
        Dim Param As Func(Of String, String) = Function(Name) If(Method(Name, ServiceNs) Is Nothing, "", Method(Name, ServiceNs).InnerText)
        Select Case Method.LocalName
            Case "IsUpdatedTool"
                Return Rows("Tool").Any(Function(R) R!Name = Param("TableName") AndAlso R!Version = Param("ToolVersion"))
            Case "IsRegistered"
                Return Dealer(Param("Tin")) IsNot Nothing
            Case "IsExistingReturnForm52"
                Dim Receipt As DataRow = Rows("Receipt").FirstOrDefault(Function(R) R!Tin = Param("Tin") AndAlso R!AssessmentYear = Param("AssessmentYear"))
                Return If(Receipt Is Nothing, "~False", Receipt!ReceiptNo & "~True")
            Case "New_UploadEReturnFile_Form52", "New_UploadRemXmlFile_Form52"
                Dim Record As XmlNode = Method("xmlDoc", ServiceNs).SelectSingleNode("*/*[local-name()='Record']")
                Dim Tin As String = Record.ChildNodes(0).InnerText.Trim()
                Dim Receipt As DataRow = Rows("Receipt").FirstOrDefault(Function(R) R!ReceiptNo = Param("ReceiptNo"))
                If Method.LocalName = "New_UploadEReturnFile_Form52" Then
                    If Dealer(Tin) Is Nothing Then Return "You are not registered for e-Return Filing. Please register first."
                    If Not HashMatches(Param("HashValue"), Param("RndNo"), Dealer(Tin)!Password & Tin) Then Return "Invalid e-Return Password. Please enter the correct password."
                ElseIf Receipt Is Nothing Then
                    Return "Receipt Number does not exist. Please enter the correct Receipt Number."
                ElseIf Receipt!Tin <> Tin Then
                    Return "The TIN in this file does not match the TIN of the Receipt Number."
                Else
                    ' With IsValid the tool vouches for the uploader: a main form accepted in this
                    ' session sends "-", a CSC operator no password. A password given must be the
                    ' dealer's or a facilitation-centre user's.
                    Dim Vouched As Boolean = Param("IsValid") = "true" AndAlso (Param("HashValue") = "-" OrElse HashMatches(Param("HashValue"), Param("RndNo"), Tin))
                    If Not Vouched AndAlso Not HashMatches(Param("HashValue"), Param("RndNo"), Dealer(Tin)!Password & Tin) AndAlso
                       Not Rows("FCUser").Any(Function(U) HashMatches(Param("HashValue"), Param("RndNo"), U!UserId & U!Password)) Then
                        Return "Invalid e-Return Password. Please enter the correct password."
                    End If
                End If
                If Param("IsDigitallySigned") = "true" AndAlso Not Rows("Certificate").Any(Function(C) C!Tin = Tin AndAlso C!ThumbPrint = Param("ThumbPrint")) Then
                    Return "This Digital Signature is not registered for the TIN. Please register it first."
                End If
                If Receipt Is Nothing Then
                    Receipt = Data.Tables("Receipt").Rows.Add(Now.ToString("yyyyMMdd") & (Data.Tables("Receipt").Rows.Count + 1).ToString("000000"), Tin, Record.ChildNodes(1).InnerText.Trim(), Param("PAN"), Now.ToString("s"))
                End If
                For Each Earlier As DataRow In Rows("Upload").Where(Function(U) U!ReceiptNo = Receipt!ReceiptNo AndAlso U!FileName = Param("ColumnName")).ToList()
                    Earlier.Delete()
                Next
                Data.Tables("Upload").Rows.Add(Receipt!ReceiptNo, Param("ColumnName"), Method("xmlDoc", ServiceNs).InnerXml, Param("IsDigitallySigned"), Param("ThumbPrint"), Now.ToString("s"))
                Data.WriteXml(StateFile)
                Return If(Param("ColumnName") = "Form52AMain", Receipt!ReceiptNo, "Success")
            Case "RegDigitalSign"
                Dim Tin As String = Param("Tin")
                If Dealer(Tin) Is Nothing Then Return "You are not registered for e-Return Filing. Please register first."
                If Not HashMatches(Param("HashValue"), Param("RndNo"), Dealer(Tin)!Password & Tin) Then Return "Invalid e-Return Password. Please enter the correct password."
                If Rows("Certificate").Any(Function(C) C!Tin = Tin AndAlso C!ThumbPrint = Param("ThumbPrint")) Then Return "This Digital Signature is already registered for the TIN."
                Data.Tables("Certificate").Rows.Add(Tin, Param("ThumbPrint"), Param("SerialNo"), Param("CN"), Param("IssuerName"))
                Data.WriteXml(StateFile)
                Return "Digital Signature registered successfully."
            Case "FC_AcknowledgementReport_Form52"
                Dim Report As New DataSet
                Dim UserId As String = Param("UserId")
                Dim Allowed As Boolean = UserId = "" OrElse Rows("FCUser").Any(Function(U) U!UserId = UserId AndAlso HashMatches(Param("HashValue"), Param("RndNo"), U!Password & UserId))
                Dim Receipt As DataRow = Rows("Receipt").FirstOrDefault(Function(R) R!ReceiptNo = Param("ReceiptNo"))
                If Allowed AndAlso Receipt IsNot Nothing Then
                    Dim Table As DataTable = Report.Tables.Add("Data")
                    For Each Column As String In {"Tin", "AssessmentYear", "FileName", "DigitallySigned", "UploadedOn"}
                        Table.Columns.Add(Column)
                    Next
                    For Each Upload As DataRow In Rows("Upload").Where(Function(U) U!ReceiptNo = Receipt!ReceiptNo)
                        Table.Rows.Add(Receipt!Tin, Receipt!AssessmentYear, Upload!FileName, Upload!DigitallySigned, Upload!UploadedOn)
                    Next
                End If
                Return Report
        End Select
        Throw New InvalidOperationException("Unknown web method " & Method.LocalName)
    End Function

    Private Function Rows(ByVal Table As String) As IEnumerable(Of DataRow)
        Return Data.Tables(Table).Rows.Cast(Of DataRow)().Where(Function(R) R.RowState <> DataRowState.Deleted)
    End Function

    Private Function Dealer(ByVal Tin As String) As DataRow
        Return Rows("Dealer").FirstOrDefault(Function(R) R!Tin = Tin)
    End Function

    ''' <summary>
    ''' The tool sends UCase(MD5(LCase(MD5(secret)) &amp; random number)) as the hash.
    ''' </summary>
    Private Function HashMatches(ByVal HashValue As String, ByVal RndNo As String, ByVal Secret As String) As Boolean
        Return HashValue = UCase(MD5(LCase(MD5(Secret)) & RndNo))
    End Function

    Private Function MD5(ByVal Value As String) As String
        Using Hasher As Security.Cryptography.MD5 = Security.Cryptography.MD5.Create()
            Return String.Concat(Hasher.ComputeHash(Text.Encoding.UTF8.GetBytes(Value)).Select(Function(B) B.ToString("x2")))
        End Using
    End Function
End Module
