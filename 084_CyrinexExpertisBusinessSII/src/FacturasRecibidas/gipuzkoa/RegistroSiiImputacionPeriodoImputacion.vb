' Holds the fiscal year and period of an imputation for RegistroSiiImputacion. It maps to an
' anonymous schema type nested under that parent's element.
Imports System.Xml.Serialization
Namespace FacturasRecibidas.gipuzkoa
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Partial Public Class RegistroSiiImputacionPeriodoImputacion
        ''' <summary>
        ''' Year kept as text and written verbatim, so no numeric range is enforced here.
        ''' </summary>
        Private ejercicioImputacionField As String

        ''' <summary>
        ''' Uses the same element name, PeriodoImputacion, as the parent's member; in the XML they
        ''' are told apart by nesting level, not by name.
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
