' Declares two XmlSerializer data classes for extra-property entries in a query response: the
' record pairs a DatosInmuebleType with submission data, and DatosInmuebleType holds the location
' and cadastral reference. The record class uses the RespuestaConsultaLR namespace while
' DatosInmuebleType uses the SuministroInformacion one, so the serializer reads and writes each
' class's child elements in its own namespace. Accessors only store and return their fields.
Option Explicit On
Option Strict On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.bizkaia

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaInmueblesAdicionalesType

        Inherits Object

        ''' <summary>
        ''' Extra-property record from a query response: property data and submission details, with
        ''' no status member.
        ''' </summary>
        Private datosInmueblesAdicionalesField As DatosInmuebleType

        ''' <summary>
        ''' With only two members, a serialized record holds at most a DatosInmueblesAdicionales and
        ''' a DatosPresentacion element, in that order.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type

#Region " Propiedades Públicas "

        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set(ByVal value As DatosInmuebleType)
                ' VB names are case-insensitive, so Value here is the setter's value parameter.
                Me.datosInmueblesAdicionalesField = Value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = Value
            End Set
        End Property

#End Region
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DatosInmuebleType

        Inherits Object

        ''' <summary>
        ''' Property location and cadastral reference. The reference is text, so the serializer does
        ''' not check or reformat it; an absent element leaves it Nothing.
        ''' </summary>
        Private situacionInmuebleField As SituacionInmuebleType

        Private referenciaCatastralField As String

#Region " Propiedades Públicas "

        ''' <summary>
        ''' Left Nothing, the SituacionInmueble element is left out of the output rather than
        ''' written empty.
        ''' </summary>
        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set(ByVal value As SituacionInmuebleType)
                Me.situacionInmuebleField = Value
            End Set
        End Property

        ''' <summary>
        ''' Written after SituacionInmueble because it is declared second.
        ''' </summary>
        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set(ByVal value As String)
                Me.referenciaCatastralField = Value
            End Set
        End Property

#End Region
    End Class

End Namespace
