' Describes, for XmlSerializer, the baja record for an operación intracomunitaria. It inherits
' PeriodoLiquidacion from RegistroSii and adds the invoice identifier and an external reference
' string. It is one of the subclasses RegistroSii lists in XmlInclude, so it is written with its
' own xsi:type. Leaving either property Nothing omits that element.
Imports System.Xml.Serialization
Namespace OpTrascendenciaTributaria.bizkaia


    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits Bizkaia.RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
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
    End Class

End Namespace
