' Holds the VAT breakdown of a received invoice as two optional arrays of detail lines, in the
' SuministroInformacion schema namespace. Each array is written as a wrapper element named after
' its property, with one DetalleIVA child per entry, and the two arrays hold different detail
' types.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class DesgloseFacturaRecibidasType
    
    ''' <summary>
    ''' If this is left Nothing, the InversionSujetoPasivo wrapper is omitted. A two-entry array
    ''' yields the wrapper with two DetalleIVA children, and Nothing entries are dropped because
    ''' IsNullable is False.
    ''' </summary>
    Private inversionSujetoPasivoField() As DetalleIVARecibida2Type
    
    Private desgloseIVAField() As DetalleIVARecibidaType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
    Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
        Get
            Return Me.inversionSujetoPasivoField
        End Get
        Set
            Me.inversionSujetoPasivoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
    Public Property DesgloseIVA() As DetalleIVARecibidaType()
        Get
            Return Me.desgloseIVAField
        End Get
        Set
            Me.desgloseIVAField = value
        End Set
    End Property
End Class
End Namespace
