' Holds one DetalleIVA line of the InversionSujetoPasivo list in DesgloseFacturaRecibidasType as
' five string values that XmlSerializer writes unchanged, in declaration order, in the
' SuministroInformacion schema namespace. It matches the first five members of
' DetalleIVARecibidaType but lacks that class's two REAGYP values.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione" & _
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class DetalleIVARecibida2Type

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaSoportadaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        ''' <summary>
        ''' Every value here is a String, so the decimal separator, number of decimals and sign are
        ''' whatever the caller put in; a BaseImponible set to "100.00" and a CuotaSoportada of
        ''' "21.00" are written exactly so, with no check that one follows from the other.
        ''' </summary>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(ByVal value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set(ByVal value As String)
                Me.cuotaSoportadaField = value
            End Set
        End Property

        ''' <summary>
        ''' The two RecargoEquivalencia values are independent properties: nothing here requires
        ''' both to be set together, and one left as Nothing is simply not written.
        ''' </summary>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class

End Namespace
