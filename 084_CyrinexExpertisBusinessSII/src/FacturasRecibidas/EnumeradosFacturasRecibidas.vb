' Declares the serializable base of the query filter classes and the anonymous period type that
' base carries. RegistroSiiImputacion holds one PeriodoImputacion object. Its XmlInclude list
' names the four filter subclasses, so a serializer typed to this base can write and read any of
' them with xsi:type. The period pairs a year string with a TipoPeriodoType value.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlInclude(GetType(LRFiltroFactInformadasClienteType)), _
    System.Xml.Serialization.XmlInclude(GetType(LRFiltroFactInformadasAgrupadasClienteType)), _
    System.Xml.Serialization.XmlInclude(GetType(LRFiltroFactInformadasProveedorType)), _
    System.Xml.Serialization.XmlInclude(GetType(LRFiltroFactInformadasAgrupadasProveedorType)), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & "i/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class RegistroSiiImputacion

        ''' <summary>
        ''' Inherited by every filter subclass and serialized before their own members. If it is
        ''' left as Nothing, the element is omitted.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/" & "es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class RegistroSiiImputacionPeriodoImputacion

        ''' <summary>
        ''' The year is a string written verbatim, with no range or format check.
        ''' </summary>
        Private ejercicioImputacionField As String

        ''' <summary>
        ''' Has no paired Specified flag, unlike EstadoCuadre in the filters, so the serializer
        ''' offers no switch to leave it out.
        ''' </summary>
        Private periodoImputacionField As TipoPeriodoType

        Public Property EjercicioImputacion() As String
            Get
                Return Me.ejercicioImputacionField
            End Get
            Set(ByVal value As String)
                Me.ejercicioImputacionField = value
            End Set
        End Property

        Public Property PeriodoImputacion() As TipoPeriodoType
            Get
                Return Me.periodoImputacionField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoImputacionField = value
            End Set
        End Property
    End Class

End Namespace
