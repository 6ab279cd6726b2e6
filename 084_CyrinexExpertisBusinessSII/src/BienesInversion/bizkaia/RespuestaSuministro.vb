' Maps three response records from the RespuestaSuministro.xsd namespace, each paired with its own
' anonymous PeriodoLiquidacion class that holds Ejercicio and Periodo. Every record carries a
' Contraparte, an EstadoRegistro, an error code and description, and a CSV string. Only
' RespuestaOperacionesSegurosBajaType also carries ClaveOperacion. The classes contain no logic,
' so XmlSerializer reads or writes them purely from the property declarations, in the order the
' properties are declared. The three period classes have identical members but are unrelated
' types, so an instance of one cannot be assigned to another record's PeriodoLiquidacion.
Option Compare Text
Option Strict On
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia

#Region "RespuestaBajaOperacionesSeguros"

	''' <summary>
	''' No member of this class has an XxxSpecified companion flag, unlike the invoice types, so
	''' whether an element appears depends only on the serializer's default handling of each
	''' member's value.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
	Public Class RespuestaOperacionesSegurosBajaType

		''' <summary>
		''' Points to the nested anonymous class below, which exists only to give the
		''' PeriodoLiquidacion element its two children. It stays Nothing until set, or until a
		''' document that contains the element is read.
		''' </summary>
		Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

		Private contraparteField As PersonaFisicaJuridicaType

		Private claveOperacionField As ClaveOperacionType

		Private estadoRegistroField As EstadoRegistroType

		''' <summary>
		''' Stays Nothing when a read document has no CodigoErrorRegistro element, so a missing code
		''' is Nothing rather than an empty string.
		''' </summary>
		Private codigoErrorRegistroField As String

		Private descripcionErrorRegistroField As String

		''' <summary>
		''' The CSV value is kept as an opaque String, and nothing in this class builds, parses or
		''' checks it.
		''' </summary>
		Private cSVField As String

        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' ClaveOperacion exists only in this record type. The two other response records in this
        ''' file have no such member, so code that treats all three alike cannot rely on it.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType integer declares the schema type as xs:integer while the value stays a String.
        ''' No numeric parsing happens in this class and no Int32 range applies, so a caller that
        ''' needs a number must convert the text itself.
        ''' </summary>
        <XmlElement(DataType:="integer")>
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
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

	''' <summary>
	''' AnonymousType:=True maps this class to the inline complex type of the PeriodoLiquidacion
	''' element. The serializer never gives it an xsi:type name, and the class has meaning only as
	''' that element's content.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
	Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

		''' <summary>
		''' No format check is applied to Ejercicio: whatever string is stored is written as the
		''' element text, and whatever text is read is stored unchanged.
		''' </summary>
		Private ejercicioField As String

		Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
	End Class

#End Region

#Region "RespuestaBajaAgenciasDeViajes"

	''' <summary>
	''' Same member list as the seguros record above, minus ClaveOperacion. The classes share no
	''' base class, so a member added to one is not seen by the others, and any shared handling has
	''' to be written once per class.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
	Public Class RespuestaAgenciasViajesBajaType

		''' <summary>
		''' Typed to this record's own period class,
		''' RespuestaAgenciasViajesBajaTypePeriodoLiquidacion, not to the seguros one, even though
		''' the members match.
		''' </summary>
		Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

		Private contraparteField As PersonaFisicaJuridicaType

		Private estadoRegistroField As EstadoRegistroType

		Private codigoErrorRegistroField As String

		Private descripcionErrorRegistroField As String

		Private cSVField As String

        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Same xs:integer-as-String mapping as in the seguros record. The code is stored as text,
        ''' and no conversion or range check happens here.
        ''' </summary>
        <XmlElement(DataType:="integer")>
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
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

	''' <summary>
	''' Anonymous-type twin of the seguros period class. The separate class name is what lets each
	''' record keep its own inline PeriodoLiquidacion type in the mapping.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
	Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

		Private ejercicioField As String

		Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
	End Class

#End Region

#Region "RespuestaBajaCobrosMetalico"

	''' <summary>
	''' Third record with the same five shared members as the agencias record, and likewise no
	''' ClaveOperacion.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
	Public Class RespuestaMetalicoBajaType

		''' <summary>
		''' Like the other two records, it holds its own period class and stays Nothing until
		''' assigned or read.
		''' </summary>
		Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion

		Private contraparteField As PersonaFisicaJuridicaType

		Private estadoRegistroField As EstadoRegistroType

		Private codigoErrorRegistroField As String

		Private descripcionErrorRegistroField As String

		Private cSVField As String

        Public Property PeriodoLiquidacion() As RespuestaMetalicoBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaMetalicoBajaTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Again a String marked xs:integer. Comparing codes across the three record types means
        ''' comparing strings, and the class trims or normalises nothing.
        ''' </summary>
        <XmlElement(DataType:="integer")>
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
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

	''' <summary>
	''' Period class for the metalico record, with the same Ejercicio and Periodo members and the
	''' same anonymous-type mapping as the two above.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
	Public Class RespuestaMetalicoBajaTypePeriodoLiquidacion

		Private ejercicioField As String

		Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
	End Class

#End Region

End Namespace
