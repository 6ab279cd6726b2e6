Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Configuration

Namespace My

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0")> _
    Partial Friend NotInheritable Class MySettings
        Inherits System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(System.Configuration.SettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.ConnectionString), _
         System.Configuration.DefaultSettingValueAttribute("Data Source=dbserver.example;Initial Catalog=xExpertis50DevBodega;Persist Security Info=True")> _
        Public ReadOnly Property xExpertis50DevBodegaConnectionString() As String
            Get
                Return CStr(Me("xExpertis50DevBodegaConnectionString"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.ListaDecV4SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_ListaDec_ListaDecV4Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_ListaDec_ListaDecV4Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE101Rc_DAA_Inter_Ie101RcV1Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE101Rc_DAA_Inter_Ie101RcV1Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE110Rc_Cancel_Inter_Ie110RcV1Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE110Rc_Cancel_Inter_Ie110RcV1Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE810Rc_Cancel_Intra_Ie810RcV32Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE810Rc_Cancel_Intra_Ie810RcV32Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE118Rc_CertRecep_Inter_Ie118RcV1Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE118Rc_CertRecep_Inter_Ie118RcV1Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE801Rc_DAA_Intra_Ie801RcV32Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE801Rc_DAA_Intra_Ie801RcV32Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE818Rc_CertRecep_Intra_Ie818RcV32Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE818Rc_CertRecep_Intra_Ie818RcV32Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie818V32SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE818_CertRecep_Intra_Ie818V32Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE818_CertRecep_Intra_Ie818V32Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie118V1SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE118_CertRecep_Inter_Ie118V1Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE118_CertRecep_Inter_Ie118V1Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie115V1SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE115_DAA_Inter_Ie115V1Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE115_DAA_Inter_Ie115V1Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie110V1SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE110_DAA_Cancel_Inter_Ie110V1Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE110_DAA_Cancel_Inter_Ie110V1Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie815V32SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE815_DAA_Intra_Ie815V32Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE815_DAA_Intra_Ie815V32Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie810V32SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE810_DAA_Cancel_Intra_Ie810V32Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE810_DAA_Cancel_Intra_Ie810V32Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie871V32SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE871VX_PE_Intra_Ie871V32Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE871VX_PE_Intra_Ie871V32Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi0.emcs.sw.Ie113V1SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE113_DAA_CambioDest_Inter_Ie113V1Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE113_DAA_CambioDest_Inter_Ie113V1Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE103Rc_CambioDestino_Inter_Ie103RcV1Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE103Rc_CambioDestino_Inter_Ie103RcV1Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE103Rc_CambioDest_Inter_Ie103RcV1Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE103Rc_CambioDest_Inter_Ie103RcV1Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adi1.emcssw.Ie813V32SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE813_CambioDest_Intra_Ie813V32Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE813_CambioDest_Intra_Ie813V32Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE813Rc_CambioLugarEntrega_Intra_Ie813RcV32Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE813Rc_CambioLugarEntrega_Intra_Ie813RcV32Service"))
            End Get
        End Property

        <System.Configuration.ApplicationScopedSettingAttribute(), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl), _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/L/inwinvoc/es.aeat.dit.adu.adws.banent.DetalleV4SOAP")> _
        Public ReadOnly Property Expertis_Business_EMCS_IE803Rc_CambioDestinatario_Intra_Ie803RcV32Service() As String
            Get
                Return CStr(Me("Expertis_Business_EMCS_IE803Rc_CambioDestinatario_Intra_Ie803RcV32Service"))
            End Get
        End Property
    End Class

    <Microsoft.VisualBasic.HideModuleNameAttribute(), _
     System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module MySettingsProperty

        <System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module

End Namespace
