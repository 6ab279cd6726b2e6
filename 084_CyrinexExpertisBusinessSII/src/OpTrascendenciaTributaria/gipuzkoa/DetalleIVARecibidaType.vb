' Represents one DetalleIVA row of the DesgloseIVA array in DesgloseFacturaRecibidasType, mapped
' by XmlSerializer in the SuministroInformacion.xsd namespace. Its first five members mirror
' DetalleIVARecibida2Type, and two more, PorcentCompensacionREAGYP and ImporteCompensacionREAGYP,
' exist only here. Every member is a String passed straight through its property, so a fresh row
' placed in the array serializes as an empty DetalleIVA element until values are set.
Option Compare Text
Option Strict Off


Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa
Namespace OpTrascendenciaTributaria.gipuzkoa
    <System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Public Class DetalleIVARecibidaType

        ''' <summary>
        ''' Stored as text, so rates and amounts are neither parsed nor rounded; 21 and 21.00 stay
        ''' distinct strings and each is written exactly as given.
        ''' </summary>
        Private tipoImpositivoField As String
        Private baseImponibleField As String
        Private cuotaSoportadaField As String
        Private tipoRecargoEquivalenciaField As String
        Private cuotaRecargoEquivalenciaField As String
        ''' <summary>
        ''' Only this row type has the REAGYP pair, so these values can appear in DesgloseIVA rows
        ''' but never in InversionSujetoPasivo rows. Nothing ties the percentage to the amount.
        ''' </summary>
        Private porcentCompensacionREAGYPField As String
        Private importeCompensacionREAGYPField As String

        ''' <summary>
        ''' XmlSerializer calls this parameterless constructor for each DetalleIVA element it reads
        ''' into DesgloseIVA.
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

        '''<remarks/>
        Public Overloads Property PorcentCompensacionREAGYP() As String
            Get
                Return Me.porcentCompensacionREAGYPField
            End Get
            Set(ByVal Value As String)
                Me.porcentCompensacionREAGYPField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteCompensacionREAGYP() As String
            Get
                Return Me.importeCompensacionREAGYPField
            End Get
            Set(ByVal Value As String)
                Me.importeCompensacionREAGYPField = Value
            End Set
        End Property
#End Region

    End Class
End Namespace
