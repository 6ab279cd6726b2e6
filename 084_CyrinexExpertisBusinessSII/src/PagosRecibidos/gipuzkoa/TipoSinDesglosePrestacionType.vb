' Holds the two parts of a services breakdown given without detail, for XmlSerializer, which maps
' each public property to an element named after it, in declaration order.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos.gipuzkoa
''' <summary>
''' Services counterpart of TipoSinDesgloseType, with the same element names. Sujeta uses
''' SujetaPrestacionType, and NoSujeta reuses NoSujetaType. Either may be Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class TipoSinDesglosePrestacionType

    Private sujetaField As SujetaPrestacionType

    ''' <summary>
    ''' Private backing store that XmlSerializer reaches only through NoSujeta.
    ''' </summary>
    Private noSujetaField As NoSujetaType

    ''' <summary>
    ''' Declared first, so its element comes before NoSujeta. When both are Nothing, neither element
    ''' is written.
    ''' </summary>
    Public Property Sujeta() As SujetaPrestacionType
        Get
            Return Me.sujetaField
        End Get
        Set(ByVal value As SujetaPrestacionType)
            Me.sujetaField = value
        End Set
    End Property

    Public Property NoSujeta() As NoSujetaType
        Get
            Return Me.noSujetaField
        End Get
        Set(ByVal value As NoSujetaType)
            Me.noSujetaField = value
        End Set
    End Property
End Class
End Namespace
