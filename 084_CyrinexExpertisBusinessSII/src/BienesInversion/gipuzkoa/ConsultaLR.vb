' Defines XmlSerializer-shaped filter classes in one ConsultaLR.xsd namespace, each holding the
' identifier of one invoice to query by. The additional-property filter holds only an
' issued-invoice identifier. The payments filter uses a received-invoice identifier and the
' collections filter an issued-invoice one, and these two also carry an optional ClavePaginacion.
' A caller must set ClavePaginacion and then set ClavePaginacionSpecified to True, because
' assigning the number alone never raises the flag and the value would be dropped from the output.
Option Compare Text
Option Explicit On
Option Strict On

Imports System.Xml.Serialization

Namespace BienesInversion.gipuzkoa

    ''' <summary>
    ''' Filter naming one issued invoice whose additional property records are queried.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroInmueblesAdicionalesType

        ''' <summary>
        ''' Plain backing store with no checks in the setter, so Nothing is kept and the element is
        ''' simply left out when serialized.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Payments filter keyed by a received invoice, identified by issuer name plus NIF or IDOtro.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroPagosType

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private clavePaginacionField As Double

        ''' <summary>
        ''' Kept apart from the Double because a Double cannot be Nothing, so this flag is the only
        ''' record of whether a key was given.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to 0 and is written only when ClavePaginacionSpecified is True. A key of 0 with
        ''' the flag set is written as 0, not omitted.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore stops the flag being written as its own element. The serializer still reads it
        ''' by name to decide whether ClavePaginacion is emitted, and sets it to True when reading
        ''' XML that contains the key.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Collections filter keyed by an issued invoice. It follows the same ClavePaginacion and
    ''' Specified rules as LRFiltroPagosType.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosType

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private clavePaginacionField As Double

        ''' <summary>
        ''' Starts False, so a new filter sends no key until the caller raises this flag.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Any Double is accepted, including 0 and negatives, and nothing here ties a new value to
        ''' the flag.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Clearing this flag later drops the key on the next serialization, even though
        ''' ClavePaginacion keeps its old value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class


End Namespace
