' Maintenance form for an operation-type record, with five child grids (materials, centres, MOD,
' sundries and cost distribution). The constructor fills the movement, origin and destination
' combos from enums and sets up the materials search. In every child grid, the key column can only
' be typed on the new-row line. Existing lines keep their key. The cost-distribution grid is
' unlocked only for some movement types. That lock is worked out again after navigation, after a
' record-state change and after a movement-type change. Saving is refused unless that grid's
' percentages add up to 100.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgTipoOperacion
    Inherits SimpleMnto

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        TipoMovimiento.DataSource = New EnumData(GetType(Cyrinex.Expertis.Business.Bodega.TipoMovimiento))
        ' One EnumData instance is bound to both origin and destination, so both combos list the
        ' same deposit types.
        Dim EnumTipoDeposito As New EnumData(GetType(TipoDeposito))
        TipoOrigen.DataSource = EnumTipoDeposito
        TipoDestino.DataSource = EnumTipoDeposito
        ' Registers an advanced search on the materials grid under the Articulo type name, tied to
        ' the IDArticulo and DescArticulo columns.
        GrdMateriales.AdvSearchColumns.Add(GetType(Articulo).Name, "IDArticulo", "DescArticulo")

    End Sub

#End Region

    ''' <summary>
    ''' Row -1 is the grid's new-row line. There the key gets a text box with an ellipsis search
    ''' button. On any saved line, editing is cancelled and the button removed, so a line's key
    ''' cannot be changed after entry. The other grids' EditingCell handlers follow the same
    ''' pattern.
    ''' </summary>
    Private Sub GrdMateriales_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdMateriales.EditingCell
        With GrdMateriales
            Select Case e.Column.Key
                Case "IDArticulo"
                    If .Row = -1 Then
                        .Columns(e.Column.Index).EditType = Janus.Windows.GridEX.EditType.TextBox
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    Else
                        e.Cancel = True
                        .Columns(e.Column.Index).ButtonStyle = 0
                    End If
            End Select
        End With
    End Sub

    Private Sub GrdCentros_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdCentros.EditingCell
        With GrdCentros
            Select Case e.Column.Key
                Case "IDCentro"
                    If .Row = -1 Then
                        .Columns(e.Column.Index).EditType = Janus.Windows.GridEX.EditType.TextBox
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    Else
                        e.Cancel = True
                        .Columns(e.Column.Index).ButtonStyle = 0
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' After a centre ID is entered, the centre is read through "frmMntoCentro". PorCantidad is set
    ''' from whether that centre has a unit of measure.
    ''' </summary>
    Private Sub GrdCentros_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdCentros.CellUpdated
        Dim jGrid As Grid = CType(sender, Grid)
        With jGrid
            Select Case e.Column.Key
                Case "IDCentro"
                    ' Appending String.Empty turns a missing cell value into an empty string, so
                    ' the length test below is safe.
                    Dim strIDCentro As String = .GetValue(e.Column) & String.Empty
                    ' Under Option Strict Off, any non-zero length counts as True, so an empty ID
                    ' skips the lookup.
                    If Len(strIDCentro) Then
                        Dim objTable As DataTable = New DataEngine().RetrieveData("frmMntoCentro", Nothing, New FilterItem("IDCentro", FilterOperator.Equal, strIDCentro), Nothing, False)
                        ' If the lookup returns no row or several rows, PorCantidad is left as it
                        ' was.
                        If objTable.Rows.Count = 1 Then
                            Dim IdUDMedida As String = objTable.Rows(0).Item("IDUdMedida") & String.Empty
                            If IdUDMedida <> String.Empty Then
                                .SetValue("PorCantidad", True)
                            Else
                                .SetValue("PorCantidad", False)
                            End If
                        End If
                    End If
            End Select
        End With
    End Sub

    Private Sub GrdMOD_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdMOD.EditingCell
        With GrdMOD
            Select Case e.Column.Key
                Case "IDOperario"
                    If .Row = -1 Then
                        .Columns(e.Column.Index).EditType = Janus.Windows.GridEX.EditType.TextBox
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    Else
                        e.Cancel = True
                        .Columns(e.Column.Index).ButtonStyle = 0
                    End If
            End Select
        End With
    End Sub

    Private Sub GrdVarios_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdVarios.EditingCell
        With GrdVarios
            Select Case e.Column.Key
                Case "IDVarios"
                    If .Row = -1 Then
                        .Columns(e.Column.Index).EditType = Janus.Windows.GridEX.EditType.TextBox
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    Else
                        e.Cancel = True
                        .Columns(e.Column.Index).ButtonStyle = 0
                    End If
            End Select
        End With
    End Sub

    Private Sub GrdRepartoCoste_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdRepartoCoste.EditingCell
        With GrdRepartoCoste
            Select Case e.Column.Key
                Case "IDTipo"
                    If .Row = -1 Then
                        .Columns(e.Column.Index).EditType = Janus.Windows.GridEX.EditType.TextBox
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    Else
                        e.Cancel = True
                        .Columns(e.Column.Index).ButtonStyle = 0
                    End If
                ' A family can only be entered on the new row, and only after IDTipo has a value.
                ' Both conditions are evaluated because the code uses And, not AndAlso.
                Case "IDFamilia"
                    If .Row = -1 And Cyrinex.Expertis.Engine.Global.Length(.GetValue("IDTipo")) > 0 Then
                        .Columns(e.Column.Index).EditType = Janus.Windows.GridEX.EditType.TextBox
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    Else
                        e.Cancel = True
                        .Columns(e.Column.Index).ButtonStyle = 0
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Limits the family search to families of the IDTipo already chosen on the current row, which
    ''' matches the edit rule for IDFamilia.
    ''' </summary>
    Private Sub GrdRepartoCoste_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GrdRepartoCoste.AdvSearchSetPredefinedFilter
        If e.Key = "IDFamilia" Then
            e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, GrdRepartoCoste.GetValue("IDTipo")))
        End If
    End Sub

    ''' <summary>
    ''' Navigation and record-state changes both re-run the lock, so the cost grid's editability
    ''' matches the record now shown.
    ''' </summary>
    Private Sub BdgTipoOperacion_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        BloquearDatos()
    End Sub

    Private Sub BdgTipoOperacion_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordStateChanged
        BloquearDatos()
    End Sub

    Private Sub BdgTipoOperacion_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        If (GrdRepartoCoste.RowCount > 0) AndAlso Not (GrdRepartoCoste.GetTotal(GrdRepartoCoste.Columns("Porcentaje"), Janus.Windows.GridEX.AggregateFunction.Sum) = 100) Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("La suma de todos los Porcentajes debe ser 100.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when no record state is active. Otherwise the cost grid is enabled only when
    ''' the movement type is none of Compra, Varios and RecepcionProd. An empty movement value is
    ''' read as Compra, so it locks the grid.
    ''' </summary>
    Private Sub BloquearDatos()
        If Me.RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.None Then
            Dim bln As Boolean = _
            Nz(TipoMovimiento.Value, Cyrinex.Expertis.Business.Bodega.TipoMovimiento.Compra) <> Cyrinex.Expertis.Business.Bodega.TipoMovimiento.Compra _
            And Nz(TipoMovimiento.Value, Cyrinex.Expertis.Business.Bodega.TipoMovimiento.Compra) <> Cyrinex.Expertis.Business.Bodega.TipoMovimiento.Varios _
            And Nz(TipoMovimiento.Value, Cyrinex.Expertis.Business.Bodega.TipoMovimiento.Compra) <> Cyrinex.Expertis.Business.Bodega.TipoMovimiento.RecepcionProd
            ' The grid is locked or unlocked as a whole: add, edit and delete are all switched
            ' together.
            BloquearGrid(GrdRepartoCoste, bln)
        End If
    End Sub

    ''' <summary>
    ''' Maps the flag to the grid's three-state InheritableBoolean, using only True or False, never
    ''' the inherited value. The state is checked again, so a call with RecordsState None leaves the
    ''' grid untouched.
    ''' </summary>
    Private Sub BloquearGrid(ByVal jGrid As Grid, ByVal BlnEnabled As Boolean)
        Dim InhValue As Janus.Windows.GridEX.InheritableBoolean
        If BlnEnabled Then
            InhValue = Janus.Windows.GridEX.InheritableBoolean.True
        Else
            InhValue = Janus.Windows.GridEX.InheritableBoolean.False
        End If
        If Me.RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.None Then
            jGrid.AllowAddNew = InhValue
            jGrid.AllowEdit = InhValue
            jGrid.AllowDelete = InhValue
        End If
    End Sub

    ''' <summary>
    ''' Re-applies the lock as soon as the movement type changes, before the record is saved, so
    ''' cost lines cannot be edited under a type that disallows them.
    ''' </summary>
    Private Sub TipoMovimiento_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoMovimiento.ValueChanged
        BloquearDatos()
    End Sub

End Class
