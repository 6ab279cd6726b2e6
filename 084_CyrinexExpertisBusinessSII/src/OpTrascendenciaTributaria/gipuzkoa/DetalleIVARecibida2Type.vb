' Represents one DetalleIVA row of the InversionSujetoPasivo array in
' DesgloseFacturaRecibidasType, mapped by XmlSerializer in the SuministroInformacion.xsd
' namespace. It carries TipoImpositivo, BaseImponible, CuotaSoportada and the two
' RecargoEquivalencia values, all as text read and written straight through. It lacks the REAGYP
' members of DetalleIVARecibidaType and shares no base type with it, so rows of one type cannot go
' into the other array.
Option Compare Text
Option Strict Off


Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa
Namespace OpTrascendenciaTributaria.gipuzkoa
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>
    Public Class DetalleIVARecibida2Type

        ''' <summary>
        ''' Each field is set on its own. Nothing here computes one field from the others or checks
        ''' that they agree, so the caller must supply consistent text for all five.
        ''' </summary>
        Private tipoImpositivoField As String
        Private baseImponibleField As String
        Private cuotaSoportadaField As String
        Private tipoRecargoEquivalenciaField As String
        Private cuotaRecargoEquivalenciaField As String

        ''' <summary>
        ''' XmlSerializer needs this public parameterless constructor to build rows while reading
        ''' XML.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()

        End Sub

#Region "Propiedades extendidas de Engine"
        '''<remarks/>
        Public Overloads Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(ByVal Value As String)
                Me.tipoImpositivoField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal Value As String)
                Me.baseImponibleField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set(ByVal Value As String)
                Me.cuotaSoportadaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set(ByVal Value As String)
                Me.tipoRecargoEquivalenciaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set(ByVal Value As String)
                Me.cuotaRecargoEquivalenciaField = Value
            End Set
        End Property


#End Region
    End Class

End Namespace
