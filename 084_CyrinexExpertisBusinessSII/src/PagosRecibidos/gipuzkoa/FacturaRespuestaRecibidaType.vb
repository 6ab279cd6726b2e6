' Defines classes that XmlSerializer maps to and from XML elements. FacturaRespuestaRecibidaType
' adds five members to FacturaRespuestaType. Its DesgloseFactura member holds a
' DesgloseFacturaRecibidasType, whose two arrays carry DetalleIVARecibida2Type and
' DetalleIVARecibidaType rows. Every member is a plain get/set pair over a private field with no
' checks, so amounts and dates kept as String travel as exactly the text that was read or
' assigned. Element names come from property names and element order from declaration order, so
' renaming or reordering a property changes the XML. Option Compare Text affects only string
' comparisons written in this file, and these members compare nothing.
Option Compare Text
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace PagosRecibidos.gipuzkoa
    '''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class FacturaRespuestaRecibidaType
    Inherits FacturaRespuestaType

    ''' <summary>
    ''' This class and DesgloseFacturaRecibidasType declare different XML namespaces. As a result,
    ''' the DesgloseFactura element takes this class's namespace, while the InversionSujetoPasivo
    ''' and DesgloseIVA elements inside it take the other one. Members inherited from
    ''' FacturaRespuestaType are written before the five declared here.
    ''' </summary>
    Private desgloseFacturaField As DesgloseFacturaRecibidasType

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' The value is kept as String, so no date parsing or culture conversion happens; an unset
    ''' value (Nothing) leaves the FechaRegContable element out of the output.
    ''' </summary>
    Private fechaRegContableField As String

    ''' <summary>
    ''' The value is held as text, not a number. A value such as "12.60" is written exactly as
    ''' assigned, and nothing here checks it against the DesgloseIVA rows.
    ''' </summary>
    Private cuotaDeducibleField As String

    Private pagosField As FacturaARType

    '''<remarks/>
    Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
        Get
            Return Me.desgloseFacturaField
        End Get
        Set(ByVal value As DesgloseFacturaRecibidasType)
            Me.desgloseFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaRegContable() As String
        Get
            Return Me.fechaRegContableField
        End Get
        Set(ByVal value As String)
            Me.fechaRegContableField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CuotaDeducible() As String
        Get
            Return Me.cuotaDeducibleField
        End Get
        Set(ByVal value As String)
            Me.cuotaDeducibleField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Pagos() As FacturaARType
        Get
            Return Me.pagosField
        End Get
        Set(ByVal value As FacturaARType)
            Me.pagosField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Public Class DesgloseFacturaRecibidasType

    ''' <summary>
    ''' Both arrays use wrapper-and-item form: the property name becomes the wrapper element and
    ''' each entry becomes a DetalleIVA element, so the two lists differ only by wrapper name and
    ''' row type. A Nothing array omits its wrapper entirely, while an empty array still writes an
    ''' empty wrapper.
    ''' </summary>
    Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

    Private desgloseIVAField() As DetalleIVARecibidaType

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
    Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
        Get
            ' Items use the five-member DetalleIVARecibida2Type, so the two compensation members
            ' of DetalleIVARecibidaType can never appear in this list.
            Return Me.inversionSujetoPasivoField
        End Get
        Set(ByVal value As DetalleIVARecibida2Type())
            Me.inversionSujetoPasivoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
    Public Property DesgloseIVA() As DetalleIVARecibidaType()
        Get
            ' Arrays cannot grow, so on reading XmlSerializer builds a new array from the
            ' DetalleIVA children and assigns it through this setter, replacing whatever was held
            ' before.
            Return Me.desgloseIVAField
        End Get
        Set(ByVal value As DetalleIVARecibidaType())
            Me.desgloseIVAField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Public Class DetalleIVARecibida2Type

    ''' <summary>
    ''' The first five members match those of DetalleIVARecibidaType in name and order. Nothing
    ''' links the two classes, so a change to one is not reflected in the other.
    ''' </summary>
    Private tipoImpositivoField As String

    Private baseImponibleField As String

    Private cuotaSoportadaField As String

    Private tipoRecargoEquivalenciaField As String

    Private cuotaRecargoEquivalenciaField As String

    '''<remarks/>
    Public Property TipoImpositivo() As String
        Get
            Return Me.tipoImpositivoField
        End Get
        Set(ByVal value As String)
            Me.tipoImpositivoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property BaseImponible() As String
        Get
            ' Rates and amounts are compared and stored as plain text: "21" and "21.00" remain
            ' different values. This class performs no arithmetic between BaseImponible and
            ' CuotaSoportada.
            Return Me.baseImponibleField
        End Get
        Set(ByVal value As String)
            Me.baseImponibleField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CuotaSoportada() As String
        Get
            Return Me.cuotaSoportadaField
        End Get
        Set(ByVal value As String)
            Me.cuotaSoportadaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property TipoRecargoEquivalencia() As String
        Get
            Return Me.tipoRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.tipoRecargoEquivalenciaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CuotaRecargoEquivalencia() As String
        Get
            Return Me.cuotaRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.cuotaRecargoEquivalenciaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Public Class DetalleIVARecibidaType

    Private tipoImpositivoField As String

    Private baseImponibleField As String

    Private cuotaSoportadaField As String

    Private tipoRecargoEquivalenciaField As String

    Private cuotaRecargoEquivalenciaField As String

    ''' <summary>
    ''' Null strings omit their elements, so a row with only the first five members set writes no
    ''' PorcentCompensacionREAGYP or ImporteCompensacionREAGYP element. These two members exist only
    ''' in the row type used by the DesgloseIVA list.
    ''' </summary>
    Private porcentCompensacionREAGYPField As String

    Private importeCompensacionREAGYPField As String

    '''<remarks/>
    Public Property TipoImpositivo() As String
        Get
            Return Me.tipoImpositivoField
        End Get
        Set(ByVal value As String)
            Me.tipoImpositivoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property BaseImponible() As String
        Get
            Return Me.baseImponibleField
        End Get
        Set(ByVal value As String)
            Me.baseImponibleField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CuotaSoportada() As String
        Get
            Return Me.cuotaSoportadaField
        End Get
        Set(ByVal value As String)
            Me.cuotaSoportadaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property TipoRecargoEquivalencia() As String
        Get
            Return Me.tipoRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.tipoRecargoEquivalenciaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CuotaRecargoEquivalencia() As String
        Get
            Return Me.cuotaRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.cuotaRecargoEquivalenciaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PorcentCompensacionREAGYP() As String
        Get
            Return Me.porcentCompensacionREAGYPField
        End Get
        Set(ByVal value As String)
            Me.porcentCompensacionREAGYPField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ImporteCompensacionREAGYP() As String
        Get
            Return Me.importeCompensacionREAGYPField
        End Get
        Set(ByVal value As String)
            Me.importeCompensacionREAGYPField = value
        End Set
    End Property
End Class

End Namespace
