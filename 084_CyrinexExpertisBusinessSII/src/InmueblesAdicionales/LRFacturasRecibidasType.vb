' Describes one register entry pairing an IDFacturaRecibidaType invoice identifier with its
' FacturaRecibidaType details, on top of the RegistroSii members. XmlSerializer writes it under
' the SuministroLR schema namespace.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Business.SII.Entidades

Namespace InmueblesAdicionales


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/f" & _
        "act/ws/SuministroLR.xsd")> _
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Plain IDFacturaRecibidaType here. LRBajaRecibidasType and the Recibidas filter paging
        ''' key use IDFacturaRecibidaNombreBCType instead, so identifiers do not pass between them
        ''' unchanged.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        ''' <summary>
        ''' Holds the invoice body; if it is Nothing, only the identifier is serialized.
        ''' </summary>
        Private facturaRecibidaField As FacturaRecibidaType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set(ByVal value As FacturaRecibidaType)
                Me.facturaRecibidaField = Value
            End Set
        End Property
    End Class

End Namespace
