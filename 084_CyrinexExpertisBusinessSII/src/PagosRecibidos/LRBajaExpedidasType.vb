' Holds one issued-invoice cancellation entry as an XML-serializable class derived from
' RegistroSii, tagged with the SuministroLR schema namespace. IDFactura and RefExterna are plain
' get/set pairs over private fields with no checks. Whatever the caller assigns is exactly what
' XmlSerializer writes, in declaration order.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    ''' <summary>
    ''' Cancellation of an issued invoice. Its identifier type matches the paging key of
    ''' LRFiltroEmitidasType but differs from IDFacturaExpedidaType, the type used on submission.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRBajaExpedidasType

        Inherits RegistroSii

        ''' <summary>
        ''' Backing field for IDFactura; while it is Nothing, XmlSerializer writes no IDFactura
        ''' element, because no nullable attribute is set.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Stored exactly as assigned, with no length or format check in this class.
        ''' </summary>
        Private refExternaField As String

        Public Property IDFactura() As IDFacturaExpedidaBCType

            Get

                Return Me.iDFacturaField

            End Get

            Set(ByVal value As IDFacturaExpedidaBCType)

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
