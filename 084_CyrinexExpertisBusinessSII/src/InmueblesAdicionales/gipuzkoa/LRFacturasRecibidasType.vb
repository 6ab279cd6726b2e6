' Defines two record shapes for received invoices, one that removes an invoice and one that
' registers it, both built on RegistroSii and using the same schema namespace. State lives only in
' private fields behind plain get/set properties, so callers fill an instance and hand it to the
' XML serializer, which writes each property as an element in declaration order. Nothing here
' validates values: whatever is set is written, and reference values left as Nothing produce no
' element.
Option Compare Text

Imports System.Xml.Serialization

Namespace InmueblesAdicionales.gipuzkoa
    ''' <summary>
    ''' Removal of a received invoice. IDFactura is IDFacturaRecibidaNombreBCType, not the
    ''' IDFacturaRecibidaType used by LRFacturasRecibidasType, so a registration identifier cannot
    ''' be assigned here directly.
    ''' </summary>
    <System.Serializable(), System.Diagnostics.DebuggerStepThrough(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaRecibidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Nothing and an empty string serialize differently: the first gives no element, the
        ''' second gives an empty RefExterna element.
        ''' </summary>
        Private refExternaField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as given. Nothing omits the element.
        ''' </summary>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Registration of a received invoice. IDFactura is written before FacturaRecibida.
    ''' </summary>
    <System.Serializable(), System.Diagnostics.DebuggerStepThrough(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaRecibidaType

        Private facturaRecibidaField As FacturaRecibidaType

        ''' <summary>
        ''' The setter stores the value as given, with no check, so the identifier and the
        ''' FacturaRecibida body are never compared for consistency.
        ''' </summary>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' If this is Nothing, the serializer writes the identifier alone.
        ''' </summary>
        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set(ByVal value As FacturaRecibidaType)
                Me.facturaRecibidaField = value
            End Set
        End Property
    End Class

End Namespace
