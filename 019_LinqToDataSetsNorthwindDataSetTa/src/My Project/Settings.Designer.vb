Option Strict On
Option Explicit On

Namespace My
    
    '''<summary>
    '''The library's settings: the Northwind connection string the table adapters use (see App.config).
    '''</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,14330;Initial Catalog=Northwind;User ID=northwind;Password=northwind")>  _
        Public ReadOnly Property NorthwindConnectionString() As String
            Get
                Return CType(Me("NorthwindConnectionString"),String)
            End Get
        End Property
    End Class
End Namespace
