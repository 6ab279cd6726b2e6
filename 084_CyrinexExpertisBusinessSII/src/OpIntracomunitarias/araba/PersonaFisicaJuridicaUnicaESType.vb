' Holds a party identified only by name and a single NIF string, with no IDOtro alternative. The
' EntidadSucedida members of the record and response types use it.
Option Compare Text

Imports System.Xml.Serialization
Imports System.ComponentModel


Namespace OpIntracomunitarias.araba
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class PersonaFisicaJuridicaUnicaESType
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Unlike PersonaFisicaJuridicaType.Item, this NIF is a plain String element. It is written
        ''' whenever it is not Nothing, and no type test is needed when reading it.
        ''' </summary>
        Private nIFField As String
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property
        
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class
    
End Namespace
