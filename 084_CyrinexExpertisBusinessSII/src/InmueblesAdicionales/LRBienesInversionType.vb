' Describes one register entry pairing an IDFacturaComunitariaType invoice identifier with a
' BienDeInversionType, on top of the RegistroSii members. LRBajaBienesInversionType is its Baja
' counterpart.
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
    Public Class LRBienesInversionType
        Inherits RegistroSii


        ''' <summary>
        ''' Shares its identifier type with the OperacionIntracomunitaria entries; Nothing omits
        ''' IDFactura.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Despite the plural property name, this holds a single BienDeInversionType, not an array,
        ''' so one entry carries one item.
        ''' </summary>
        Private bienesInversionField As BienDeInversionType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property BienesInversion() As BienDeInversionType
            Get
                Return Me.bienesInversionField
            End Get
            Set(ByVal value As BienDeInversionType)
                Me.bienesInversionField = Value
            End Set
        End Property
    End Class

End Namespace
