''' <summary>
''' Picks the customs-declaration (DUA) invoice to link to a purchase invoice: the advanced search
''' of frmSeleccionarValorAdv on the entity (LoadEntity) and view (LoadViewName) given, limited to
''' LoadFilter, showing LoadDisplayField and returning the LoadSecondaryDataFields value. After
''' Aceptar (DialogResult.OK) IDFactura holds the invoice chosen.
''' </summary>
Public Class frmSeleccionarFactura
    Inherits Cyrinex.Expertis.Application.ERP.CommonClasses.frmSeleccionarValorAdv

    Public Sub New()
        MyBase.New()
        Me.LoadTexto = "Factura DUA"
    End Sub

    Public WriteOnly Property LoadEntity() As String
        Set(ByVal Value As String)
            Me.LoadAdvEntidad = Value
        End Set
    End Property

    Public WriteOnly Property LoadViewName() As String
        Set(ByVal Value As String)
            Me.LoadAdvVista = Value
        End Set
    End Property

    Public WriteOnly Property LoadDisplayField() As String
        Set(ByVal Value As String)
            Me.LoadAdvCampoMostrar = Value
        End Set
    End Property

    Public WriteOnly Property LoadSecondaryDataFields() As String
        Set(ByVal Value As String)
            Me.LoadAdvCampoValor = Value
        End Set
    End Property

    Public WriteOnly Property LoadFilter() As Filter
        Set(ByVal Value As Filter)
            Me.LoadAdvFiltro = Value
        End Set
    End Property

    ''' <summary>
    ''' The invoice chosen; 0 until one is accepted.
    ''' </summary>
    Public ReadOnly Property IDFactura() As Integer
        Get
            Return Nz(Me.ReturnAdvValorSelec, 0)
        End Get
    End Property

End Class
