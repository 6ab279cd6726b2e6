' Extends RegistroSii with an IDFacturaRecibidaType identifier and a FacturaRecibidaType body.
' Both are plain references with no validation. XmlSerializer writes the inherited members, then
' IDFactura, then FacturaRecibida, and drops whichever is Nothing.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRFacturasRecibidasType

        Inherits RegistroSii

        Private iDFacturaField As IDFacturaRecibidaType

        ''' <summary>
        ''' The body and the identifier are independent references; setting one does not fill in or
        ''' check the other.
        ''' </summary>
        Private facturaRecibidaField As FacturaRecibidaType

        Public Property IDFactura() As IDFacturaRecibidaType

            Get

                Return Me.iDFacturaField

            End Get

            Set(ByVal value As IDFacturaRecibidaType)

                Me.iDFacturaField = value

            End Set

        End Property


        Public Property FacturaRecibida() As FacturaRecibidaType

            Get

                Return Me.facturaRecibidaField

            End Get

            Set(ByVal value As FacturaRecibidaType)

                Me.facturaRecibidaField = value

            End Set

        End Property

    End Class
End Namespace
