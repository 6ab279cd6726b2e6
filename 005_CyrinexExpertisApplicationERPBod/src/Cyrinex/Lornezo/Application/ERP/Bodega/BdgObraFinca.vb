' Maintenance screen for an obra record whose code responds to events from several grids and
' supplies context to business calls. The operator grid locks a row's CodTrabajo once it is
' filled, requires CodTrabajo and IDOficio before saving, and narrows its lookups by the current
' header and the row's Oficio. BusinessCalling fills a context for each grid entity from the
' header row, the screen fields and the selected grid row. Canceling a record raises both refresh
' flags.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.Bodega
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.UI
Imports Cyrinex.Lornezo.Business

Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega
Partial Public Class BdgObraFinca
  Inherits Engine.UI.SimpleMnto

#Region "Declaraciones"

  Dim dtTrabajos As DataTable
  ''' <summary>
  ''' Selected work row, which is read but not assigned here; when set, BusinessCalling passes its
  ''' code, and in level mode also its ID and code as the parent.
  ''' </summary>
  Dim drTrabajos As DataRow
  Dim mstrEjercicioActual As String
  Dim Trabajo As Integer
  Dim blnRefreshArbol As Boolean
  Dim blnRecordStateChanged As Boolean

  Friend WithEvents GridMaterialPrev As Engine.UI.Grid
  Friend WithEvents GridMODPrev As Engine.UI.Grid
  Friend WithEvents GridCentrosPrev As Engine.UI.Grid
  Friend WithEvents GridOperariosTrabajo As Engine.UI.Grid
  Friend WithEvents GridTrabajos As Engine.UI.Grid
  Friend WithEvents rbtPorNivelTrabajos As Engine.UI.RadioButton
#End Region

  ''' <summary>
  ''' Holds an obra ID with four totals; any total left out defaults to 0.
  ''' </summary>
  Private Class TagObra
    Public IDObra As Integer
    Public TotalPrev As Double
    Public TotalPrevVenta As Double
    Public TotalReal As Double
    Public TotalFact As Double

    Sub New(ByVal intObra As Integer, Optional ByVal dblTotalPrev As Double = 0, Optional ByVal dblTotalPrevVenta As Double = 0, Optional ByVal dblTotalReal As Double = 0, Optional ByVal dblTotalFact As Double = 0)
      IDObra = intObra
      TotalPrev = dblTotalPrev
      TotalPrevVenta = dblTotalPrevVenta
      TotalReal = dblTotalReal
      TotalFact = dblTotalFact
    End Sub
  End Class

  ''' <summary>
  ''' Pairs an obra ID with one of its work IDs.
  ''' </summary>
  Private Class TagTrabajo
    Public IDObra As Integer
    Public IDTrabajo As Integer

    Sub New(ByVal intIDObra As Integer, ByVal intIDTrabajo As Integer)
      IDObra = intIDObra
      IDTrabajo = intIDTrabajo
    End Sub
  End Class

  ''' <summary>
  ''' A row that already has a CodTrabajo cannot change it. For example, a row holding "T1" cancels
  ''' the edit and hides the lookup button, while a new or empty row shows the ellipsis.
  ''' </summary>
  Private Sub GridOperariosTrabajo_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridOperariosTrabajo.EditingCell
    With GridOperariosTrabajo
      Select Case e.Column.Index
        Case .Columns("CodTrabajo").Index
          If (.Row <> -1 AndAlso Length(.Value("CodTrabajo")) > 0) Then
            e.Cancel = True
            .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
          Else
            .Columns("CodTrabajo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
          End If
      End Select
    End With
  End Sub

  ''' <summary>
  ''' Handles both updating and adding. Both checks run with no early exit, so a row missing both
  ''' fields shows two messages, and either failure blocks the save.
  ''' </summary>
  Private Sub GridOperariosTrabajo_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridOperariosTrabajo.UpdatingRecord, GridOperariosTrabajo.AddingRecord
    With GridOperariosTrabajo
      If Length(.Value("CodTrabajo")) = 0 Then
        e.Cancel = True
        LornezoApp.GenerateMessage("Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      End If

      If Length(.Value("IDOficio")) = 0 Then
        e.Cancel = True
        LornezoApp.GenerateMessage("El Oficio es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      End If
    End With
  End Sub

  Private Sub GridOperariosTrabajo_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Lornezo.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridOperariosTrabajo.AdvSearchSetPredefinedFilter
    With GridOperariosTrabajo
      Select Case e.Key
        Case "CodTrabajo"
          ' Work lookups list only the planned operator lines of the obra in the current header.
          e.Filter.Add("IDObra", FilterOperator.Equal, CurrentRow("IDObra"))
          e.Filter.Add("TipoLinea", FilterOperator.Equal, BusinessEnum.enumTipoLineaTrabajo.enTrabajoOperariosPrevisto)
        Case "IDOperario"
          ' An operator lookup is filtered by Oficio only when the row has one; otherwise it is
          ' unfiltered.
          If Length(.Value("IDOficio")) > 0 Then
            e.Filter.Add("IDOficio", FilterOperator.Equal, .Value("IDOficio"), FilterType.String)
          End If
      End Select
    End With
  End Sub

  Private Sub MntoObras_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Lornezo.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
    ' Clearing first stops keys set for another entity from carrying into this call.
    e.Data.Context.Clear()

    Select Case e.EntityName
      Case Me.GridTrabajos.EntityName
        e.Data.Context("FechaIniCab") = CurrentRow("FechaInicio")
        e.Data.Context("FechaFinCab") = CurrentRow("FechaFin")
        ' The grid source may be a DataView or a table, and the underlying table is passed either
        ' way.
        If TypeOf Me.GridTrabajos.DataSource Is DataView Then
          e.Data.Context("dtTrabajos") = CType(Me.GridTrabajos.DataSource, DataView).Table
        Else
          e.Data.Context("dtTrabajos") = Me.GridTrabajos.DataSource
        End If
        If Not drTrabajos Is Nothing Then
          e.Data.Context("CodTrabajo") = drTrabajos("CodTrabajo")
          ' PorNivel and the parent keys are added only when level mode is checked; otherwise they
          ' are absent rather than False.
          If Me.rbtPorNivelTrabajos.Checked Then
            e.Data.Context("PorNivel") = Me.rbtPorNivelTrabajos.Checked
            e.Data.Context("IDTrabajoPadre") = drTrabajos("IDTrabajo")
            e.Data.Context("CodTrabajoPadre") = drTrabajos("CodTrabajo")
          End If
        End If
      Case Me.GridMaterialPrev.EntityName
        e.Data.Context("IDEjercicio") = mstrEjercicioActual
        e.Data.Context("IDCliente") = CurrentRow("IDCliente")
        e.Data.Context("Fecha") = CurrentRow("FechaInicio")
        ' Nz turns a missing QPrevTrabajo into 0, so the business side always receives a number.
        e.Data.Context("QPrevTrabajo") = Nz(Me.GridMaterialPrev.Value("QPrevTrabajo"), 0)
      Case Me.GridMODPrev.EntityName
        e.Data.Context("QPrevTrabajo") = Nz(Me.GridMODPrev.Value("QPrevTrabajo"), 0)
      Case Me.GridCentrosPrev.EntityName
        e.Data.Context("QPrevTrabajo") = Nz(Me.GridCentrosPrev.Value("QPrevTrabajo"), 0)
    End Select
  End Sub

  Private Sub MntoObras_RecordCanceling(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordCanceling
    blnRecordStateChanged = True
    blnRefreshArbol = True
  End Sub

End Class
End Namespace
