' Exposes the container article, packaging article, their descriptions and their two quantities as
' properties that read and write the form's controls directly, so callers fill and read the form
' only through them. Both article searches are narrowed to packaging articles. Option Compare Text
' makes string comparisons in this file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Entity
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio

Public Class frmEmbalaje
    Inherits FormBase

    ''' <summary>
    ''' InitializeComponent must run before any property is used, because every property reads or
    ''' writes a control it creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' No article lookup or validation happens here; the text is passed through unchanged.
    ''' </summary>
    Public Property IDArticuloContenedor() As String
        Get
            Return advIDArticuloContenedor.Text
        End Get
        Set(ByVal Value As String)
            advIDArticuloContenedor.Text = Value
        End Set
    End Property

    Public Property DescArticuloContenedor() As String
        Get
            ' Setting the description only changes displayed text; it is not derived from the
            ' article code.
            Return lblcadvIDArticuloContenedor.Text
        End Get
        Set(ByVal Value As String)
            lblcadvIDArticuloContenedor.Text = Value
        End Set
    End Property

    Public Property IDArticuloEmbalaje() As String
        Get
            Return advIDArticuloEmbalaje.Text
        End Get
        Set(ByVal Value As String)
            advIDArticuloEmbalaje.Text = Value
        End Set
    End Property

    Public Property DescArticuloEmbalaje() As String
        Get
            Return lblcadvIDArticuloEmbalaje.Text
        End Get
        Set(ByVal Value As String)
            lblcadvIDArticuloEmbalaje.Text = Value
        End Set
    End Property

    Public Property QContenedor() As Double
        Get
            ' Converts the numeric box value, so 2.5 entered returns 2.5.
            Return CType(nbxQContenedor.Value, Double)
        End Get
        Set(ByVal Value As Double)
            nbxQContenedor.Value = Value
        End Set
    End Property

    Public Property QEmbalaje() As Double
        Get
            Return CType(nbxQEmbalaje.Value, Double)
        End Get
        Set(ByVal Value As Double)
            nbxQEmbalaje.Value = Value
        End Set
    End Property

    Private Sub fwiIDArticulos_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDArticuloEmbalaje.SetPredefinedFilter, advIDArticuloContenedor.SetPredefinedFilter
        ' One handler serves both searches, so each lists only articles whose Embalaje flag equals
        ' True; changing this filter affects both boxes.
        e.Filter.Add(New BooleanFilterItem("Embalaje", FilterOperator.Equal, True))
    End Sub
End Class
