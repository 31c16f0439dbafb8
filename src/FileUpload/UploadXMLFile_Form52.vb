Namespace FileUpload

    ''' <summary>
    ''' Client of the department's upload web service, the class that Reference.vb's event
    ''' arguments and delegates belong to. Its address is the setting
    ''' ReturnForm52A_FileUpload_UploadXMLFile_Form52. Only the methods that the tool calls.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="UploadXMLFile_Form52Soap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UploadXMLFile_Form52
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New
            Me.Url = Global.ReturnForm52A.My.MySettings.Default.ReturnForm52A_FileUpload_UploadXMLFile_Form52
        End Sub

        ''' <summary>
        ''' True when ToolVersion is the service's current version of the tool.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsUpdatedTool", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsUpdatedTool(ByVal TableName As String, ByVal ToolVersion As String) As Boolean
            Dim results() As Object = Me.Invoke("IsUpdatedTool", New Object() {TableName, ToolVersion})
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' True when the dealer of this TIN is registered for e-Return filing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsRegistered", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsRegistered(ByVal Tin As String) As Boolean
            Dim results() As Object = Me.Invoke("IsRegistered", New Object() {Tin})
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' "ReceiptNo~True" when a return of this TIN and year was already received, else "~False".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsExistingReturnForm52", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsExistingReturnForm52(ByVal Tin As String, ByVal AssessmentYear As String, ByVal FormName As String) As String
            Dim results() As Object = Me.Invoke("IsExistingReturnForm52", New Object() {Tin, AssessmentYear, FormName})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Uploads a main form on a new receipt. Answers the receipt number, or an error sentence.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/New_UploadEReturnFile_Form52", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function New_UploadEReturnFile_Form52(ByVal xmlDoc As System.Xml.XmlNode, ByVal RndNo As String, ByVal HashValue As String, ByVal ToolVersion As String, ByVal PAN As String, ByVal TableName As String, ByVal ColumnName As String, ByVal IsDigitallySigned As Boolean, ByVal ThumbPrint As String, ByVal CN As String, ByVal SerialNo As String) As String
            Dim results() As Object = Me.Invoke("New_UploadEReturnFile_Form52", New Object() {xmlDoc, RndNo, HashValue, ToolVersion, PAN, TableName, ColumnName, IsDigitallySigned, ThumbPrint, CN, SerialNo})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Uploads one sheet on an existing receipt. Answers "Success", or an error sentence.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/New_UploadRemXmlFile_Form52", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function New_UploadRemXmlFile_Form52(ByVal xmlDoc As System.Xml.XmlNode, ByVal ReceiptNo As String, ByVal TableName As String, ByVal ColumnName As String, ByVal ToolVersion As String, ByVal HashValue As String, ByVal RndNo As String, ByVal IsValid As Boolean, ByVal IsDigitallySigned As Boolean, ByVal ThumbPrint As String, ByVal CN As String, ByVal SerialNo As String) As String
            Dim results() As Object = Me.Invoke("New_UploadRemXmlFile_Form52", New Object() {xmlDoc, ReceiptNo, TableName, ColumnName, ToolVersion, HashValue, RndNo, IsValid, IsDigitallySigned, ThumbPrint, CN, SerialNo})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Registers a digital certificate for the dealer of this TIN. Answers a sentence.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegDigitalSign", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegDigitalSign(ByVal Tin As String, ByVal HashValue As String, ByVal RndNo As String, ByVal ThumbPrint As String, ByVal SerialNo As String, ByVal CN As String, ByVal IssuerName As String) As String
            Dim results() As Object = Me.Invoke("RegDigitalSign", New Object() {Tin, HashValue, RndNo, ThumbPrint, SerialNo, CN, IssuerName})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The files received on a receipt, as table Data; no table when the receipt is unknown or
        ''' the user is refused.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FC_AcknowledgementReport_Form52", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FC_AcknowledgementReport_Form52(ByVal ReceiptNo As String, ByVal UserId As String, ByVal HashValue As String, ByVal RndNo As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("FC_AcknowledgementReport_Form52", New Object() {ReceiptNo, UserId, HashValue, RndNo})
            Return CType(results(0),System.Data.DataSet)
        End Function
    End Class
End Namespace
