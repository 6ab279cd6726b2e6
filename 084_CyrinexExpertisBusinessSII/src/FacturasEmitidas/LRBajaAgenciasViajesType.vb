' Holds one XML-serializable record whose single payload is the counterpart party. The serializer
' reads and writes it only through the Contraparte property, whose getter and setter pass straight
' through to a private backing field with no checks.
Option Compare Text
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas

Namespace FacturasEmitidas
    ''' <summary>
    ''' Cancellation of a travel-agency record. Only the counterpart is sent, while
    ''' LRAgenciasViajesType also carries ImporteTotal and EntidadSucedida.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRBajaAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Left as Nothing, the serializer writes no Contraparte element at all, so the record
        ''' carries no counterpart.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

End Namespace
