' Describes, for XmlSerializer, three record shapes from query replies about received invoices: a
' payment record, a collection record and an additional-property record. Each pairs one data block
' with a DatosPresentacion2Type block. The record classes use the RespuestaConsultaLR namespace,
' while the shared blocks DatosPagoCobroType and DatosPresentacion2Type use the
' SuministroInformacion namespace. As a result, the child elements inside DatosPago or
' DatosPresentacion are qualified with a different namespace than the record elements that hold
' them. Every member is a plain get/set pair with no checks, so whatever value is set is what gets
' serialized.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/RespuestaConsultaLR.xsd")> Partial Public Class RegistroRespuestaConsultaPagosType

        ''' <summary>
        ''' DatosPago is written before DatosPresentacion because of declaration order. Either one
        ''' left Nothing is omitted.
        ''' </summary>
        Private datosPagoField As SII.FacturasRecibidas.DatosPagoCobroType

        ''' <summary>
        ''' DatosPresentacion2Type is shared by all three record classes here, so a change to it
        ''' changes the presentation block of every record.
        ''' </summary>
        Private datosPresentacionField As SII.FacturasRecibidas.DatosPresentacion2Type

        ''' <summary>
        ''' The DatosPago element takes this class's namespace, while Fecha, Importe and the other
        ''' elements inside it take the SuministroInformacion namespace of DatosPagoCobroType.
        ''' </summary>
        Public Property DatosPago() As SII.FacturasRecibidas.DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set(ByVal value As SII.FacturasRecibidas.DatosPagoCobroType)
                Me.datosPagoField = value
            End Set
        End Property

        Public Property DatosPresentacion() As SII.FacturasRecibidas.DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As SII.FacturasRecibidas.DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/SuministroInformacion.xsd")> Partial Public Class DatosPagoCobroType

        ''' <summary>
        ''' Shared by the payment and collection records. Fecha and Importe are text, so the
        ''' serializer formats neither dates nor numbers. 1234.5 goes out as "1234.5", and a
        ''' culture-dependent "1234,5" from ToString would also pass through unchanged.
        ''' </summary>
        Private fechaField As String

        ''' <summary>
        ''' Because Importe is kept as text, arithmetic needs parsing first. Decimal.Parse on a
        ''' machine whose culture uses a decimal comma and a dot group separator reads "1234.5" as
        ''' 12345, so parse with a fixed culture.
        ''' </summary>
        Private importeField As String

        ''' <summary>
        ''' Medio is the only member of this class that is not a String, so its XML form comes from
        ''' MedioPagoType's own serialization rules rather than being passed through as text.
        ''' </summary>
        Private medioField As SII.FacturasRecibidas.MedioPagoType

        ''' <summary>
        ''' Free text. Nothing here limits its length or content.
        ''' </summary>
        Private cuenta_O_MedioField As String

        ''' <summary>
        ''' Inside DatosPago or DatosCobro the elements are written as Fecha, Importe, Medio,
        ''' Cuenta_O_Medio, following declaration order.
        ''' </summary>
        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set(ByVal value As String)
                ' The setter stores the text as given, so a date in any other format is written
                ' out unchanged and nothing here rejects it.
                Me.fechaField = value
            End Set
        End Property

        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set(ByVal value As String)
                Me.importeField = value
            End Set
        End Property

        Public Property Medio() As SII.FacturasRecibidas.MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set(ByVal value As SII.FacturasRecibidas.MedioPagoType)
                Me.medioField = value
            End Set
        End Property

        ''' <summary>
        ''' The element name keeps the underscores exactly as Cuenta_O_Medio, since no XmlElement
        ''' attribute renames it.
        ''' </summary>
        Public Property Cuenta_O_Medio() As String
            Get
                Return Me.cuenta_O_MedioField
            End Get
            Set(ByVal value As String)
                Me.cuenta_O_MedioField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/SuministroInformacion.xsd")> Partial Public Class DatosPresentacion2Type

        ''' <summary>
        ''' All three values are kept as received text. TimestampPresentacion is not parsed into a
        ''' DateTime, so any ordering or date arithmetic must parse it first.
        ''' </summary>
        Private nIFPresentadorField As String

        ''' <summary>
        ''' Comparing two of these values as strings orders them correctly only if both use the same
        ''' fixed-width format.
        ''' </summary>
        Private timestampPresentacionField As String

        ''' <summary>
        ''' CSV is held as an opaque text code. Nothing here checks its length or form.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Inside DatosPresentacion the elements are written as NIFPresentador,
        ''' TimestampPresentacion, CSV.
        ''' </summary>
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(ByVal value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property

        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(ByVal value As String)
                Me.timestampPresentacionField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/RespuestaConsultaLR.xsd")> Partial Public Class RegistroRespuestaConsultaInmueblesAdicionalesType

        ''' <summary>
        ''' Same layout as the payment record, with DatosInmuebleType in place of DatosPagoCobroType
        ''' and DatosPresentacion still last.
        ''' </summary>
        Private datosInmueblesAdicionalesField As SII.FacturasRecibidas.DatosInmuebleType

        ''' <summary>
        ''' This is the same DatosPresentacion2Type used by the payment and collection records, so
        ''' one routine can read presentation data from all three.
        ''' </summary>
        Private datosPresentacionField As SII.FacturasRecibidas.DatosPresentacion2Type

        ''' <summary>
        ''' The element name is plural, but it holds a single DatosInmuebleType, not a list.
        ''' </summary>
        Public Property DatosInmueblesAdicionales() As SII.FacturasRecibidas.DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set(ByVal value As SII.FacturasRecibidas.DatosInmuebleType)
                Me.datosInmueblesAdicionalesField = value
            End Set
        End Property

        Public Property DatosPresentacion() As SII.FacturasRecibidas.DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As SII.FacturasRecibidas.DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/RespuestaConsultaLR.xsd")> Partial Public Class RegistroRespuestaConsultaCobrosType

        ''' <summary>
        ''' Reuses DatosPagoCobroType under the element name DatosCobro. Only the element name and
        ''' the containing class tell a collection from a payment.
        ''' </summary>
        Private datosCobroField As SII.FacturasRecibidas.DatosPagoCobroType

        Private datosPresentacionField As SII.FacturasRecibidas.DatosPresentacion2Type

        ''' <summary>
        ''' DatosCobro has the same Fecha, Importe, Medio and Cuenta_O_Medio children as DatosPago,
        ''' so a routine taking DatosPagoCobroType can read both payment and collection records.
        ''' </summary>
        Public Property DatosCobro() As SII.FacturasRecibidas.DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set(ByVal value As SII.FacturasRecibidas.DatosPagoCobroType)
                Me.datosCobroField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing links this presentation block to the DatosCobro beside it other than belonging
        ''' to the same record instance.
        ''' </summary>
        Public Property DatosPresentacion() As SII.FacturasRecibidas.DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As SII.FacturasRecibidas.DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

End Namespace
