' Represents a party by name, a representative NIF, and an identifier that is either an NIF string
' or an IDOtroType. It serves as the Contraparte type of RespuestaCobrosMetalicoType,
' RespuestaDetOperIntracomunitariaType, RespuestaOperacionesSegurosType1 and
' FacturaRespuestaRecibidaType.
Option Compare Text

Imports System.Xml.Serialization
Imports System.ComponentModel


Namespace OpIntracomunitarias.araba
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class PersonaFisicaJuridicaType
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' NIFRepresentante is a separate element from the NIF choice held in Item, so setting one
        ''' never fills the other.
        ''' </summary>
        Private nIFRepresentanteField As String
        
        Private itemField As Object
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property
        
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set(ByVal value As String)
                Me.nIFRepresentanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Item chooses its element by runtime type: a String is written as NIF, an IDOtroType as
        ''' IDOtro, and any other type fails serialization. After reading, test Item with TypeOf
        ''' before casting, since either element may arrive.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class
    
End Namespace
