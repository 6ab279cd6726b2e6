' Holds the two children of one DatosInmueble entry for XML exchange: a SituacionInmueble value
' and the ReferenciaCatastral text. XmlSerializer maps each public property to a child element of
' the same name in the SuministroInformacion namespace set on the class, and no code here links or
' validates the two.
Option Compare Text

Imports Cyrinex.Expertis.Business.SepaSrv.Presentaciones.Emision

Namespace FacturasEmitidas.bizkaia


    ''' <summary>
    ''' One entry of DatosInmueble: its location key and ReferenciaCatastral. The reference is kept
    ''' as text and not checked here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DatosInmuebleType

        Private situacionInmuebleField As SituacionInmuebleType

        ''' <summary>
        ''' This field stays Nothing when the element is absent from the XML that was read, and a
        ''' Nothing value is left out when the object is serialized.
        ''' </summary>
        Private referenciaCatastralField As String

        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set(ByVal value As SituacionInmuebleType)
                Me.situacionInmuebleField = value
            End Set
        End Property

        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set(ByVal value As String)
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class

End Namespace
