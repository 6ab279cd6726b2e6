' Groups one queried AgenciasViajes record of a RespuestaConsultaLR.xsd response into the record
' data, the submission details and the record status. XmlSerializer fills all three from the
' response XML. Each one stays Nothing when its element is absent, so readers must check before
' dereferencing.
Option Compare Text

Imports System.Xml.Serialization
Imports System.ComponentModel


Namespace OpIntracomunitarias.araba
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaAgenciasViajesType
        
        ''' <summary>
        ''' Typed as RespuestaCobrosMetalicoType, the same class used for CobrosMetalico records.
        ''' AgenciasViajes data is therefore read as Contraparte, ImporteTotal and EntidadSucedida.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' The status reuses EstadoFactura2Type, so CodigoErrorRegistro arrives as text that the
        ''' caller must parse.
        ''' </summary>
        Private estadoAgenciasViajesField As EstadoFactura2Type
        
        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosAgenciasViajesField
            End Get
            Set(ByVal value As RespuestaCobrosMetalicoType)
                Me.datosAgenciasViajesField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
        
        Public Property EstadoAgenciasViajes() As EstadoFactura2Type
            Get
                Return Me.estadoAgenciasViajesField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoAgenciasViajesField = value
            End Set
        End Property
    End Class
    
End Namespace
