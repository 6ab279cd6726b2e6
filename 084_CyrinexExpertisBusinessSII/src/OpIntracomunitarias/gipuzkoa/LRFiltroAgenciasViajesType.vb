' Filter for the AgenciasViajes query request. It derives from RegistroSii, so the serialized
' filter begins with the inherited PeriodoLiquidacion and then follows the property order here.
' The properties store values without checks. RegistroModificado is written only while its
' Specified flag is True, and a Nothing Contraparte or FechaPresentacion is left out of the XML.
Option Explicit On

Namespace OpIntracomunitarias.gipuzkoa
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Wrapped in the shared counterpart shape, so NIF or IDOtro is chosen from the runtime
        ''' type of its Item.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        ''' <summary>
        ''' Both dates travel as strings, unparsed, in the format the caller supplies.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private registroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' Setting RegistroModificado does not set this flag, so both must be assigned for the
        ''' value to be sent. XmlSerializer sets the flag True when it reads the element.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Left as Nothing, no ClavePaginacion element is written.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion
        
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set
                Me.registroModificadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the output; the serializer pairs it with
        ''' RegistroModificado by its name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
End Namespace
