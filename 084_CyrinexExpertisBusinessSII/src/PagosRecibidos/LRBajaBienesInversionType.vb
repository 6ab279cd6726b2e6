' Extends RegistroSii with an invoice identifier of IDFacturaComunitariaType plus two free-text
' strings, IdentificacionBien and RefExterna. Values are kept by reference without any check.
' XmlSerializer writes them after the inherited members in declaration order and omits any that is
' Nothing.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRBajaBienesInversionType

        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Both strings pass through unchanged. An empty string still produces an empty element,
        ''' while Nothing produces no element, so the two are not interchangeable in the XML.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

        Public Property IDFactura() As IDFacturaComunitariaType

            Get

                Return Me.iDFacturaField

            End Get

            Set(ByVal value As IDFacturaComunitariaType)

                Me.iDFacturaField = value

            End Set

        End Property


        Public Property IdentificacionBien() As String

            Get

                Return Me.identificacionBienField

            End Get

            Set(ByVal value As String)

                Me.identificacionBienField = value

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
