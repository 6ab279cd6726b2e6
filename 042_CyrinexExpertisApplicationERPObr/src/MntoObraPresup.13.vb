' Supplies context to the form's business calls and reads back their results, and changes how two
' reports are started. Before each call, the context is cleared and then filled according to the
' grid entity being called. For works this is the header dates, the works table, the current code
' and, when there is a selected work row, its parent's data. After each call, the Iva and Total
' results update the total boxes, and a Configurable result for materials sets the evaluator flag.
' Report export always prompts the user, and two report aliases open the CISELCAP form instead of
' the normal design.
Option Compare Text

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BC3.Local_C
Imports System.Linq
Imports Cyrinex.Expertis.Business.Obra.ObraPresupCabecera

Partial Public Class MntoObraPresup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Menus del formulario"

    ''' <summary>
    ''' Holds one work identifier, set only through the constructor.
    ''' </summary>
    Private Class TagTrabajo

        Public IDTrabajo As Integer

        Public Sub New(ByVal IDTrabajoPresup As Integer)
            IDTrabajo = IDTrabajoPresup
        End Sub
    End Class

#End Region

#Region " Campos comunes "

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

    Protected Delegate Sub LecturaFichero(ByVal datosLectura As DataLecturaFichero)

    ''' <summary>
    ''' Pairs the conversion data of a budget check with a flag saying whether the process should
    ''' stop.
    ''' </summary>
    Protected Structure ResultadoRevisionPresupuesto
        Public StConver As datosConceptosNoExistentes
        Public Cancel As Boolean
    End Structure

    Protected Overridable Sub MntoObraPresup_BusinessCalling(ByVal sender As Object, ByVal e As [Cyrinex].[Expertis].[Engine].[UI].[BusinessCallingEventArgs]) Handles Me.BusinessCalling
        Dim rowsHijos() As DataRow
        ' Clearing first keeps keys sent for one entity from reaching a call for a different
        ' entity.
        e.Data.Context.Clear()
        Select Case e.EntityName
            Case GridTrabajos.EntityName
                e.Data.Context.Item("FechaIniCab") = CurrentRow("FechaPresup")
                e.Data.Context.Item("FechaFinCab") = CurrentRow("FechaCierre")
                ' The works grid may be bound to a view or directly to a table, so a view is
                ' unwrapped and its table is sent either way.
                If TypeOf GridTrabajos.DataSource Is DataView Then
                    e.Data.Context.Item("dtTrabajos") = CType(GridTrabajos.DataSource, DataView).Table
                Else
                    e.Data.Context.Item("dtTrabajos") = GridTrabajos.DataSource
                End If
                ' Joining with String.Empty passes a string even when the grid has no code value.
                e.Data.Context.Item("CodTrabajo") = GridTrabajos.Value("CodTrabajo") & String.Empty
                If Not drTrabajos Is Nothing Then
                    ' Parent identifier, code and quantity are sent only when the per-level option
                    ' is checked.
                    If rbtPorNivelTrabajos.Checked Then
                        e.Data.Context.Item("PorNivel") = rbtPorNivelTrabajos.Checked
                        e.Data.Context.Item("IDTrabajoPadre") = drTrabajos("IDTrabajoPresup")
                        e.Data.Context.Item("CodTrabajoPadre") = drTrabajos("CodTrabajo")
                        e.Data.Context.Item("QPresupPadre") = drTrabajos("QPresup")
                    End If
                    ' When the selected work has a parent, QPresupParent is replaced with the
                    ' parent row's QPresup. For example, IDTrabajoPresupPadre 5 selects the row
                    ' whose IDtrabajoPresup is 5. If no row matches, the earlier value stays, or
                    ' the key is never set when per-level is off.
                    If Length(drTrabajos("IDTrabajoPresupPadre")) > 0 Then
                        Dim strFiltroPadre As String = _
                                New Cyrinex.Expertis.Engine.NumberFilterItem("IDtrabajoPresup", drTrabajos("IDTrabajoPresupPadre")).Compose(New Cyrinex.Expertis.Engine.AdoFilterComposer)
                        rowsHijos = dtTrabajos.Select(strFiltroPadre)
                        If rowsHijos.Length > 0 Then
                            e.Data.Context.Item("QPresupPadre") = rowsHijos(0).Item("QPresup")
                        End If
                    End If
                End If
            Case GridMateriales.EntityName
                e.Data.Context("Fecha") = CurrentRow("FechaPresup")
                e.Data.Context("IDCliente") = CurrentRow("IDCliente")
                ' Nz sends 0 when the grid has no work quantity.
                e.Data.Context("QPresupTrabajo") = Nz(GridMateriales.Value("QPresupTrabajo"), 0)
            Case GridMOD.EntityName
                e.Data.Context("QPresupTrabajo") = Nz(GridMOD.Value("QPresupTrabajo"), 0)
            Case GridCentros.EntityName
                e.Data.Context("QPresupTrabajo") = Nz(GridCentros.Value("QPresupTrabajo"), 0)
        End Select
    End Sub

    Protected Overridable Sub MntoObraPresup_BusinessCalled(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCalledEventArgs) Handles Me.BusinessCalled
        ' A total box changes only when the call returned that key, so other calls leave the shown
        ' totals as they are.
        If Not IsNothing(e.Data) Then
            If e.Data.ContainsKey("Iva") Then
                txtTotalIva.Value = Nz(e.Data("Iva"), 0)
            End If
            If e.Data.ContainsKey("Total") Then
                txtTotal.Value = Nz(e.Data("Total"), 0)
            End If
        End If
        Select Case e.EntityName
            Case GridMateriales.EntityName
                ' A missing or null Configurable result leaves the flag False.
                If Not IsNothing(e.Data) AndAlso e.Data.ContainsKey("Configurable") Then
                    mblnAbrirEvaluador = Nz(e.Data.Item("Configurable"), False)
                End If
        End Select
    End Sub


#End Region

#Region " Imprimir Presupuesto "

    Protected Overridable Sub MntoObraPresup_SetReportExportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles Me.SetReportExportOptions
        e.Options.PromptUser = True
    End Sub

    Protected Overridable Sub MntoObraPresup_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        ' For these aliases the CISELCAP form opens with the budget's IDPresup, and e.Cancel stops
        ' the normal report design.
        Select Case e.Alias
            Case "PRESPARSINVAL", "PRESPARVAL"
                Dim h As New Hashtable
                h.Add("IDPresup", CurrentRow.Item("IDPresup"))
                ExpertisApp.OpenForm("CISELCAP", Nothing, h, Nothing)
                e.Cancel = True
        End Select
    End Sub


#End Region


End Class
