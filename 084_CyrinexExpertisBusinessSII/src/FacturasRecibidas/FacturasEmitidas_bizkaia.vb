' Declares the identifier that query filters point to, and a second filter type that carries
' nothing but that identifier. LRFiltroInmueblesAdicionalesType here and LRFiltroCobrosType in the
' previous file both hold an IDFacturaExpedidaBCType. That type in turn nests an
' IDFacturaExpedidaBCTypeIDEmisorFactura for the NIF. The classes are bare holders that
' XmlSerializer fills and reads through their public properties, with no checks or conversions.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas
    Namespace bizkaia


        ''' <summary>
        ''' This class has no optional value-typed members and so no Specified flags. If IDFactura
        ''' is Nothing, the filter element is written with no children.
        ''' </summary>
        <System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThrough(), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
        Public Class LRFiltroInmueblesAdicionalesType

            Private iDFacturaField As IDFacturaExpedidaBCType

            Public Property IDFactura() As IDFacturaExpedidaBCType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(ByVal value As IDFacturaExpedidaBCType)
                    Me.iDFacturaField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' This mirrors IDFacturaExpedidaType but lacks the NumSerieFacturaEmisorResumenFin member.
        ''' Moving data between the two takes a copy of each field plus a new nested issuer object
        ''' of the matching class.
        ''' </summary>
        <System.SerializableAttribute(), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code")> _
        Public Class IDFacturaExpedidaBCType

            ''' <summary>
            ''' The nested class is distinct from IDFacturaExpedidaTypeIDEmisorFactura, so an issuer
            ''' object taken from an IDFacturaExpedidaType can't be reused here.
            ''' </summary>
            Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura

            Private numSerieFacturaEmisorField As String

            Private fechaExpedicionFacturaEmisorField As String

            Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
                Get
                    Return Me.iDEmisorFacturaField
                End Get
                Set(ByVal value As IDFacturaExpedidaBCTypeIDEmisorFactura)
                    Me.iDEmisorFacturaField = value
                End Set
            End Property

            Public Property NumSerieFacturaEmisor() As String
                Get
                    Return Me.numSerieFacturaEmisorField
                End Get
                Set(ByVal value As String)
                    Me.numSerieFacturaEmisorField = value
                End Set
            End Property

            Public Property FechaExpedicionFacturaEmisor() As String
                Get
                    Return Me.fechaExpedicionFacturaEmisorField
                End Get
                Set(ByVal value As String)
                    Me.fechaExpedicionFacturaEmisorField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' This anonymous type sits inside the IDEmisorFactura element of IDFacturaExpedidaBCType.
        ''' NIF is its only member and is stored exactly as given.
        ''' </summary>
        <System.SerializableAttribute(), _
         System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
        Public Class IDFacturaExpedidaBCTypeIDEmisorFactura

            Private nIFField As String

            Public Property NIF() As String
                Get
                    Return Me.nIFField
                End Get
                Set(ByVal value As String)
                    Me.nIFField = value
                End Set
            End Property
        End Class

    End Namespace
End Namespace
