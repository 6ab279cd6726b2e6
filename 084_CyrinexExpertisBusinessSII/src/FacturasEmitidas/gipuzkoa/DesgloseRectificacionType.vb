' Carries the corrected amounts of a rectifying invoice as three text elements in the
' SuministroInformacion namespace: base, quota and surcharge quota. The values stay strings, so
' the serializer writes them exactly as set, and nothing here parses, rounds or checks them.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class DesgloseRectificacionType
    
    ''' <summary>
    ''' Formatting is up to the caller: "100.5" is written as "100.5", and a Nothing value leaves
    ''' the BaseRectificada element out altogether.
    ''' </summary>
    Private baseRectificadaField As String
    
    Private cuotaRectificadaField As String
    
    Private cuotaRecargoRectificadoField As String
    
    '''<remarks/>
    Public Property BaseRectificada() As String
        Get
            Return Me.baseRectificadaField
        End Get
        Set
            Me.baseRectificadaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CuotaRectificada() As String
        Get
            Return Me.cuotaRectificadaField
        End Get
        Set
            Me.cuotaRectificadaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CuotaRecargoRectificado() As String
        Get
            Return Me.cuotaRecargoRectificadoField
        End Get
        Set
            Me.cuotaRecargoRectificadoField = value
        End Set
    End Property
End Class
End Namespace
