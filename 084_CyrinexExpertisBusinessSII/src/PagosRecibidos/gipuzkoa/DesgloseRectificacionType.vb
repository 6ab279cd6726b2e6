' Carries the three corrected amounts of one correction breakdown between objects and XML for
' XmlSerializer. Each public property wraps one private field and maps to a child element named
' after the property, in the type's namespace, written in declaration order. The setters store
' text without any check, so the caller decides its format.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos.gipuzkoa
''' <summary>
''' Correction amounts kept as the received text. Any of the three is Nothing when its element is
''' absent, and is then not written back.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class DesgloseRectificacionType

    ''' <summary>
    ''' Private, so XmlSerializer ignores it and reads and writes the value only through
    ''' BaseRectificada.
    ''' </summary>
    Private baseRectificadaField As String

    Private cuotaRectificadaField As String

    Private cuotaRecargoRectificadoField As String

    Public Property BaseRectificada() As String
        Get
            Return Me.baseRectificadaField
        End Get
        Set(ByVal value As String)
            Me.baseRectificadaField = value
        End Set
    End Property

    Public Property CuotaRectificada() As String
        Get
            Return Me.cuotaRectificadaField
        End Get
        Set(ByVal value As String)
            Me.cuotaRectificadaField = value
        End Set
    End Property

    ''' <summary>
    ''' Declared last, so its element is written after the other two amounts.
    ''' </summary>
    Public Property CuotaRecargoRectificado() As String
        Get
            Return Me.cuotaRecargoRectificadoField
        End Get
        Set(ByVal value As String)
            Me.cuotaRecargoRectificadoField = value
        End Set
    End Property
End Class
End Namespace
