Namespace My
    
    ''' <summary>
    ''' The project's application settings. Each web service URL can be changed in the
    ''' application's configuration file; its default points at the stand-in server on this machine.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8080/WatershedSummaryService")>  _
        Public ReadOnly Property BASINS_D4EMSTORETDataExtension_WatershedSummaryService_WatershedSummaryService() As String
            Get
                Return CType(Me("BASINS_D4EMSTORETDataExtension_WatershedSummaryService_WatershedSummaryService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8080/StationService")>  _
        Public ReadOnly Property BASINS_D4EMSTORETDataExtension_StationService_StationService() As String
            Get
                Return CType(Me("BASINS_D4EMSTORETDataExtension_StationService_StationService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8080/StoretResultService")>  _
        Public ReadOnly Property BASINS_D4EMSTORETDataExtension_StoretResultService_StoretResultService() As String
            Get
                Return CType(Me("BASINS_D4EMSTORETDataExtension_StoretResultService_StoretResultService"),String)
            End Get
        End Property
    End Class
End Namespace
