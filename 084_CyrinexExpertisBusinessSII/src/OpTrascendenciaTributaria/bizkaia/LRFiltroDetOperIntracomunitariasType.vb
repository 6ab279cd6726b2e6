' Carries the filter for the intra-community operations detail query, which XmlSerializer writes
' as one element per property with no logic of its own. It narrows by an IDFacturaConsulta1Type
' identifier and a submission-date range, adds FacturaModificada only when its Specified flag is
' True, and passes ClavePaginacion for paging.
Namespace OpTrascendenciaTributaria.bizkaia

    ''' <summary>
    ''' Filter for the intra-community operations detail query. ClavePaginacion reuses
    ''' IDFacturaComunitariaType, the same type that identifies the record in
    ''' LRBajaOperacionIntracomunitariaType, instead of a dedicated paging class.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits Bizkaia.RegistroSii

        ''' <summary>
        ''' Uses IDFacturaConsulta1Type, unlike the IDFacturaConsulta2Type in the issued-invoices
        ''' filter; when this is left Nothing, the IDFactura element is omitted.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Starts False; when reading XML, XmlSerializer sets it True if FacturaModificada is
        ''' present, so a deserialized filter keeps that element when it is serialized again.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Separate from iDFacturaField and of a different type, so a paging key and an invoice
        ''' filter are set independently.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' FechaPresentacion has no Specified companion, so whether it is written depends only on
        ''' whether an object is assigned.
        ''' </summary>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' FacturaModificada is written only when this is True. Assigning the value alone omits it.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Paging key. Nothing omits it.
        ''' </summary>
        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
End Namespace
