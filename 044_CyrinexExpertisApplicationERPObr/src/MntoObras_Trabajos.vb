' Fills the context that business rules receive before each grid edit is processed, and reacts to
' what they return. BusinessCalling clears the context, always puts in the customer, then adds
' values for the entity being edited, such as header dates, the job table, parent-job quantities,
' the exercise, the certification type and the currency choice. For job edits it also sets three
' flags recording whether Facturable or TipoFacturacion changed and whether the job is billed by
' concepts. BusinessCalled reads those flags in the same call to decide on a warning, and copies
' any returned VAT and total into the header. Cancelling a record raises the state-changed and
' tree-refresh flags.
Option Compare Text

Imports System.ComponentModel

Imports Janus.Windows.GridEX

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GlobalActionsOffice
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.SEPA
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Enumeraciones

Partial Public Class MntoObras
    Inherits SimpleMnto

    Protected Overridable Sub MntoObras_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling

        ' Clearing first keeps values set for one grid's call from leaking into the next; only the
        ' customer is set for every entity.
        e.Data.Context.Clear()
        e.Data.Context.Item("IDCliente") = Me.CurrentRow("IDCliente")

        ' Under Option Compare Text, entity names in this Select Case are matched without regard
        ' to case.
        Select Case e.EntityName
            Case GridTrabajos.EntityName
                e.Data.Context.Item("FechaIniCab") = CurrentRow("FechaInicio")
                e.Data.Context.Item("FechaFinCab") = CurrentRow("FechaFin")

                ' The grid source may be a DataView or a table itself; in the DataView case the
                ' underlying table is passed, so the rules always see dtTrabajos as the table
                ' behind the grid.
                If TypeOf Me.GridTrabajos.DataSource Is DataView Then
                    e.Data.Context("dtTrabajos") = CType(Me.GridTrabajos.DataSource, DataView).Table
                Else
                    e.Data.Context.Item("dtTrabajos") = Me.GridTrabajos.DataSource
                End If

                'Para saber si se ha cambiado el campo Facturable.
                mblnCambioFacturableTrabajo = e.Data.NewData.ContainsKey("Facturable")
                mblnCambioTipoFacturacion = e.Data.NewData.ContainsKey("TipoFacturacion")
                ' A new TipoFacturacion in the edit takes precedence; otherwise the selected job
                ' row decides. Example: editing only Facturable on a job whose row holds
                ' FacturaPorconceptos gives True. With no new value and no selected row the result
                ' is False.
                mblnFacturablePorConceptos = CBool(e.Data.NewData.ContainsKey("TipoFacturacion") AndAlso e.Data.NewData.Item("TipoFacturacion") = enumotTipoFacturacion.FacturaPorconceptos) OrElse _
                                          CBool(Not e.Data.NewData.ContainsKey("TipoFacturacion") AndAlso Not drTrabajos Is Nothing AndAlso drTrabajos("TipoFacturacion") = enumotTipoFacturacion.FacturaPorconceptos)

                If Not drTrabajos Is Nothing Then
                    e.Data.Context.Item("CodTrabajo") = drTrabajos("CodTrabajo")
                    ' In by-level mode the selected job becomes the parent of the job being
                    ' entered, and its own QPrev is passed as QPrevPadre.
                    If Me.rbtPorNivelTrabajos.Checked Then
                        e.Data.Context.Item("PorNivel") = Me.rbtPorNivelTrabajos.Checked

                        e.Data.Context.Item("IDTrabajoPadre") = Me.drTrabajos.Item("IDTrabajo")
                        e.Data.Context.Item("CodTrabajoPadre") = Me.drTrabajos.Item("CodTrabajo")
                        e.Data.Context.Item("QPrevPadre") = Me.drTrabajos.Item("QPrev")
                    End If

                    ' When the selected job has a parent, QPrevPadre is replaced by that parent's
                    ' QPrev, found by ID in dtTrabajos. Because this runs after the by-level block
                    ' it wins; if no row matches, the earlier value stays.
                    If Length(drTrabajos("IDTrabajoPadre")) > 0 Then
                        Dim rows() As DataRow = Me.dtTrabajos.Select(New NumberFilterItem("IDtrabajo", drTrabajos("IDTrabajoPadre")).Compose(New AdoFilterComposer))

                        If rows.Length > 0 Then
                            e.Data.Context.Item("QPrevPadre") = rows(0)("QPrev")
                        End If
                    End If
                End If
            Case GridMaterialPrev.EntityName
                e.Data.Context.Item("IDEjercicio") = mstrEjercicioActual
                e.Data.Context.Item("Fecha") = CurrentRow("FechaInicio")
                ' Nz turns a null planned quantity into 0 so the rules always get a number.
                e.Data.Context("QPrevTrabajo") = Nz(Me.GridMaterialPrev.Value("QPrevTrabajo"), 0)
            Case GridMODPrev.EntityName
                e.Data.Context("QPrevTrabajo") = Nz(Me.GridMODPrev.Value("QPrevTrabajo"), 0)
            Case GridCentrosPrev.EntityName
                e.Data.Context("QPrevTrabajo") = Nz(Me.GridCentrosPrev.Value("QPrevTrabajo"), 0)
            Case GridCostes.EntityName
                e.Data.Context.Item("PorcImputado") = Me.GridCostes.Value("PorcImputado")
            Case Me.GridCertificacionTrabajo.EntityName
                e.Data.Context.Item("QPrev") = Me.GridCertificacionTrabajo.Value("QPrev")
                e.Data.Context.Item("IDTipoCertificacion") = Me.GridCertificacionTrabajo.Value("TipoCertificacion")
            Case Me.GridAvanceTrabajo.EntityName
                ' The planned quantity of the selected job, not of the progress row, is what is
                ' passed.
                e.Data.Context.Item("QPrevTrabajo") = drTrabajos("QPrev")
            Case Me.GridVencimientos.EntityName
                ' Tells the rules whether due dates are being shown in the alternate currency.
                e.Data.Context.Item("EnMonedaA") = Me.rbtMonedaA.Checked
        End Select
    End Sub

    Protected Overridable Sub MntoObras_BusinessCalled(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCalledEventArgs) Handles Me.BusinessCalled

        Select Case e.EntityName
            Case GridCostes.EntityName
                ' The percentage is written back only when the rules returned it; a null comes
                ' back as 0.
                If Not IsNothing(e.Data) AndAlso e.Data.ContainsKey("PorcImputado") Then
                    Me.GridCostes.Value("PorcImputado") = Nz(e.Data("PorcImputado"), 0)
                End If
            Case Me.GridTrabajos.EntityName

                'Si la llamada a negocio ha provenido de modificar el campo Facturable, mostramos un mensaje para
                'indicar que deben revisar manualmente los previstos del proyecto (también por si los hay de fases y no los ha actualizado).
                If (Me.mblnCambioFacturableTrabajo OrElse Me.mblnCambioTipoFacturacion) AndAlso Me.mblnFacturablePorConceptos Then
                    Dim blnExistePrevistos As Boolean = Me.GridMaterialPrev.RowCount > 0 OrElse Me.GridMODPrev.RowCount > 0 OrElse _
                                                        Me.GridCentrosPrev.RowCount > 0 OrElse Me.GridGastosPrev.RowCount > 0 OrElse Me.GridVariosPrev.RowCount > 0
                    If blnExistePrevistos Then
                        'MODIFICAR PREVISIONES DEL TRABAJO
                        ExpertisApp.GenerateMessage("Se ha modificado el campo Facturable o el Tipo Facturación del Trabajo {0}. Revise los previstos del Proyecto.", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(e.Data.Item("Codtrabajo")))
                    End If
                End If
        End Select
        ' This runs for every entity, so any rule that returns Iva or Total refreshes the header
        ' totals, with null shown as 0.
        If Not IsNothing(e.Data) Then
            If e.Data.ContainsKey("Iva") Then Me.txtTotalIva.Value = Nz(e.Data("Iva"), 0)
            If e.Data.ContainsKey("Total") Then Me.txtTotal.Value = Nz(e.Data("Total"), 0)
        End If
    End Sub

    ''' <summary>
    ''' The cancel is not stopped; it only marks that the record state changed and the tree must be
    ''' rebuilt.
    ''' </summary>
    Protected Overridable Sub MntoObras_RecordCanceling(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordCanceling
        Me.blnRecordStateChanged = True
        Me.blnRefreshArbol = True
    End Sub

    ''' <summary>
    ''' Pairs a project ID with a job ID, one per job entry.
    ''' </summary>
    Private Class TagTrabajo
        Public IDObra As Integer
        Public IDTrabajo As Integer
        Public Sub New(ByVal intIDObra As Integer, ByVal intIDTrabajo As Integer)
            Me.IDObra = intIDObra
            Me.IDTrabajo = intIDTrabajo
        End Sub
    End Class

    ''' <summary>
    ''' Holds a project ID with its planned, planned-sale, actual and billed totals; any total not
    ''' given defaults to 0.
    ''' </summary>
    Private Class TagObra
        Public IDObra As Integer
        Public TotalPrev As Double
        Public TotalPrevVenta As Double
        Public TotalReal As Double
        Public TotalFact As Double
        Public Sub New(ByVal intObra As Integer, _
                       Optional ByVal dblTotalPrev As Double = 0, Optional ByVal dblTotalPrevVenta As Double = 0, _
                       Optional ByVal dblTotalReal As Double = 0, Optional ByVal dblTotalFact As Double = 0)
            Me.IDObra = intObra
            Me.TotalPrev = dblTotalPrev
            Me.TotalPrevVenta = dblTotalPrevVenta
            Me.TotalReal = dblTotalReal
            Me.TotalFact = dblTotalFact
        End Sub
    End Class

    ''' <summary>
    ''' Icon positions run consecutively from 0 for the project up to 10 for a subchapter.
    ''' </summary>
    Private Enum IconIndex
        oObra = 0
        oTrabajos = 1
        oMateriales = 2
        oMod = 3
        oCentros = 4
        oGastos = 5
        oVarios = 6
        oMediciones = 7
        oCapitulos = 8
        oPorcentajes = 9
        oSubcapitulo = 10
    End Enum

End Class
