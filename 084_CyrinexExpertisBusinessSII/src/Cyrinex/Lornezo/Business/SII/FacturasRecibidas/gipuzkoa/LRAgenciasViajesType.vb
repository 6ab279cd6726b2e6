' Record holding a counterparty, a total amount and a successor entity. XmlSerializer writes these
' in the SuministroLR namespace after the elements of its RegistroSii base.
' LRBajaAgenciasViajesType keeps only the counterparty of these three.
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
    Partial Public Class LRAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' The total is text and written verbatim, so formatting belongs to the caller. Nothing
        ''' leaves the element out.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' The successor entity uses PersonaFisicaJuridicaUnicaESType rather than the
        ''' counterparty's type. Nothing omits it.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

End Namespace
