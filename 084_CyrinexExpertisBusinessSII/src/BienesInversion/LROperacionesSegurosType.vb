' Two RegistroSii record classes for XmlSerializer, each in the namespace named on the class.
' LRBajaRegistroLROperacionesSegurosType holds a Contraparte and a ClaveOperacion.
' LROperacionesSegurosType holds those same two plus ImporteTotal and EntidadSucedida, so the
' first carries a subset of the second's elements. Neither class checks or derives values; callers
' fill the properties and the serializer writes them.
Option Compare Text

Imports System.CodeDom.Compiler

Namespace BienesInversion
'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''<para>lrBajaOperacionesSegurosType</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
Partial Public Class LRBajaRegistroLROperacionesSegurosType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Nothing until set, and while it is Nothing the Contraparte element is skipped.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' ClaveOperacionType is shared with LROperacionesSegurosType, so the same value fits both
    ''' classes.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType
    
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set
            Me.claveOperacionField = value
        End Set
    End Property
End Class

'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''<para>lrOperacionesSegurosType</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
Partial Public Class LROperacionesSegurosType
    Inherits RegistroSii
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private claveOperacionField As ClaveOperacionType
    
    ''' <summary>
    ''' Text, not a number: the serializer writes the assigned string as is, so a value like 1500.00
    ''' must already be formatted by the caller.
    ''' </summary>
    Private importeTotalField As String
    
    ''' <summary>
    ''' While this is Nothing, no EntidadSucedida element appears in the output.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
    
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set
            Me.claveOperacionField = value
        End Set
    End Property
    
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set
            Me.importeTotalField = value
        End Set
    End Property
    
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.entidadSucedidaField
        End Get
        Set
            Me.entidadSucedidaField = value
        End Set
    End Property
End Class
End Namespace
