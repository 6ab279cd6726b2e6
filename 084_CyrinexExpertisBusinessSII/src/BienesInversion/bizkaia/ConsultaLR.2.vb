' Defines six request types for the ConsultaLR.xsd namespace. Each is a ConsultaInformacion
' subclass that adds exactly one FiltroConsulta element, typed to its own filter class. The
' classes hold no logic: a caller fills the inherited members and the filter, and XmlSerializer
' turns the object into XML. Because XmlSerializer writes base-class members first, the inherited
' members come before FiltroConsulta. Option Compare Text makes any string comparison written in
' this file case-insensitive, and Option Strict On rejects implicit narrowing and late binding, so
' each filter assignment must already have the declared filter type.
Option Compare Text
Option Strict On
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia

	''' <summary>
	''' The XmlType namespace places this type in the ConsultaLR.xsd namespace, and changing it
	''' stops the output matching that schema. SerializableAttribute also allows runtime
	''' serialization of the private field outside XML, and DebuggerStepThrough makes the debugger
	''' step over these accessors.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
	Public Class LRConsultaAgenciasViajesType
		Inherits ConsultaInformacion

		''' <summary>
		''' Starts as Nothing, and while it is Nothing XmlSerializer writes no FiltroConsulta
		''' element, so the request then carries only the inherited members.
		''' </summary>
		Private filtroConsultaField As LRFiltroAgenciasViajesType

        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesType)
                Me.filtroConsultaField = value
            End Set
        End Property
	End Class

	''' <summary>
	''' Same shape as the class above with a different filter type. The six classes each declare
	''' their own FiltroConsulta, so no single property on the shared base can set the filter for
	''' all of them.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
	Public Class LRConsultaCobrosMetalicoType
		Inherits ConsultaInformacion

		Private filtroConsultaField As LRFiltroCobrosMetalicoType

        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoType)
                Me.filtroConsultaField = value
            End Set
        End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
	Public Class LRConsultaDetOperIntracomunitariasType
		Inherits ConsultaInformacion

		''' <summary>
		''' The six FiltroConsulta properties share a name but not a type, and each is declared
		''' fresh in its own class rather than overriding anything on ConsultaInformacion.
		''' </summary>
		Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType

        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroDetOperIntracomunitariasType)
                Me.filtroConsultaField = value
            End Set
        End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
	Public Class LRConsultaBienesInversionType
		Inherits ConsultaInformacion

		Private filtroConsultaField As LRFiltroBienInversionType

        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroBienInversionType)
                Me.filtroConsultaField = value
            End Set
        End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
	Public Class LRConsultaEmitidasType
		Inherits ConsultaInformacion

		Private filtroConsultaField As LRFiltroEmitidasType

        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroEmitidasType)
                Me.filtroConsultaField = value
            End Set
        End Property
	End Class

	''' <summary>
	''' As in every class here, no XmlElement attribute renames the property, so the XML element
	''' name comes straight from the property name, and renaming FiltroConsulta renames the element.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
	Public Class LRConsultaRecibidasType
		Inherits ConsultaInformacion

		Private filtroConsultaField As LRFiltroRecibidasType

        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroRecibidasType)
                Me.filtroConsultaField = value
            End Set
        End Property
	End Class
End Namespace
