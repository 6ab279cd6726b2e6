Imports System.CodeDom.Compiler
Imports System.Xml.Serialization

Namespace InmueblesAdicionales.gipuzkoa

#Region "Incluido en schema SuministroLRFacturasEmitas_v1_0.xsd"

#End Region

End Namespace
