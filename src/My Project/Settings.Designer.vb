Namespace My

    'The design-time connections of the table adapters. The program points every adapter at its
    'own connectionString before use (Set_Adapters, Configform_Load, Chart.SetData1).
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=(LocalDB)\MSSQLLocalDB;AttachDbFilename=C:\Users\user\AppData\Local\QC.mdf;Integrated Security=True;Connect Timeout=60;User instance=False")>  _
        Public ReadOnly Property QCConnectionString() As String
            Get
                Return CType(Me("QCConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=(LocalDB)\MSSQLLocalDB;AttachDbFilename=C:\Users\user\AppData\Local\QC.mdf;Integrated Security=True;Connect Timeout=60;User instance=False")>  _
        Public ReadOnly Property QCConnectionString1() As String
            Get
                Return CType(Me("QCConnectionString1"), String)
            End Get
        End Property
    End Class
End Namespace
