' Carries the data of one BienDeInversionType element so that XmlSerializer can turn it into XML
' in the SuministroInformacion.xsd namespace and read it back. Each private field backs exactly
' one public property. The getter returns the field and the setter overwrites it, with no checks,
' defaults or derived values, so a new instance holds Nothing in every member until a caller fills
' it. Eight members are text, and EntidadSucedida nests a PersonaFisicaJuridicaUnicaESType object
' that is written as a child element. Option Compare Text makes string comparisons in the file
' ignore case, and Option Strict Off allows implicit narrowing conversions.
Option Compare Text
Option Strict Off


Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa

Namespace OpTrascendenciaTributaria.gipuzkoa

    ''' <summary>
    ''' Serializable permits runtime serialization of instances. XmlType places the type in the
    ''' SuministroInformacion.xsd namespace that the serializer reads and writes.
    ''' DebuggerStepThrough makes the debugger step over these members. Changing the namespace
    ''' string changes which XML elements map onto this type.
    ''' </summary>
    <System.SerializableAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Public Class BienDeInversionType

        ''' <summary>
        ''' Every field except the last is a String, so no number or date format is checked here.
        ''' Whatever text is set, an empty string included, is written verbatim, while Nothing makes
        ''' the serializer leave that element out.
        ''' </summary>
        Private identificacionBienField As String
        Private fechaInicioUtilizacionField As String
        Private prorrataAnualDefinitivaField As String
        Private regularizacionAnualDeduccionField As String
        Private identificacionEntregaField As String
        Private regularizacionDeduccionEfectuadaField As String
        Private refExternaField As String
        Private numRegistroAcuerdoFacturacionField As String
        ''' <summary>
        ''' The setter stores the caller's instance itself, so later edits to that object show up
        ''' here; Nothing omits the element.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' XmlSerializer needs this public parameterless constructor to create instances when
        ''' reading XML; it only runs the Object constructor and sets nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()

        End Sub
#Region "Propiedades extendidas de Engine"
        ''' <summary>
        ''' With no XmlElement attribute, the serializer names each element after its property, so
        ''' renaming a property changes the XML.
        ''' </summary>
        Public Overloads Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal Value As String)
                Me.identificacionBienField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property FechaInicioUtilizacion() As String
            Get
                Return Me.fechaInicioUtilizacionField
            End Get
            Set(ByVal Value As String)
                Me.fechaInicioUtilizacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property ProrrataAnualDefinitiva() As String
            Get
                Return Me.prorrataAnualDefinitivaField
            End Get
            Set(ByVal Value As String)
                Me.prorrataAnualDefinitivaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property RegularizacionAnualDeduccion() As String
            Get
                Return Me.regularizacionAnualDeduccionField
            End Get
            Set(ByVal Value As String)
                Me.regularizacionAnualDeduccionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property IdentificacionEntrega() As String
            Get
                Return Me.identificacionEntregaField
            End Get
            Set(ByVal Value As String)
                Me.identificacionEntregaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property RegularizacionDeduccionEfectuada() As String
            Get
                Return Me.regularizacionDeduccionEfectuadaField
            End Get
            Set(ByVal Value As String)
                Me.regularizacionDeduccionEfectuadaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal Value As String)
                Me.refExternaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal Value As String)
                Me.numRegistroAcuerdoFacturacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal Value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = Value
            End Set
        End Property
#End Region

    End Class

End Namespace
