' Defines the concrete response documents. Each class inherits the common document fields from
' RespuestaComunBajaType and adds one RespuestaLinea array whose element type is one of the
' per-line classes. All seven appear in the base class's XmlInclude list, so they can also be
' handled through a base-typed reference. Each array is written as a flat run of RespuestaLinea
' elements after the inherited members, and reading a document fills it in element order. The
' arrays are Nothing until assigned, and the setter replaces them rather than appending.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace FacturasEmitidas.gipuzkoa

    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Serializable(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' The array is Nothing on a new instance. Code that reads lines must allow for that before
        ''' taking its length.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType

        ''' <summary>
        ''' XmlElement on an array flattens the items, so three entries become three sibling
        ''' RespuestaLinea elements with no wrapper, and a Nothing array writes none. The element
        ''' name is the same in every class in this file, so the concrete class decides which line
        ''' type the entries bind to.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its lines are RespuestaAgenciasViajesBajaType entries. Apart from that element type, it is
    ''' identical to the other six classes here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Serializable(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its lines are RespuestaMetalicoBajaType entries, each identified by a period and
    ''' Contraparte.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Serializable(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaMetalicoBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaMetalicoBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its lines are RespuestaComunitariaBajaType entries, each identified by IDFactura and
    ''' RefExterna.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Serializable(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaComunitariaBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaComunitariaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its lines are RespuestaBienBajaType entries, which carry both a period and an IDFactura.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Serializable(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaBienBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaBienBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaBienBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its lines are RespuestaRecibidaBajaType entries, identified by
    ''' IDFacturaRecibidaNombreBCType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Serializable(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaRecibidaBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its lines are RespuestaExpedidaBajaType entries. The inherited Cabecera and EstadoEnvio are
    ''' written before them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Serializable(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaExpedidaBajaType

        ''' <summary>
        ''' The setter replaces the whole array. Adding one line means building a larger array and
        ''' assigning it, because the property exposes no list operations.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

End Namespace
