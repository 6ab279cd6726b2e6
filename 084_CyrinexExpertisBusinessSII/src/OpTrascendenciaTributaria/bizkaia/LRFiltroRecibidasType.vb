' Carries the filter for the received-invoices query, which XmlSerializer writes as one element
' per property with no logic of its own. The identifier, the date ranges and the paging key appear
' whenever an object is assigned. FacturaModificada and EstadoCuadre also need a True Specified
' flag before they are written. ClavePaginacion holds the paging key as an
' IDFacturaRecibidaNombreBCType.
Namespace OpTrascendenciaTributaria.bizkaia

    ''' <summary>
    ''' Filter for the received-invoices query. FechaCuadre reuses the submission-date range type,
    ''' so it is also a Desde/Hasta pair of raw strings. The paging key is an
    ''' IDFacturaRecibidaNombreBCType.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroRecibidasType
        Inherits Bizkaia.RegistroSii

        ''' <summary>
        ''' Same identifier type as the intra-community filter; when this is left Nothing, no
        ''' IDFactura element is sent.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Separate from fechaPresentacionField although the type matches, so the submission-date
        ''' and FechaCuadre ranges are set independently.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Starts False, so FacturaModificada is left out of a new filter until this is set;
        ''' XmlSerializer sets it True when reading XML that contains the element.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Same mechanism for EstadoCuadre, also False by default.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' This paging key has a third type, distinct from both the issued-invoice and
        ''' intra-community keys, so keys from different query kinds cannot be assigned to one
        ''' another.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Neither date range has a Specified flag; each is written whenever an object is assigned,
        ''' whatever that object contains.
        ''' </summary>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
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
        ''' FacturaModificada is written only when this is True.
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
        ''' Assigning here does not change the output by itself; the value is dropped on
        ''' serialization while EstadoCuadreSpecified stays False.
        ''' </summary>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' EstadoCuadre is written only when this is True. Without it the reconciliation state is
        ''' not filtered on in the request.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Paging key. Nothing omits it.
        ''' </summary>
        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
End Namespace
