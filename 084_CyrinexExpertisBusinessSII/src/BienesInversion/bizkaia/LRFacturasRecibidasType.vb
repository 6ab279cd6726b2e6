' Pairs a received-invoice key with its FacturaRecibidaType body, written after RegistroSii's
' members, as one SuministroLR record. IDFactura is written before FacturaRecibida because the
' serializer follows declaration order, so reordering the properties would reorder the elements.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRFacturasRecibidasType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaRecibidaType
    
    ''' <summary>
    ''' Holds the whole FacturaRecibidaType, including the members it inherits from FacturaType.
    ''' </summary>
    Private facturaRecibidaField As FacturaRecibidaType
    
    Public Property IDFactura() As IDFacturaRecibidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    Public Property FacturaRecibida() As FacturaRecibidaType
        Get
            Return Me.facturaRecibidaField
        End Get
        Set
            Me.facturaRecibidaField = value
        End Set
    End Property
End Class
End Namespace
