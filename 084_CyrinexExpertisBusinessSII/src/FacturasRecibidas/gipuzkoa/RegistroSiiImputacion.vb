' Provides the imputation period member for the types listed in its XmlInclude attributes. That
' list lets XmlSerializer write and read those types through a RegistroSiiImputacion reference by
' means of xsi:type. The period itself is held in RegistroSiiImputacionPeriodoImputacion, which
' stores the fiscal year and the period.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace FacturasRecibidas.gipuzkoa
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasAgrupadasClienteType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasAgrupadasProveedorType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasClienteType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasProveedorType))> _
    Partial Public Class RegistroSiiImputacion
        ''' <summary>
        ''' Nested period object; when it is Nothing, the whole PeriodoImputacion element is
        ''' omitted.
        ''' </summary>
        Private periodoImputacionField As RegistroSiiImputacionPeriodoImputacion

        Public Property PeriodoImputacion() As RegistroSiiImputacionPeriodoImputacion
            Get
                Return Me.periodoImputacionField
            End Get
            Set(ByVal value As RegistroSiiImputacionPeriodoImputacion)
                Me.periodoImputacionField = value
            End Set
        End Property

    End Class
End Namespace
