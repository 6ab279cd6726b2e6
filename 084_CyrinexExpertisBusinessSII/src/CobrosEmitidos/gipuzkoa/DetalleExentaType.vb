' Describes one exempt line: an exemption cause and the taxable base it applies to. SujetaType and
' SujetaPrestacionType keep arrays of it, and each entry is written as a DetalleExenta element.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class DetalleExentaType
    
    Private causaExencionField As CausaExencionType
    
    ''' <summary>
    ''' XmlSerializer writes CausaExencion only while this flag is True, and sets the flag to True
    ''' when the element is present on read. A cause that is set without also setting the flag is
    ''' silently dropped on write.
    ''' </summary>
    Private causaExencionFieldSpecified As Boolean
    
    Private baseImponibleField As String
    
    Public Property CausaExencion() As CausaExencionType
        Get
            Return Me.causaExencionField
        End Get
        Set
            Me.causaExencionField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CausaExencionSpecified() As Boolean
        Get
            Return Me.causaExencionFieldSpecified
        End Get
        Set
            Me.causaExencionFieldSpecified = value
        End Set
    End Property
    
    Public Property BaseImponible() As String
        Get
            Return Me.baseImponibleField
        End Get
        Set
            Me.baseImponibleField = value
        End Set
    End Property
End Class

End Namespace
