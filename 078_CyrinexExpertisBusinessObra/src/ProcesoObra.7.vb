' Finds which rows of the document's four cost tables (MOD, centres, expenses and Varios) have
' pending changes that affect amounts. For each such row it runs
' GeneralObras.ConfigurarRecalculoImportes through ProcessServer.ExecuteTask for that row's
' IDTrabajo. Each method reads ADO.NET row states, so it has to run before the document's changes
' are accepted. The MOD and centre checks also set the document's RecalcularSecuenciaMOD or
' RecalcularSecuenciaCentros flag when a row is added, deleted or has its Secuencia changed.
' Option Compare Text makes string comparisons with = and <> in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL.DALHelper
Imports Cyrinex.Expertis.Engine.DT.Constants
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum


Partial Public Class ProcesoObra

#Region " Métodos implementados en la entidad objetivo MOD "

  ''' <summary>
  ''' Comprueba si la tabla MOD del documento de obra ha cambiado.
  ''' </summary>
  ''' <remarks>
  ''' Si se ha modificado lanza el proceso de actualización de valores agregados de la tarea de dicha línea
  ''' </remarks>
  <Task()> Public Shared Sub ComprobarActualizacionesMOD(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
    ' GetChanges returns Nothing when the table has no added, modified or deleted rows, so the
    ' check skips work on an unchanged table.
    Dim dtCambios As DataTable = doc.dtMod.GetChanges()
    If dtCambios IsNot Nothing AndAlso dtCambios.Rows.Count > 0 Then
      Dim vbComprobarImportes As Boolean

      ' The state filter returns the table's own rows that are Added, Modified or Deleted and
      ' leaves unchanged rows out. On a modified row, reading a column with no version gives the
      ' current value, and the Original version gives the value before the edit.
      For Each drV As DataRow In doc.dtMod.Select(Nothing, Nothing, DataViewRowState.Deleted Or DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
        ' The flag is reset for every row, so each row decides alone. A task with three triggering
        ' rows is recalculated three times.
        vbComprobarImportes = False
        If Not drV.RowState = DataRowState.Deleted Then

          ' A new row always marks the MOD sequence for renumbering, but it triggers a
          ' recalculation only when it carries a non-zero amount. Nulls count as 0, so ImpPrevModA
          ' null with ImpRealModA 150 triggers, while four nulls or zeros do not.
          If drV.RowState = DataRowState.Added Then
            doc.RecalcularSecuenciaMOD = True
            If _
              Nz(drV("ImpPrevModA"), 0) <> 0 Or
              Nz(drV("ImpPrevModVentaA"), 0) <> 0 Or
              Nz(drV("ImpRealModA"), 0) <> 0 Or
              Nz(drV("ImpFactModA"), 0) <> 0 _
              Then
              vbComprobarImportes = True
            End If
          ElseIf drV.RowState = DataRowState.Modified Then
            ' Comparing the current value with the Original version detects the edit. A Secuencia
            ' moved from 2 to 3 flags renumbering even when no amount changed.
            If Nz(drV("Secuencia"), Nothing) <> Nz(drV("Secuencia", DataRowVersion.Original), Nothing) Then
              doc.RecalcularSecuenciaMOD = True
            End If

            ' A change in any of the four amounts or in the planned hours is enough to recalculate
            ' the task.
            If _
              Nz(drV("ImpPrevModA"), Nothing) <> Nz(drV("ImpPrevModA", DataRowVersion.Original), Nothing) Or
              Nz(drV("ImpPrevModVentaA"), Nothing) <> Nz(drV("ImpPrevModVentaA", DataRowVersion.Original), Nothing) Or
              Nz(drV("ImpRealModA"), Nothing) <> Nz(drV("ImpRealModA", DataRowVersion.Original), Nothing) Or
              Nz(drV("ImpFactModA"), Nothing) <> Nz(drV("ImpFactModA", DataRowVersion.Original), Nothing) Or
              Nz(drV("HorasPrevMod"), Nothing) <> Nz(drV("HorasPrevMod", DataRowVersion.Original), Nothing) _
              Then
              vbComprobarImportes = True
            End If
            ' When only the sequence moved, the task is still recalculated if ObraMOD has rows for
            ' the same IDTrabajo with IDTrabajoIncremento set and TipoIncremento true. The query
            ' runs only when no earlier test has set the flag.
            If _
              Not vbComprobarImportes AndAlso
              Nz(drV("Secuencia"), Nothing) <> Nz(drV("Secuencia", DataRowVersion.Original), Nothing) _
              Then
              Dim filtro As New Filter

              filtro.Add(
                New NumberFilterItem("IDTrabajo", drV("IDTrabajo")))

              filtro.Add(
                  New IsNullFilterItem("IDTrabajoIncremento", False))

              filtro.Add(
                  New BooleanFilterItem("TipoIncremento", True))

              ' The rows come from a new ObraMOD entity through Filter, not from doc.dtMod.
              Dim dt As DataTable = New ObraMOD().Filter(filtro)

              If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                vbComprobarImportes = True
              End If
            End If

            ' A change of the IDTrabajoIncremento link or of the Manual value also triggers. Both
            ' tests are skipped once the flag is already set.
            If Not vbComprobarImportes AndAlso Nz(drV("IDTrabajoIncremento"), Nothing) <> Nz(drV("IDTrabajoIncremento", DataRowVersion.Original), Nothing) Then _
              vbComprobarImportes = True
            If Not vbComprobarImportes AndAlso Nz(drV("Manual"), Nothing) <> Nz(drV("Manual", DataRowVersion.Original), Nothing) Then _
              vbComprobarImportes = True
          End If

        Else
          ' A deleted row always triggers both the amount recalculation and the MOD renumbering,
          ' whatever values it held.
          vbComprobarImportes = True
          doc.RecalcularSecuenciaMOD = True
        End If
        If vbComprobarImportes Then
          ' A deleted row exposes only its Original version, and reading its Current value throws,
          ' so IDTrabajo is read from Original for it. The table name passed along tells the
          ' recalculation which cost table the row belongs to.
          Dim datos As New GeneralObras.DatosRecalcularImportes(doc, doc.dtMod.TableName, CType(drV("IDTrabajo", If(drV.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)), Integer))
          ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes) _
              (AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
        End If
      Next
    End If
  End Sub
#End Region

#Region " Métodos implementados en la entidad objetivo Centro "

  ''' <summary>
  ''' Comprueba si la tabla Centro del documento de obra ha cambiado.
  ''' </summary>
  ''' <remarks>
  ''' Si se ha modificado lanza el proceso de actualización de valores agregados de la tarea de dicha línea
  ''' </remarks>
  <Task()> Public Shared Sub ComprobarActualizacionesCentro(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
    ' Same sequence of checks as the MOD method, applied to doc.dtCentros with the centre amount
    ' columns and the RecalcularSecuenciaCentros flag.
    Dim dtCambios As DataTable = doc.dtCentros.GetChanges()
    If dtCambios IsNot Nothing AndAlso dtCambios.Rows.Count > 0 Then
      Dim vbComprobarImportes As Boolean

      For Each drV As DataRow In doc.dtCentros.Select(Nothing, Nothing, DataViewRowState.Deleted Or DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
        vbComprobarImportes = False
        If Not drV.RowState = DataRowState.Deleted Then
          ' An added centre row always sets centre renumbering and triggers only with a non-zero
          ' amount, with null read as 0.
          If drV.RowState = DataRowState.Added Then
            doc.RecalcularSecuenciaCentros = True
            If _
              Nz(drV("ImpPrevCentroA"), 0) <> 0 Or
              Nz(drV("ImpPrevCentroVentaA"), 0) <> 0 Or
              Nz(drV("ImpRealCentroA"), 0) <> 0 Or
              Nz(drV("ImpFactCentroA"), 0) <> 0 _
              Then
              vbComprobarImportes = True
            End If
          ElseIf drV.RowState = DataRowState.Modified Then
            ' Only a Secuencia edit flags renumbering here; amount edits alone leave the flag
            ' untouched.
            If Nz(drV("Secuencia"), Nothing) <> Nz(drV("Secuencia", DataRowVersion.Original), Nothing) Then
              doc.RecalcularSecuenciaCentros = True
            End If
            If _
             Nz(drV("ImpPrevCentroA"), Nothing) <> Nz(drV("ImpPrevCentroA", DataRowVersion.Original), Nothing) Or
             Nz(drV("ImpPrevCentroVentaA"), Nothing) <> Nz(drV("ImpPrevCentroVentaA", DataRowVersion.Original), Nothing) Or
             Nz(drV("ImpRealCentroA"), Nothing) <> Nz(drV("ImpRealCentroA", DataRowVersion.Original), Nothing) Or
             Nz(drV("ImpFactCentroA"), Nothing) <> Nz(drV("ImpFactCentroA", DataRowVersion.Original), Nothing) Or
             Nz(drV("HorasPrevCentro"), Nothing) <> Nz(drV("HorasPrevCentro", DataRowVersion.Original), Nothing) _
             Then
              vbComprobarImportes = True
            End If
            ' With no amount, hours, link or Manual trigger yet, a moved sequence still
            ' recalculates when ObraCentro returns incremento rows for this IDTrabajo.
            If _
              Not vbComprobarImportes AndAlso
              Nz(drV("Secuencia"), Nothing) <> Nz(drV("Secuencia", DataRowVersion.Original), Nothing) _
              Then
              Dim filtro As New Filter

              filtro.Add(
                New NumberFilterItem("IDTrabajo", drV("IDTrabajo")))

              filtro.Add(
                  New IsNullFilterItem("IDTrabajoIncremento", False))

              filtro.Add(
                  New BooleanFilterItem("TipoIncremento", True))

              ' The lookup uses a new ObraCentro entity, not the rows held in doc.dtCentros.
              Dim dt As DataTable = New ObraCentro().Filter(filtro)

              If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                vbComprobarImportes = True
              End If
            End If

            If Not vbComprobarImportes AndAlso Nz(drV("IDTrabajoIncremento"), Nothing) <> Nz(drV("IDTrabajoIncremento", DataRowVersion.Original), Nothing) Then _
              vbComprobarImportes = True
            If Not vbComprobarImportes AndAlso Nz(drV("Manual"), Nothing) <> Nz(drV("Manual", DataRowVersion.Original), Nothing) Then _
              vbComprobarImportes = True
          End If
        Else
          ' Deleting a centre row always recalculates its task and sets centre renumbering.
          vbComprobarImportes = True
          doc.RecalcularSecuenciaCentros = True
        End If

        If vbComprobarImportes Then
          ' The Original version supplies IDTrabajo for deleted rows, because their current values
          ' cannot be read.
          Dim datos As New GeneralObras.DatosRecalcularImportes(doc, doc.dtCentros.TableName, CType(drV("IDTrabajo", If(drV.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)), Integer))
          ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes) _
          (AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
        End If
      Next
    End If
  End Sub

#End Region

#Region " Métodos implementados en la entidad objetivo Gasto "

  ''' <summary>
  ''' Comprueba si la tabla Gasto del documento de obra ha cambiado.
  ''' </summary>
  ''' <remarks>
  ''' Si se ha modificado lanza el proceso de actualización de valores agregados de la tarea de dicha línea
  ''' </remarks>
  <Task()> Public Shared Sub ComprobarActualizacionesGasto(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
    ' Expense rows carry no sequence, so this method sets no renumbering flag and only decides
    ' whether to recalculate.
    Dim vbComprobarImportes As Boolean
    Dim dtCambios As DataTable = doc.dtGastos.GetChanges()
    If Not dtCambios Is Nothing AndAlso dtCambios.Rows.Count > 0 Then

      For Each drV As DataRow In doc.dtGastos.Select(Nothing, Nothing, DataViewRowState.Deleted Or DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
        vbComprobarImportes = False

        If Not drV.RowState = DataRowState.Deleted Then

          If drV.RowState = DataRowState.Added Then
            ' A new expense triggers only when one of its four amounts is non-zero after null is
            ' read as 0.
            If Nz(drV("ImpPrevGastoA"), 0) <> 0 _
            Or Nz(drV("ImpPrevGastoVentaA"), 0) <> 0 _
            Or Nz(drV("ImpRealGastoA"), 0) <> 0 _
            Or Nz(drV("ImpFactGastoA"), 0) <> 0 _
             Then vbComprobarImportes = True

          ElseIf drV.RowState = DataRowState.Modified Then

            ' For edited expenses, a change in AplicarQ counts alongside the four amounts.
            ' IDTrabajoIncremento and Manual are not compared here.
            If Nz(drV("ImpPrevGastoA"), Nothing) <> Nz(drV("ImpPrevGastoA", DataRowVersion.Original), Nothing) _
            Or Nz(drV("ImpPrevGastoVentaA"), Nothing) <> Nz(drV("ImpPrevGastoVentaA", DataRowVersion.Original), Nothing) _
            Or Nz(drV("ImpRealGastoA"), Nothing) <> Nz(drV("ImpRealGastoA", DataRowVersion.Original), Nothing) _
            Or Nz(drV("ImpFactGastoA"), Nothing) <> Nz(drV("ImpFactGastoA", DataRowVersion.Original), Nothing) _
            Or Nz(drV("AplicarQ"), Nothing) <> Nz(drV("AplicarQ", DataRowVersion.Original), Nothing) _
             Then vbComprobarImportes = True
          End If
        Else
          ' Every deleted expense row triggers a recalculation of the task it belonged to.
          vbComprobarImportes = True
        End If

        If vbComprobarImportes Then

          ' IDTrabajo comes from the Original version for deleted rows and from the current
          ' version otherwise.
          Dim datos As New GeneralObras.DatosRecalcularImportes(doc, doc.dtGastos.TableName, CType(drV("IDTrabajo", If(drV.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)), Integer))
          ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
        End If
      Next
    End If
  End Sub

#End Region

#Region " Métodos implementados en la entidad objetivo Varios "

  ''' <summary>
  ''' Comprueba si la tabla Varios del documento de obra ha cambiado.
  ''' </summary>
  ''' <remarks>
  ''' Si se ha modificado lanza el proceso de actualización de valores agregados de la tarea de dicha línea
  ''' </remarks>
  <Task()> Public Shared Sub ComprobarActualizacionesVarios(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
    Dim vbComprobarImportes As Boolean
    Dim dtCambios As DataTable = doc.dtVarios.GetChanges()
    If Not dtCambios Is Nothing AndAlso dtCambios.Rows.Count > 0 Then

      ' Unlike the other three methods, the state test below has no outer deleted check: Added and
      ' Modified are tested first, and any other selected row, which can only be Deleted, falls to
      ' the Else branch.
      For Each drV As DataRow In doc.dtVarios.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal Or DataViewRowState.Deleted Or DataViewRowState.Added)
        vbComprobarImportes = False

        If drV.RowState = DataRowState.Added Then
          ' A new Varios row triggers only with a non-zero amount, with nulls counting as 0.
          If Nz(drV("ImpPrevVariosA"), 0) <> 0 _
          Or Nz(drV("ImpPrevVariosVentaA"), 0) <> 0 _
          Or Nz(drV("ImpRealVariosA"), 0) <> 0 _
          Or Nz(drV("ImpFactVariosA"), 0) <> 0 _
           Then vbComprobarImportes = True

        ElseIf drV.RowState = DataRowState.Modified Then

          ' An edit to any of the four Varios amounts or to AplicarQ triggers the recalculation.
          If Nz(drV("ImpPrevVariosA"), Nothing) <> Nz(drV("ImpPrevVariosA", DataRowVersion.Original), Nothing) _
          Or Nz(drV("ImpPrevVariosVentaA"), Nothing) <> Nz(drV("ImpPrevVariosVentaA", DataRowVersion.Original), Nothing) _
          Or Nz(drV("ImpRealVariosA"), Nothing) <> Nz(drV("ImpRealVariosA", DataRowVersion.Original), Nothing) _
          Or Nz(drV("ImpFactVariosA"), Nothing) <> Nz(drV("ImpFactVariosA", DataRowVersion.Original), Nothing) _
          Or Nz(drV("AplicarQ"), Nothing) <> Nz(drV("AplicarQ", DataRowVersion.Original), Nothing) _
           Then vbComprobarImportes = True
        Else
          ' Only deleted rows reach this branch, given the states chosen above, so each deletion
          ' recalculates its task.
          vbComprobarImportes = True
        End If

        If vbComprobarImportes Then

          ' The Original version is used for deleted rows because their current values cannot be
          ' read.
          Dim datos As New GeneralObras.DatosRecalcularImportes(doc, doc.dtVarios.TableName, CType(drV("IDTrabajo", If(drV.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)), Integer))
          ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
        End If
      Next
    End If
  End Sub

#End Region

End Class
