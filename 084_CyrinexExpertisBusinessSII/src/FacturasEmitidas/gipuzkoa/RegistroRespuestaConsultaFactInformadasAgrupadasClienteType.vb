' One grouped result of a client-informed invoice query, holding a client and its invoice count in
' the RespuestaConsultaLR namespace.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class RegistroRespuestaConsultaFactInformadasAgrupadasClienteType
    
    Private clienteField As PersonaFisicaJuridicaUnicaESType
    
    ''' <summary>
    ''' The count is a string and is not parsed, so "3" stays the text "3". Arithmetic on it needs a
    ''' conversion by the caller, and that conversion can fail on non-numeric input.
    ''' </summary>
    Private numeroFacturasField As String
    
    '''<remarks/>
    Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.clienteField
        End Get
        Set
            Me.clienteField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NumeroFacturas() As String
        Get
            Return Me.numeroFacturasField
        End Get
        Set
            Me.numeroFacturasField = value
        End Set
    End Property
End Class
End Namespace
