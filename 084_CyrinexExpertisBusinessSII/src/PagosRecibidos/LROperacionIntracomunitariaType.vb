' Extends RegistroSii with an IDFacturaComunitariaType identifier, a counterparty and an
' OperacionIntracomunitariaType body. XmlSerializer writes the inherited members, then these three
' in declaration order, leaving out any that is Nothing. Setters store references without copying
' or checking them.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LROperacionIntracomunitariaType

        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' The operation body is independent of IDFactura and Contraparte. Nothing here checks that
        ''' the three refer to the same transaction.
        ''' </summary>
        Private operacionIntracomunitariaField As OperacionIntracomunitariaType

        Public Property IDFactura() As IDFacturaComunitariaType

            Get

                Return Me.iDFacturaField

            End Get

            Set(ByVal value As IDFacturaComunitariaType)

                Me.iDFacturaField = value

            End Set

        End Property


        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get

                Return Me.contraparteField

            End Get

            Set(ByVal value As PersonaFisicaJuridicaType)

                Me.contraparteField = value

            End Set

        End Property


        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType

            Get

                Return Me.operacionIntracomunitariaField

            End Get

            Set(ByVal value As OperacionIntracomunitariaType)

                Me.operacionIntracomunitariaField = value

            End Set

        End Property

    End Class
End Namespace
