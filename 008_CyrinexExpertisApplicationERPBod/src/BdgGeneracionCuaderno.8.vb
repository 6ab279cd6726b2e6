' Clears and disables the special filter controls of four entities (Finca, Obra, Operario,
' Centro), shows their criteria in a read-only text dialog, and limits which grid cells can be
' edited. The stored WHERE texts mstrWhereConsulta and mstrWhereAvanzada are dropped whenever a
' criterion changes or every criterion is short enough. UpdateData saves the GridVentas table as
' the AlbaranVentaLinea entity and CancelData refreshes; both then rerun the query through
' ExecuteQuery. Option Compare Text makes every string comparison here ignore case, including
' Select Case on entity names and column keys.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class BdgGeneracionCuaderno
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Properties -------------------------------------------------
    'Varios
    '------------------------------------------------------------

    'FIN Properties ---------------------------------------------

    Protected Overridable Sub VaciarFiltrosEspeciales(ByVal Entidad As String)
        'Finca Filtrado Especial----------------------------------------------------------------------------------
        Select Case Entidad
            ' Each case empties the criterion, operator and In/NotIn and Or/And fields, but
            ' disables only the check box, operator, criterion and two buttons; an unknown entity
            ' name matches no case and goes straight to the check below.
            Case "Finca"
                'Vaciamos los campos del filtrado especial
                Me.chkFinca.Checked = False
                Me.cmbOperadorFinca.Value = Nothing
                Me.txtInNotInFinca.Text = Nothing
                Me.txtCriterioFinca.Text = Nothing
                Me.txtOrAndFinca.Text = Nothing
                'Tb debemos deshabilitar estos campos
                Me.chkFinca.Enabled = False
                Me.cmbOperadorFinca.Enabled = False
                Me.txtCriterioFinca.Enabled = False
                Me.btnVerFiltroFinca.Enabled = False
                Me.btnDeleteFiltroFinca.Enabled = False
            Case "Obra"
                'Deshabilitamos los controles para el filtrado especial
                Me.chkObra.Enabled = False
                Me.cmbOperadorObra.Enabled = False
                Me.txtCriterioObra.Enabled = False
                Me.btnVerFiltroObra.Enabled = False
                Me.btnDeleteFiltroObra.Enabled = False
                'Vaciamos los controles del filtrado especial (personal que trabaja con Socios)
                Me.chkObra.Checked = False
                Me.cmbOperadorObra.Value = Nothing
                Me.txtInNotInObra.Text = Nothing
                Me.txtCriterioObra.Text = Nothing
                Me.txtOrAndObra.Text = Nothing

            Case "Operario"
                Me.chkOperario.Enabled = False
                Me.cmbOperadorOperario.Enabled = False
                Me.txtCriterioOperario.Enabled = False
                Me.btnVerFiltroOperario.Enabled = False
                Me.btnDeleteFiltroOperario.Enabled = False
                'Vaciamos los controles del filtrado especial (Operarios que trabajan)
                Me.chkOperario.Checked = False
                Me.cmbOperadorOperario.Value = Nothing
                Me.txtInNotInOperario.Text = Nothing
                Me.txtCriterioOperario.Text = Nothing
                Me.txtOrAndOperario.Text = Nothing
            Case "Centro"
                'Deshabilitamos y vaciamos los campos del filtrado especial
                Me.chkCentro.Enabled = False
                Me.cmbOperadorCentro.Enabled = False
                Me.txtCriterioCentro.Enabled = False
                Me.btnVerFiltroCentro.Enabled = False
                Me.btnDeleteFiltroCentro.Enabled = False
                Me.chkCentro.Checked = False
                Me.cmbOperadorCentro.Value = Nothing
                Me.txtInNotInCentro.Text = Nothing
                Me.txtCriterioCentro.Text = Nothing
                Me.txtOrAndCentro.Text = Nothing

        End Select

        ' If any of the four criteria still holds more than two characters, the stored WHERE texts
        ' and toolbar state are kept. For example, clearing Operario while the Finca criterion is
        ' still filled leaves everything as it was.
        If Length(txtCriterioCentro.Text) > 2 _
      OrElse Length(txtCriterioOperario.Text) > 2 _
      OrElse Length(txtCriterioObra.Text) > 2 _
      OrElse Length(txtCriterioFinca.Text) > 2 Then
            Exit Sub
        End If

        ' Reached only when no special filter remains, so both stored WHERE texts are discarded
        ' and the filter and save toolbar commands are enabled again.
        Me.mstrWhereConsulta = Nothing
        Me.mstrWhereAvanzada = Nothing
        Me.btnAbrirFiltro.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Save1.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.DeleteFiltros1.Enabled = Janus.Windows.UI.InheritableBoolean.True
        CambiarNombrePestaña(Nothing)
    End Sub

    'btn que vera el filtro sql de la finca
    Protected Overridable Sub btnVerFiltroFinca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerFiltroFinca.Click
        Dim strOldFilter As String

        ' If the dialog returns different text, the criterion is replaced and both stored WHERE
        ' texts are discarded, so they no longer match the criterion.
        strOldFilter = VerSQL(Me.txtCriterioFinca.Text)
        If Me.txtCriterioFinca.Text <> strOldFilter Then
            Me.txtCriterioFinca.Text = strOldFilter
            Me.mstrWhereAvanzada = Nothing
            Me.mstrWhereConsulta = Nothing
        End If
    End Sub

    'btn que vera el filtro Sql de la obra
    Protected Overridable Sub btnVerFiltroOBra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerFiltroObra.Click
        Dim strOldFilter As String

        ' Same as the Finca handler, but for the Obra criterion.
        strOldFilter = VerSQL(Me.txtCriterioObra.Text)
        If Me.txtCriterioObra.Text <> strOldFilter Then
            Me.txtCriterioObra.Text = strOldFilter
            Me.mstrWhereAvanzada = Nothing
            Me.mstrWhereConsulta = Nothing
        End If
    End Sub

    'btn que vera el filtro sql del Operario
    Protected Overridable Sub btnVerFiltroOp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerFiltroOperario.Click
        Dim strOldFilter As String

        ' Same as the Finca handler, but for the Operario criterion.
        strOldFilter = VerSQL(Me.txtCriterioOperario.Text)
        If Me.txtCriterioOperario.Text <> strOldFilter Then
            Me.txtCriterioOperario.Text = strOldFilter
            Me.mstrWhereAvanzada = Nothing
            Me.mstrWhereConsulta = Nothing
        End If
    End Sub

    'btn que vera el filtro sql del Centro
    Protected Overridable Sub btnVerFiltroPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerFiltroCentro.Click
        Dim strOldFilter As String

        ' Same pattern, applied to the Centro criterion.
        strOldFilter = VerSQL(Me.txtCriterioCentro.Text)
        If Me.txtCriterioCentro.Text <> strOldFilter Then
            Me.txtCriterioCentro.Text = strOldFilter
            Me.mstrWhereAvanzada = Nothing
            Me.mstrWhereConsulta = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Shows the text modally with read-only and CrearObservaciones off, then returns the dialog's
    ''' Texto once it closes; Using disposes the form after that value is read.
    ''' </summary>
    Protected Overridable Function VerSQL(ByVal strTexto As String) As String
        Using frm As New FormularioTexto
            frm.Text = ExpertisApp.Traslate("Editor de texto")
            frm.Texto = strTexto
            frm.SoloLectura = True
            frm.CrearObservaciones = False
            frm.ShowDialog()
            Return frm.Texto
        End Using
    End Function

    Private Sub GridVentas_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridVentas.AdvSearchSetPredefinedFilter
        Select Case e.Key
            ' Filters the IDTrabajo advanced search to the current row's IDObra when that row has
            ' one. ForcePredefinedFilter is set even when IDObra is empty, so no filter is added
            ' in that case.
            Case "IDTrabajo"
                If Length(GridVentas.GetValue("IDObra")) > 0 Then
                    e.Filter.Add("IDObra", FilterOperator.Equal, GridVentas.GetValue("IDObra"), FilterType.Automatic)
                End If
                e.ForcePredefinedFilter = True
        End Select

    End Sub

    Protected Overridable Sub GridVentas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridVentas.EditingCell
        Select Case e.Column.Key
            ' In GridVentas, IDObra and IDTrabajo can never be edited by hand.
            Case "IDObra", "IDTrabajo"
                e.Cancel = True
        End Select
    End Sub

    Protected Overridable Sub GridFincas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridOperarios.EditingCell, GridCentros.EditingCell, GridMateriales.EditingCell, GridFincasSigpac.EditingCell, GridAnalisis.EditingCell
        ' In these five grids only the Expertis.Check column can be edited, so the user can tick
        ' rows but cannot change their data.
        If e.Column.Key <> "Expertis.Check" Then
            e.Cancel = True
        End If
    End Sub

    Protected Overridable Sub btnAdvOperario_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvOperario.EnabledChanged
        ' When the advanced Operario button is disabled, the Operario special filter is cleared
        ' and disabled too.
        If btnAdvOperario.Enabled = False Then Me.VaciarFiltrosEspeciales("Operario")
    End Sub

    Protected Overridable Sub btnAdvCentro_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvCentro.EnabledChanged
        ' Same rule for Centro. Only Operario and Centro have their EnabledChanged events handled
        ' here.
        If btnAdvCentro.Enabled = False Then Me.VaciarFiltrosEspeciales("Centro")
    End Sub


    Public Overrides Sub UpdateData(Optional ByVal endCurrentEdit As Boolean = True)
        ' Acts only when GridVentas is the primary object; otherwise the method does nothing, and
        ' the base UpdateData is not called either.
        If Me.CIPrimaryObject Is GridVentas Then
            Me.UnCheckAllRecords()
            Dim dt As DataTable = CType(GridVentas.DataSource, DataTable)
            ' Renames the grid's own DataTable to the AlbaranVentaLinea type name before it is
            ' passed to UpdateEntityDataTable. ExecuteQuery is then clicked to reload the results.
            dt.TableName = GetType(AlbaranVentaLinea).Name
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Comunes.UpdateEntityDataTable, dt)
            ExecuteQuery.InvokeOnClick()

        End If

    End Sub

    Public Overrides Sub CancelData()

        ' The dataCanceled flag lets the refresh run only once. While the flag stays set, later
        ' calls skip RetrieveData and just rerun the query.
        If Not Me.dataCanceled Then
            Me.dataCanceled = True
            Me.RetrieveData(DataProviderActions.RefreshData, Nothing, Nothing)
        End If

        ExecuteQuery.InvokeOnClick()
    End Sub

End Class
