#Region "Imports"

Option Strict Off

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

#End Region

Public Class BdgMunicipio

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        'Llamada requerida por el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Both yields stay at 0 unless a harvest row is found on load.
    ''' </summary>
    Dim mdblRdtoT As Double
    Dim mdblRdtoB As Double

    Private Sub jsGrid_FormattingColumns() Handles Grid.FormattingColumns
        With Me.Grid
            ' The base screen binds the grid before this screen's layout gives it its columns.
            If .Columns("RdtoT") Is Nothing Then Exit Sub
            ' New rows take the newest harvest's yields as their defaults.
            .Columns("RdtoT").DefaultValue = mdblRdtoT
            .Columns("RdtoB").DefaultValue = mdblRdtoB
        End With
    End Sub

#End Region

#Region "Ventana"

    Private Sub BdgMunicipio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oVendimia As New Business.Bodega.BdgVendimia
        ' Only the newest harvest row is read, ordered by Vendimia descending; with no rows the
        ' yields keep their default.
        Dim dt As DataTable = oVendimia.Filter("TOP 1 *", Nothing, "Vendimia DESC")
        Dim bLoad As Boolean = (Not dt Is Nothing AndAlso dt.Rows.Count > 0)
        If bLoad Then
            mdblRdtoT = CDbl(dt.Rows(0).Item("RdtoT"))
            mdblRdtoB = CDbl(dt.Rows(0).Item("RdtoB"))
        End If
    End Sub

#End Region

End Class
