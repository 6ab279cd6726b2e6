' Displays a caller-supplied DataTable of order origins in a grid, with the TipoOrigen column
' filled from an enum value list; OK just closes the form.
#Region " Imports "

Imports Cyrinex.Expertis.Engine.UI
#End Region

Public Class FrmOrigenOrden
    Inherits FormBase

#Region " Constructores "

    Sub New()
        MyBase.New()

        'Llamada necesaria para el diseñador.
        InitializeComponent()

        Call EnumData.PopulateValueList("enumofoTipoOrigen", grid.Columns("TipoOrigen"))
        ' Dt is still unset during construction, so Load binds the grid again once the caller has
        ' set DtOrigen.
        grid.DataSource = DtOrigen
        grid.Refresh()
        grid.Refetch()

    End Sub

#End Region
    ''' <summary>
    ''' Backing field for DtOrigen; it is public, so callers can set either one.
    ''' </summary>
    Public Dt As DataTable


    Property DtOrigen() As DataTable
        Get
            Return Dt
        End Get
        Set(ByVal Value As DataTable)
            Dt = Value
        End Set
    End Property

    Private Sub FrmOrigenOrden_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call EnumData.PopulateValueList("enumofoTipoOrigen", grid.Columns("TipoOrigen"))
        grid.DataSource = Dt
        grid.Refresh()
        grid.Refetch()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub
End Class
