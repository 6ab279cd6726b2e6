' Holds one BienDeInversion record as a class mapped by XmlSerializer. Each private field backs
' one public property, and the serializer writes each property as a child element named after it,
' in the order declared here, in the SuministroInformacion schema namespace set by
' XmlTypeAttribute. No accessor validates or converts, so whatever is set is written as is and
' whatever is read back is stored as is. RegistroRespuestaConsultaBienesType carries an instance
' in its DatosBienInversion property.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione" & _
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class BienDeInversionType

        Private identificacionBienField As String

        Private fechaInicioUtilizacionField As String

        Private prorrataAnualDefinitivaField As String

        Private regularizacionAnualDeduccionField As String

        Private identificacionEntregaField As String

        Private regularizacionDeduccionEfectuadaField As String

        Private refExternaField As String

        Private numRegistroAcuerdoFacturacionField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        ''' <summary>
        ''' The date travels as text: the serializer neither parses nor formats it, so its format is
        ''' decided wholly by whoever sets it and is written character for character.
        ''' </summary>
        Public Property FechaInicioUtilizacion() As String
            Get
                Return Me.fechaInicioUtilizacionField
            End Get
            Set(ByVal value As String)
                Me.fechaInicioUtilizacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as a String rather than a number, so no culture-specific formatting happens in this
        ''' class; with Option Strict Off, a numeric value assigned here is converted to text
        ''' implicitly by Visual Basic before it is stored.
        ''' </summary>
        Public Property ProrrataAnualDefinitiva() As String
            Get
                Return Me.prorrataAnualDefinitivaField
            End Get
            Set(ByVal value As String)
                Me.prorrataAnualDefinitivaField = value
            End Set
        End Property

        Public Property RegularizacionAnualDeduccion() As String
            Get
                Return Me.regularizacionAnualDeduccionField
            End Get
            Set(ByVal value As String)
                Me.regularizacionAnualDeduccionField = value
            End Set
        End Property

        Public Property IdentificacionEntrega() As String
            Get
                Return Me.identificacionEntregaField
            End Get
            Set(ByVal value As String)
                Me.identificacionEntregaField = value
            End Set
        End Property

        Public Property RegularizacionDeduccionEfectuada() As String
            Get
                Return Me.regularizacionDeduccionEfectuadaField
            End Get
            Set(ByVal value As String)
                Me.regularizacionDeduccionEfectuadaField = value
            End Set
        End Property

        ''' <summary>
        ''' RefExterna and NumRegistroAcuerdoFacturacion have the same element names as in
        ''' OperacionIntracomunitariaType, but each class declares its own copy, so changing one
        ''' leaves the other untouched.
        ''' </summary>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        ''' <summary>
        ''' While this reference is Nothing the serializer writes no EntidadSucedida element, and on
        ''' reading it stays Nothing when the element is absent.
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

End Namespace
