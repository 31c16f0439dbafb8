Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        '''<summary>
        '''  Address of the upload web service.
        '''</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8052/UploadXMLFile_Form52.asmx")>  _
        Public ReadOnly Property ReturnForm52A_FileUpload_UploadXMLFile_Form52() As String
            Get
                Return CType(Me("ReturnForm52A_FileUpload_UploadXMLFile_Form52"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.ReturnForm52A.My.MySettings
            Get
                Return Global.ReturnForm52A.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
