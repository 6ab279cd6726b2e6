' Builds one entry for deleting a received invoice from the supply register. It carries the
' invoice identifier and an optional external reference. Both properties read and write their
' private fields directly, with no checks. The serializer therefore emits exactly the values last
' assigned. No call order is required, and either value may stay Nothing.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace Global.Cyrinex.Lornezo.Business.SII.FacturasRecibidas.gipuzkoa
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Partial Public Class LRBajaRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Deletion of a received invoice, identified through IDFacturaRecibidaNombreBCType. Base
        ''' class members come first.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

        ''' <summary>
        ''' The setter keeps the caller's object rather than a copy, so edits made to the identifier
        ''' after assignment still reach the serialized entry.
        ''' </summary>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Null omits RefExterna, but an empty string writes an empty element.
        ''' </summary>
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
