' Query filter in a different schema namespace from the record classes, though it also extends
' RegistroSii. Its optional criteria are an invoice identifier, a presentation date range, a
' modification flag, an asset identification text and a paging key. Unset references are not
' written, and FacturaModificada is written only while FacturaModificadaSpecified is True.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
    Public Class LRFiltroBienInversionType

        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Paired with FacturaModificadaSpecified. XmlSerializer writes this element only when the
        ''' flag is True, and sets the flag to True when it reads the element. Assigning a value
        ''' without setting the flag therefore sends nothing.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        Private identificacionBienField As String

        ''' <summary>
        ''' The paging key here is a ClavePaginacionBienType, a different type from the keys in the
        ''' filters for emitidas and recibidas.
        ''' </summary>
        Private clavePaginacionField As ClavePaginacionBienType

        Public Property IDFactura() As IDFacturaConsulta1Type

            Get

                Return Me.iDFacturaField

            End Get

            Set(ByVal value As IDFacturaConsulta1Type)

                Me.iDFacturaField = value

            End Set

        End Property


        Public Property FechaPresentacion() As RangoFechaPresentacionType

            Get

                Return Me.fechaPresentacionField

            End Get

            Set(ByVal value As RangoFechaPresentacionType)

                Me.fechaPresentacionField = value

            End Set

        End Property


        Public Property FacturaModificada() As FacturaModificadaType

            Get

                Return Me.facturaModificadaField

            End Get

            Set(ByVal value As FacturaModificadaType)

                Me.facturaModificadaField = value

            End Set

        End Property


        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still links it to
        ''' FacturaModificada by the name pattern, so renaming either side breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean

            Get

                Return Me.facturaModificadaFieldSpecified

            End Get

            Set(ByVal value As Boolean)

                Me.facturaModificadaFieldSpecified = value

            End Set

        End Property


        Public Property IdentificacionBien() As String

            Get

                Return Me.identificacionBienField

            End Get

            Set(ByVal value As String)

                Me.identificacionBienField = value

            End Set

        End Property


        Public Property ClavePaginacion() As ClavePaginacionBienType

            Get

                Return Me.clavePaginacionField

            End Get

            Set(ByVal value As ClavePaginacionBienType)

                Me.clavePaginacionField = value

            End Set

        End Property

    End Class
End Namespace
