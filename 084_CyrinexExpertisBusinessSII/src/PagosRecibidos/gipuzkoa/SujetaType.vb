' Groups the subject part of a TipoSinDesgloseType breakdown into exempt DetalleExenta lines and a
' non-exempt SujetaTypeNoExenta block. It mirrors SujetaPrestacionType, except that its non-exempt
' block carries DetalleIVAEmitidaType lines with surcharge fields.
Option Compare Text
Namespace PagosRecibidos.gipuzkoa
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class SujetaType

        ''' <summary>
        ''' Written as an Exenta wrapper with DetalleExenta items. A Nothing array leaves the
        ''' wrapper out, and Nothing entries are skipped.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaTypeNoExenta

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set(ByVal value As DetalleExentaType())
                Me.exentaField = value
            End Set
        End Property

        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(ByVal value As SujetaTypeNoExenta)
                Me.noExentaField = value
            End Set
        End Property
    End Class
End Namespace
