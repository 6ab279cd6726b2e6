' Reports the reconciliation state of a queried invoice. It sits in the RespuestaConsultaLR
' namespace, unlike the SuministroInformacion types beside it. The state is paired with a
' Specified flag, and the timestamp is plain text.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class EstadoFacturaImputacionType
    
    Private estadoCuadreField As EstadoCuadreType
    
    ''' <summary>
    ''' XmlSerializer writes EstadoCuadre only while this is True, and it sets this to True when the
    ''' element is read. Assigning EstadoCuadre alone therefore leaves it out of the output.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean
    
    ''' <summary>
    ''' Kept as an unparsed string, and a Nothing value omits the element.
    ''' </summary>
    Private timestampEstadoCuadreField As String
    
    '''<remarks/>
    Public Property EstadoCuadre() As EstadoCuadreType
        Get
            Return Me.estadoCuadreField
        End Get
        Set
            Me.estadoCuadreField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property TimestampEstadoCuadre() As String
        Get
            Return Me.timestampEstadoCuadreField
        End Get
        Set
            Me.timestampEstadoCuadreField = value
        End Set
    End Property
End Class
End Namespace
