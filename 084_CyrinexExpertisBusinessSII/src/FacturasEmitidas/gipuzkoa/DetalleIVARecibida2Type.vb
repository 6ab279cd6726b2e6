' Models one VAT detail line of a received invoice and is the item type of the
' InversionSujetoPasivo array in DesgloseFacturaRecibidasType, where each instance is written as a
' DetalleIVA element. It holds text values for rate, base and quota plus the equivalence
' surcharge, and it has no logic of its own.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class DetalleIVARecibida2Type
    
    ''' <summary>
    ''' The values are stored as text and nothing is computed. With BaseImponible "100.00" and
    ''' TipoImpositivo "21", CuotaSoportada is still whatever the caller assigns, not a derived
    ''' value.
    ''' </summary>
    Private tipoImpositivoField As String
    
    Private baseImponibleField As String
    
    Private cuotaSoportadaField As String
    
    ''' <summary>
    ''' The two surcharge values are independent of the others. Leaving both Nothing drops their
    ''' elements, while the rate, base and quota are still written.
    ''' </summary>
    Private tipoRecargoEquivalenciaField As String
    
    Private cuotaRecargoEquivalenciaField As String
    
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
End Class
End Namespace
