' Holds the details of one intracomunitaria operation for XmlSerializer in the
' SuministroInformacion schema namespace; RespuestaDetOperIntracomunitariaType carries it in
' DetOperIntracomunitarias. Several members use their own declared types, the descriptive and
' reference fields are plain strings, and EntidadSucedida is a nested object.
' RegPrevioGGEEoREDEMEoCompetencia is the member that needs extra care: the serializer writes it
' only while its companion Specified flag is True, so callers must set the value and the flag
' together.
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
    Partial Public Class OperacionIntracomunitariaType

        ''' <summary>
        ''' Unlike RegPrevioGGEEoREDEMEoCompetencia, these members have no Specified companion, so
        ''' whether they are written depends only on their own value.
        ''' </summary>
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

        Private estadoMiembroField As CountryMiembroType

        ''' <summary>
        ''' The four strings from PlazoOperacion to FacturasODocumentacion are free text to this
        ''' class: no length or content limit is applied before they are written.
        ''' </summary>
        Private plazoOperacionField As String

        Private descripcionBienesField As String

        Private direccionOperadorField As String

        Private facturasODocumentacionField As String

        Private refExternaField As String

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' EntidadSucedida is written only when it is not Nothing, and it stays Nothing when the
        ''' element is absent on reading.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Holds the value of RegPrevioGGEEoREDEMEoCompetencia; a value stored here does not by
        ''' itself cause the element to be written.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        ''' <summary>
        ''' Companion flag for the field above. It starts as False, so a new object omits
        ''' RegPrevioGGEEoREDEMEoCompetencia until the flag is set.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
            Get
                Return Me.tipoOperacionField
            End Get
            Set(ByVal value As OperacionIntracomunitariaTypeTipoOperacion)
                Me.tipoOperacionField = value
            End Set
        End Property

        Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
            Get
                Return Me.claveDeclaradoField
            End Get
            Set(ByVal value As OperacionIntracomunitariaTypeClaveDeclarado)
                Me.claveDeclaradoField = value
            End Set
        End Property

        Public Property EstadoMiembro() As CountryMiembroType
            Get
                Return Me.estadoMiembroField
            End Get
            Set(ByVal value As CountryMiembroType)
                Me.estadoMiembroField = value
            End Set
        End Property

        Public Property PlazoOperacion() As String
            Get
                Return Me.plazoOperacionField
            End Get
            Set(ByVal value As String)
                Me.plazoOperacionField = value
            End Set
        End Property

        Public Property DescripcionBienes() As String
            Get
                Return Me.descripcionBienesField
            End Get
            Set(ByVal value As String)
                Me.descripcionBienesField = value
            End Set
        End Property

        Public Property DireccionOperador() As String
            Get
                Return Me.direccionOperadorField
            End Get
            Set(ByVal value As String)
                Me.direccionOperadorField = value
            End Set
        End Property

        Public Property FacturasODocumentacion() As String
            Get
                Return Me.facturasODocumentacionField
            End Get
            Set(ByVal value As String)
                Me.facturasODocumentacionField = value
            End Set
        End Property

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

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

        ''' <summary>
        ''' The setter stores only the value and leaves RegPrevioGGEEoREDEMEoCompetenciaSpecified
        ''' untouched, so assigning here without also setting the flag produces output without the
        ''' element.
        ''' </summary>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. Its name, the property name plus
        ''' Specified, makes the serializer consult it: False omits the element on writing, and
        ''' reading a document that contains the element sets it to True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
