' Serves as the common base of the invoice records in a query response, mapped by XmlSerializer
' into the RespuestaConsultaLR.xsd namespace. Its members include TipoFactura, rectification data,
' grouped and rectified invoice IDs, operation keys, totals and several optional blocks, and
' derived types such as FacturaRespuestaRecibidaType and FacturaRespuestaInformadaProveedorType
' add their own members on top. Six optional members pair a value field with a Boolean Specified
' flag that the serializer reads when writing and sets when reading, so a caller must set both.
' Every accessor just reads or writes its backing field, with no validation or conversion.
Option Compare Text
Option Strict Off


Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa
Namespace OpTrascendenciaTributaria.gipuzkoa
    ''' <summary>
    ''' XmlInclude tells the serializer about four derived types, so a member declared as
    ''' FacturaRespuestaType can hold any of them and is written with an xsi:type naming the actual
    ''' class. A derived class missing from this list cannot be serialized through the base type.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>
    Public Class FacturaRespuestaType

        ''' <summary>
        ''' Unlike TipoRectificativa, TipoFactura has no Specified flag, so writing it is never
        ''' gated by one.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType
        Private tipoRectificativaField As ClaveTipoRectificativaType
        ''' <summary>
        ''' The serializer writes TipoRectificativa only while this flag is True and sets it to True
        ''' when the element is read. Assigning TipoRectificativa alone leaves it out of the XML.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean
        ''' <summary>
        ''' Both ID arrays hold IDFacturaARType items and are returned and stored by reference, not
        ''' copied.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType
        Private facturasRectificadasField() As IDFacturaARType
        Private importeRectificacionField As DesgloseRectificacionType
        Private fechaOperacionField As String
        ''' <summary>
        ''' The main operation key has no Specified flag, while the two additional keys each have
        ''' one, so only the additional keys can be left out by clearing a flag.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
        Private numRegistroAcuerdoFacturacionField As String
        ''' <summary>
        ''' Amounts and dates in this class are Strings, so no numeric, date or sum check happens.
        ''' ImporteTotal is not derived from any breakdown.
        ''' </summary>
        Private importeTotalField As String
        Private baseImponibleACosteField As String
        Private descripcionOperacionField As String
        Private refExternaField As String
        ''' <summary>
        ''' Paired with the flag below; the serializer writes this element only when that flag is
        ''' True.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
        Private macrodatoField As MacrodatoType
        Private macrodatoFieldSpecified As Boolean

        ''' <summary>
        ''' Runs the Object constructor. Derived classes call it through MyBase.New, and the
        ''' serializer needs this parameterless form.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
        End Sub
#Region "Propiedades extendidas de Engine"

        Public Overloads Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set(ByVal Value As ClaveTipoFacturaType)
                Me.tipoFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set(ByVal Value As ClaveTipoRectificativaType)
                Me.tipoRectificativaField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Overloads Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.tipoRectificativaFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)>
        Public Overloads Property FacturasAgrupadas() As IDFacturaARType()
            Get
                ' Items are written as IDFacturaAgrupada elements inside a FacturasAgrupadas
                ' wrapper. Nothing items are skipped because IsNullable is False, and a Nothing
                ' array writes no wrapper.
                Return Me.facturasAgrupadasField
            End Get
            Set(ByVal Value As IDFacturaARType())
                Me.facturasAgrupadasField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)>
        Public Overloads Property FacturasRectificadas() As IDFacturaARType()
            Get
                ' Same layout for rectified invoices, with each item named IDFacturaRectificada;
                ' the getter returns the live array.
                Return Me.facturasRectificadasField
            End Get
            Set(ByVal Value As IDFacturaARType())
                Me.facturasRectificadasField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                ' Nested DesgloseRectificacionType with the three rectified amounts. It is
                ' independent of TipoRectificativa and its flag, so setting one does not set the
                ' other.
                Return Me.importeRectificacionField
            End Get
            Set(ByVal Value As DesgloseRectificacionType)
                Me.importeRectificacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set(ByVal Value As String)
                Me.fechaOperacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(ByVal Value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(ByVal Value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Overloads Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                ' Clearing this flag omits ClaveRegimenEspecialOTrascendenciaAdicional1 from the
                ' XML even if the value is set; reading XML that contains the element turns the
                ' flag on.
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = Value
            End Set
        End Property


        '''<remarks/>
        Public Overloads Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(ByVal Value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Overloads Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                ' Gates the second additional key the same way as the first.
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = Value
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
        Public Overloads Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal Value As String)
                Me.importeTotalField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set(ByVal Value As String)
                Me.baseImponibleACosteField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set(ByVal Value As String)
                Me.descripcionOperacionField = Value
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
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>
        Public Overloads Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                ' The XmlElement attribute names this element FacturaSimplificadaArticulos7.2_7.3,
                ' a name with dots that a VB property cannot carry. XML must match that spelling
                ' to be read.
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal Value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Overloads Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                ' EntidadSucedida has the same type as in BienDeInversionType and has no Specified
                ' flag.
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal Value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal Value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Overloads Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                ' Whether RegPrevioGGEEoREDEMEoCompetencia is written depends on this flag, not on
                ' the value.
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set(ByVal Value As MacrodatoType)
                Me.macrodatoField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Overloads Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                ' Last gated member: Macrodato appears in the XML only while this flag is True.
                Me.macrodatoFieldSpecified = Value
            End Set
        End Property
#End Region


    End Class
End Namespace
