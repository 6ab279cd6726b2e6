' Defines shared building blocks in the SuministroInformacion.xsd namespace: a counterpart with a
' name and a NIF-or-IDOtro choice, a date range held as two strings, the RegistroSii base with its
' PeriodoLiquidacion, and an invoice identifier with its issuer. RegistroSii is the common
' ancestor of every class listed in its XmlInclude attributes, so its PeriodoLiquidacion element
' is written before any subclass element. Both Item properties are XML choices: the runtime type
' of the assigned object decides which element name is written. None of the accessors validate,
' convert or copy values.
Imports System.Xml.Serialization

Namespace FacturasRecibidas
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/SuministroInformacion.xsd")>  _
Partial Public Class ContraparteConsultaType
    
    Private nombreRazonField As String
    
    ''' <summary>
    ''' Holds either a String or an IDOtroType, as mapped by the attributes on Item.
    ''' </summary>
    Private itemField As Object
    
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Choice mapping: assigning the String ABC writes an NIF element containing ABC, and assigning
    ''' an IDOtroType writes an IDOtro element. Nothing writes neither element. Any other type, such
    ''' as an Integer, makes XmlSerializer throw InvalidOperationException during serialization. On
    ''' read, Item receives a String or an IDOtroType depending on which element was present.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/SuministroInformacion.xsd")>  _
Partial Public Class RangoFechaPresentacionType
	
	''' <summary>
	''' Text as supplied: nothing here parses it or checks that Desde comes before Hasta, so
	''' formatting and ordering rest with the caller.
	''' </summary>
	Private desdeField As String
	
	''' <summary>
	''' Independent of Desde; if either is Nothing, only that child element is left out.
	''' </summary>
	Private hastaField As String
	
	Public Property Desde() As String
		Get
			Return Me.desdeField
		End Get
		Set
			Me.desdeField = value
		End Set
	End Property
	
	Public Property Hasta() As String
		Get
			Return Me.hastaField
		End Get
		Set
			Me.hastaField = value
		End Set
	End Property
End Class


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/SuministroInformacion.xsd")>  _
Partial Public Class RegistroSii
	
	''' <summary>
	''' The XmlInclude list on this class lets a RegistroSii-typed member or array hold any listed
	''' subclass, which the serializer marks with xsi:type. Serializing an unlisted subclass through
	''' a RegistroSii reference fails with InvalidOperationException. For every subclass,
	''' PeriodoLiquidacion is written first.
	''' </summary>
	Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion
	
	Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
		Get
			Return Me.periodoLiquidacionField
		End Get
		Set
			Me.periodoLiquidacionField = value
		End Set
	End Property
End Class


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/SuministroInformacion.xsd")>  _
Partial Public Class RegistroSiiPeriodoLiquidacion
	
	''' <summary>
	''' Ejercicio is text, so the caller supplies its exact form. Periodo has no ...Specified
	''' companion, so its presence depends only on the value itself.
	''' </summary>
	Private ejercicioField As String
	
	Private periodoField As TipoPeriodoType
	
	Public Property Ejercicio() As String
		Get
			Return Me.ejercicioField
		End Get
		Set
			Me.ejercicioField = value
		End Set
	End Property
	
	Public Property Periodo() As TipoPeriodoType
		Get
			Return Me.periodoField
		End Get
		Set
			Me.periodoField = value
		End Set
	End Property
End Class


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/SuministroInformacion.xsd")>  _
Partial Public Class IDFacturaConsulta1Type
	
	''' <summary>
	''' The issuer part of the identifier: an inline class carrying NombreRazon plus the
	''' NIF-or-IDOtro choice.
	''' </summary>
	Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura
	
	Private numSerieFacturaEmisorField As String
	
	''' <summary>
	''' Like the other dates in these classes, this is a string written verbatim.
	''' </summary>
	Private fechaExpedicionFacturaEmisorField As String
	
	Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
		Get
			Return Me.iDEmisorFacturaField
		End Get
		Set
			Me.iDEmisorFacturaField = value
		End Set
	End Property
	
	Public Property NumSerieFacturaEmisor() As String
		Get
			Return Me.numSerieFacturaEmisorField
		End Get
		Set
			Me.numSerieFacturaEmisorField = value
		End Set
	End Property
	
	Public Property FechaExpedicionFacturaEmisor() As String
		Get
			Return Me.fechaExpedicionFacturaEmisorField
		End Get
		Set
			Me.fechaExpedicionFacturaEmisorField = value
		End Set
	End Property
End Class


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/SuministroInformacion.xsd")>  _
Partial Public Class IDFacturaConsulta1TypeIDEmisorFactura
	
	Private nombreRazonField As String
	
	Private itemField As Object
	
	Public Property NombreRazon() As String
		Get
			Return Me.nombreRazonField
		End Get
		Set
			Me.nombreRazonField = value
		End Set
	End Property
	
	''' <summary>
	''' The same NIF/IDOtro choice as in ContraparteConsultaType. The attributes are listed in the
	''' other order, which does not change the mapping, because the element name is chosen from the
	''' runtime type on write and from the element name on read.
	''' </summary>
	<System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
	 System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
	Public Property Item() As Object
		Get
			Return Me.itemField
		End Get
		Set
			Me.itemField = value
		End Set
	End Property
End Class
End Namespace
