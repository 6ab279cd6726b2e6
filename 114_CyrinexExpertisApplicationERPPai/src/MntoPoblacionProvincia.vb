' Maintains the provinces of the country on the form and the towns of each province, using a
' master grid of provinces that feeds a detail grid of towns. On load the form goes to the default
' country parameter. After each navigation it selects the first province and requeries the towns
' filtered by country and province, or shows none. Province IDs and postal codes are locked once
' they hold a value.
Option Compare Text
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Cache
Imports Cyrinex.Expertis.Business.General


Public Class MntoPoblacionProvincia

    Public Sub New()
        MyBase.New()
        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Links each town row to its parent province through the country and province pair.
        GridPoblaciones.ParentData = GridProvincias
        GridPoblaciones.LinkFields = New String() {"IDPais", "IDProvincia"}
        GridPoblaciones.ParentLinkFields = New String() {"IDPais", "IDProvincia"}
        'Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Sub MntoPoblacionProvincia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then 'Validacion para el control de carga en modo de diseño.

            LoadPaisPredeterminado()
            ConfigResize()
        End If
    End Sub

    Private Sub LoadPaisPredeterminado()
        Dim pais As String

        pais = (New Parametro).Pais

        ' With no default country set, the form stays on the record it opened with.
        If Length(pais) > 0 Then
            Me.GotoRecord(DataProviderActions.First, New StringFilterItem("IDPais", pais), Nothing)
        End If
    End Sub

    Private Sub MntoPoblacionProvincia_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ConfigResize()
    End Sub

    Private Sub ConfigResize()
        ' Keeps the provinces panel at half the form width, so an 800-pixel form gives a 400-pixel
        ' panel; this runs on load and on every resize.
        pnlProvincias.Width = Me.Width / 2
    End Sub


    Private Sub MntoPoblacionProvincia_Navigated(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        If GridProvincias.RowCount > 0 Then
            ' Setting row 0 and calling the selection handler directly makes the towns grid follow
            ' the new record even if no selection event fires.
            GridProvincias.Row = 0
            GridProvincias_SelectionChanged(GridProvincias, New System.EventArgs)
        Else
            Me.GridPoblaciones.ReQuery(New NoRowsFilterItem)
        End If
    End Sub


    Private Sub GridProvincias_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridProvincias.SelectionChanged
        ' Row -1 means no province is selected, so the towns grid is emptied.
        If GridProvincias.Row <> -1 Then
            Dim f As New Filter

            f.Add(New StringFilterItem("IDPais", txtIDPais.Text))
            f.Add(New StringFilterItem("IDProvincia", GridProvincias.GetValue("IDProvincia")))

            GridPoblaciones.ReQuery(f)
        Else
            Me.GridPoblaciones.ReQuery(New NoRowsFilterItem)
        End If
    End Sub

    Private Sub GridProvincias_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridProvincias.EditingCell
        With Me.GridProvincias
            Select Case e.Column.Key
                Case "IDProvincia"
                    ' Editing is cancelled only on a row that already has a province ID, so an
                    ' empty ID, as on a new row, stays editable.
                    e.Cancel = .Row <> -1 And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

    Private Sub GridPoblaciones_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridPoblaciones.EditingCell
        With Me.GridPoblaciones
            Select Case e.Column.Key
                Case "CodPostal"
                    ' Applies the same locking rule to postal codes.
                    e.Cancel = .Row <> -1 And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

End Class
