' Maps the received-invoice record of the SuministroInformacion.xsd namespace for XmlSerializer,
' adding four members to those inherited from FacturaType. None of the four has a Specified flag,
' so each is written whenever it is not Nothing and left out when it is. They follow the inherited
' elements in the output.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace CobrosEmitidos.bizkaia

    <XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable()>
    Public Class FacturaRecibidaType
        Inherits FacturaType

        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' The date here and CuotaDeducible are plain strings written verbatim. Nothing here parses
        ''' or checks their format, so the caller supplies the text in the form the receiving schema
        ''' expects.
        ''' </summary>
        Private fechaRegContableField As String

        Private cuotaDeducibleField As String

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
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

        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set(ByVal value As String)
                Me.cuotaDeducibleField = value
            End Set
        End Property
    End Class
End Namespace
