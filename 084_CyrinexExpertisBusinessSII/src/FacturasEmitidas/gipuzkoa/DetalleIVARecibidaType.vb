' Models one VAT detail line of a received invoice and is the item type of the DesgloseIVA array
' in DesgloseFacturaRecibidasType, where each entry is serialized as a DetalleIVA element. It
' repeats the text values of DetalleIVARecibida2Type and adds two trailing REAGYP compensation
' values, so the two DetalleIVA shapes differ only by those elements. No value is computed or
' validated.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class DetalleIVARecibidaType
    
    ''' <summary>
    ''' XmlSerializer writes the elements in the order the properties are declared, so moving a
    ''' property reorders the XML the schema sees.
    ''' </summary>
    Private tipoImpositivoField As String
    
    Private baseImponibleField As String
    
    Private cuotaSoportadaField As String
    
    Private tipoRecargoEquivalenciaField As String
    
    Private cuotaRecargoEquivalenciaField As String
    
    ''' <summary>
    ''' Both REAGYP values are optional text, and left Nothing they produce no element. Setting only
    ''' the percentage writes it without the amount, since nothing ties the two together.
    ''' </summary>
    Private porcentCompensacionREAGYPField As String
    
    Private importeCompensacionREAGYPField As String
    
    '''<remarks/>
    Public Property TipoImpositivo() As String
        Get
            Return Me.tipoImpositivoField
        End Get
        Set
            Me.tipoImpositivoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property BaseImponible() As String
        Get
            Return Me.baseImponibleField
        End Get
        Set
            Me.baseImponibleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CuotaSoportada() As String
        Get
            Return Me.cuotaSoportadaField
        End Get
        Set
            Me.cuotaSoportadaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property TipoRecargoEquivalencia() As String
        Get
            Return Me.tipoRecargoEquivalenciaField
        End Get
        Set
            Me.tipoRecargoEquivalenciaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CuotaRecargoEquivalencia() As String
        Get
            Return Me.cuotaRecargoEquivalenciaField
        End Get
        Set
            Me.cuotaRecargoEquivalenciaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PorcentCompensacionREAGYP() As String
        Get
            Return Me.porcentCompensacionREAGYPField
        End Get
        Set
            Me.porcentCompensacionREAGYPField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ImporteCompensacionREAGYP() As String
        Get
            Return Me.importeCompensacionREAGYPField
        End Get
        Set
            Me.importeCompensacionREAGYPField = value
        End Set
    End Property
End Class
End Namespace
