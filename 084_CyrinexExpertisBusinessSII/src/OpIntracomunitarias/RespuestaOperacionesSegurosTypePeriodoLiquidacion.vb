' Holds two XmlSerializer classes. RespuestaOperacionesSegurosTypePeriodoLiquidacion is the
' unnamed period type with Ejercicio and Periodo. RegistroDuplicadoType holds the duplicate
' details that the reply line classes refer to through RegistroDuplicado. RegistroDuplicadoType is
' bound to a different schema namespace from the reply types, so its child elements are qualified
' with that namespace. Neither class does more than store and return its fields.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace OpIntracomunitarias

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic" & _
        "aciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
 Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' Kept as a String, so the year text is written exactly as given.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        '''<comentarios/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
            "eat/ssii/fact/ws/SuministroInformacion.xsd")> _
     Public Class RegistroDuplicadoType

        ''' <summary>
        ''' EstadoRegistroSIIType is a different type from the EstadoRegistroType used on the line
        ''' replies, so the two state fields cannot be assigned to each other.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType

        ''' <summary>
        ''' xs:integer in the XML but a String in .NET, so its digits are never parsed here.
        ''' </summary>
        Private codigoErrorRegistroField As String

        ''' <summary>
        ''' Explanation paired with CodigoErrorRegistro, stored as received.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        '''<comentarios/>
        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType)
                ' Setters accept Nothing and store it without checks.
                Me.estadoRegistroField = value
            End Set
        End Property

        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
         Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        '''<comentarios/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

End Namespace
