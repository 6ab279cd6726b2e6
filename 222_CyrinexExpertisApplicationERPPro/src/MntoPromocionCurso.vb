Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Data

Public Class MntoPromocionCurso
    Inherits GridMnto

    ''' <summary>
    ''' Ordenar cuando se añade un registro
    ''' </summary>
    ''' <param name="sender">Objeto que lanza el evento</param>
    ''' <param name="e">Parámetros del evento</param>
    ''' <remarks></remarks>
    Protected Overridable Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Grid.AddingRecord
        Dim LastOrder As Integer
        If Grid.RecordCount > 0 Then
            ' Sorting by Orden descending puts the highest value first. For orders 1, 2 and 5 the
            ' new row gets 6. An empty grid leaves Orden unset.
            LastOrder = CInt(CType(Grid.DataSource, DataTable).Select("", "Orden DESC")(0)("Orden")) 'Se selecciona el último valor para Orden
            Grid.SetValue("Orden", LastOrder + 1)
        End If
    End Sub

    ''' <summary>
    ''' Control de campo editable según en que momento se desea permitir su modificación
    ''' </summary>
    ''' <param name="sender">Objeto que lanza el evento</param>
    ''' <param name="e">Parámetros del evento</param>
    ''' <remarks></remarks>
    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles Grid.EditingCell
        Dim NameColumn As String
        NameColumn = e.Column.Key
        Select Case NameColumn
            Case "Orden"
                ' Orden cannot be edited on the new-record row (Row -1), where it is assigned
                ' automatically.
                e.Cancel = (Grid.Row = -1)
            Case "IDPromocion"
                ' IDPromocion can only be chosen on the new-record row. Existing rows lose the
                ' picker button.
                If Grid.Row <> -1 Then
                    e.Cancel = True
                    e.Column.ButtonStyle = ButtonStyle.NoButton
                Else
                    e.Column.ButtonStyle = ButtonStyle.EllipsisButton
                End If
        End Select
    End Sub

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        'Llamada requerida por el Diseñador de Windows Forms.
        InitializeComponent()

        'Add cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Dim Fill As New Filter
        Fill.Add("PromocionGeneral", FilterOperator.Equal, True)
        ' This is set before MyBase.OnLoad so the first load shows only general promotions.
        Me.FilterCriteria = Fill
        MyBase.OnLoad(e)
    End Sub

    Protected Overridable Sub MntoPromocionCurso_SetPredefinedFilter( _
        ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter

        e.Filter.Add(New BooleanFilterItem("PromocionGeneral", True))

    End Sub

    Protected Overridable Sub MntoPromocionCurso_BusinessCalled(ByVal sender As Object, ByVal e As BusinessCalledEventArgs) Handles Me.BusinessCalled
        If Not e.Data Is Nothing Then
            If e.Data.ContainsKey("MsgPromocionExiste") Then
                ExpertisApp.GenerateMessage(CStr(e.Data("MsgPromocionExiste")))
            End If
        End If
    End Sub

    Protected Overridable Sub MntoPromocionCurso_RecordUpdating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.RecordUpdating
        Dim BHelper As New PromocionCabecera
        Dim dtModificacion As DataTable
        Dim dtBorrado As DataTable

        'Determinamos las modificaciones para saber los registros añadidos y que
        'su campo identificador de General en TbPromocionCabecera sea True
        dtModificacion = DirectCast(Me.Grid.DataSource, DataTable).GetChanges(DataRowState.Modified Or DataRowState.Added)
        If Not dtModificacion Is Nothing AndAlso dtModificacion.Rows.Count > 0 Then
            Dim drModificacion As DataRow
            For Each drModificacion In dtModificacion.Select
                Dim dtFiltradoModificacion As DataTable
                ' Each grid promotion must already exist as a header, because Rows(0) is taken as
                ' its match.
                dtFiltradoModificacion = BHelper.Filter(New FilterItem("IDPromocion", drModificacion("IDPromocion")))
                ' Only added rows become general. Modified rows keep their flag and only store
                ' their new Orden.
                If drModificacion.RowState = DataRowState.Added Then dtFiltradoModificacion.Rows(0)("PromocionGeneral") = True
                dtFiltradoModificacion.Rows(0)("Orden") = drModificacion("Orden")
                BHelper.Update(dtFiltradoModificacion)
            Next
        End If

        'Determinamos las eliminaciones para saber los registros que se retiaran
        'de la cabecera de TbPromocionCabecera
        dtBorrado = DirectCast(Me.Grid.DataSource, DataTable).GetChanges(DataRowState.Deleted)
        If Not dtBorrado Is Nothing AndAlso dtBorrado.Rows.Count > 0 Then
            ' Deleted rows cannot be read, so they are restored here to get their IDPromocion. The
            ' grid table itself still holds the deletions.
            dtBorrado.RejectChanges()
            Dim drBorrado As DataRow
            For Each drBorrado In dtBorrado.Select
                Dim dtFiltradoBorrado As DataTable
                dtFiltradoBorrado = BHelper.Filter(New FilterItem("IDPromocion", drBorrado("IDPromocion")))
                dtFiltradoBorrado.Rows(0)("PromocionGeneral") = False
                dtFiltradoBorrado.Rows(0)("Orden") = 0
                BHelper.Update(dtFiltradoBorrado)
            Next
        End If

        ' Every change was already written row by row through PromocionCabecera, so the grid's own
        ' save is cancelled and the grid is reloaded from the stored data.
        e.Cancel = True
        Me.RecordsState = UI.RecordsState.NewList
        Requery.InvokeOnClick()

    End Sub

End Class
