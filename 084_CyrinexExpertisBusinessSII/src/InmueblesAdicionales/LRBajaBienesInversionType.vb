' Holds the Baja counterpart of LRBienesInversionType: an invoice identifier, the
' IdentificacionBien text and an external reference, plus the RegistroSii members.
' LRBienesInversionType carries a full BienDeInversionType, but this one names the item only by
' the IdentificacionBien string.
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
    Public Class LRBajaBienesInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' Same IDFacturaComunitariaType as LRBienesInversionType and the OperacionIntracomunitaria
        ''' entries, so one identifier object fits all of them.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Written exactly as given; Nothing leaves the element out, as with RefExterna below.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' RefExterna also appears on LRBajaExpedidasType, LRBajaOperacionIntracomunitariaType and
        ''' LRBajaRecibidasType, the other Baja entries keyed by invoice.
        ''' </summary>
        Private refExternaField As String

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
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = Value
            End Set
        End Property
    End Class

End Namespace
