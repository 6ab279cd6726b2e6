' Manages actions attached to components of a configurable product structure, stored in
' tbCfgEstructuraAccion, and copies them down a structure tree. A save assigns a generated key and
' then renumbers sibling actions through General.Ordenar, where siblings share IDEstrComp and
' IDComponente. A delete runs the common delete and mark-as-deleted tasks before the same
' renumbering. Field rules clear Valor when TipoAccion or TipoValor changes, and they check Valor
' against the action and value type, including that a referenced formula exists.
' ImportarAccionesArticuloConfigurable walks a structure's components recursively, one level
' deeper per step, while ImportarAccionesArticulo replaces a node's actions with copies of the
' component's level-1 actions.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Public Class CfgEstructuraAccion
  Inherits BusinessHelper

  Private Const cnEntidad As String = "tbCfgEstructuraAccion"

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

  Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
    MyBase.RegisterDeleteTasks(deleteProcess)

    deleteProcess.AddTask(Of DataRow)(AddressOf Business.General.Comunes.DeleteEntityRow)
    deleteProcess.AddTask(Of DataRow)(AddressOf Business.General.Comunes.MarcarComoEliminado)
    ' ReOrdenar runs after the row has been deleted and marked. Its filter excludes the row's own
    ' ID, so only the remaining siblings go to General.Ordenar.
    deleteProcess.AddTask(Of DataRow)(AddressOf ReOrdenar)
  End Sub

  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
    MyBase.RegisterUpdateTasks(updateProcess)

    updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    ' Key assignment must come before ReOrdenar, which reads IDEstructuraAccion to leave the row
    ' out of its own sibling set.
    updateProcess.AddTask(Of DataRow)(AddressOf ReOrdenar)
  End Sub

  <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
    If data.RowState = DataRowState.Added Then
      If Length(data("IDEstructuraAccion")) = 0 Then data("IDEstructuraAccion") = AdminData.GetAutoNumeric
    End If
  End Sub

  ''' <summary>
  ''' Loads the other actions that share the row's IDEstrComp and IDComponente, highest Secuencia
  ''' first. General.Ordenar then rearranges them relative to dr, and the result is saved only when
  ''' Ordenar returns a table. Nothing happens for a null row or when there are no siblings.
  ''' </summary>
  <Task()> Public Shared Sub ReOrdenar(ByVal dr As DataRow, ByVal services As ServiceProvider)
    If IsNothing(dr) = False Then
      Dim fi As New Filter
      fi.Add(New NumberFilterItem("IDEstructuraAccion", FilterOperator.NotEqual, dr("IDEstructuraAccion")))
      fi.Add(New NumberFilterItem("IDEstrComp", dr("IDEstrComp")))
      fi.Add(New StringFilterItem("IDComponente", dr("IDComponente")))
      Dim c As New CfgEstructuraAccion
      Dim dt As DataTable = c.Filter(fi, "Secuencia DESC")
      If IsNothing(dt) = False AndAlso dt.Rows.Count > 0 Then
        dt = General.Ordenar(dr, dt)
        If IsNothing(dt) = False Then c.Update(dt)
      End If
    End If
  End Sub

  Public Overrides Function GetBusinessRules() As BusinessRules

    Dim rules As New BusinessRules()

    rules.Add("TipoAccion", AddressOf CambioTipoAccion)
    rules.Add("ObjetoCaracteristica", AddressOf CambioObjetoCaracteristica)
    rules.Add("Valor", AddressOf CambioValor)
    rules.Add("TipoValor", AddressOf CambioTipoValor)
    rules.Add("Secuencia", AddressOf CambioSecuencia)

    Return rules
  End Function

  <Task()> Public Shared Sub CambioTipoAccion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    ' Any non-empty TipoAccion makes the previous Valor invalid, so Valor is cleared. Clearing
    ' TipoAccion keeps Valor.
    data.Current(data.ColumnName) = data.Value
    If Length(data.Current(data.ColumnName)) > 0 Then
      data.Current("Valor") = DBNull.Value
    End If
  End Sub

  <Task()> Public Shared Sub CambioObjetoCaracteristica(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    data.Current(data.ColumnName) = data.Value
    If Length(data.Current(data.ColumnName)) > 0 Then
    End If
  End Sub

  <Task()> Public Shared Sub CambioValor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    data.Current(data.ColumnName) = data.Value
    If Length(data.Current(data.ColumnName)) > 0 Then
      ' Only a non-empty Valor is validated, and clearing Valor is always accepted.
      ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioValorTipoValor, data, services)
    End If
  End Sub

  <Task()> Public Shared Sub CambioTipoValor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    data.Current(data.ColumnName) = data.Value

    If Length(data.Current(data.ColumnName)) > 0 Then
      'Se BORRA el Valor si se introduce un Tipo Valor
      data.Current("Valor") = DBNull.Value
      'Debe permitir introducir Valor
      ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioValorTipoValor, data, services)
    End If
  End Sub

  <Task()> Public Shared Sub CambioValorTipoValor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    ' CambioValor and CambioTipoValor both call this with the same data, so data.ColumnName is
    ' whichever column triggered the rule. For an Asignar action with a Dato value type, the
    ' edited value must be numeric. For a Formula value type with a non-empty Valor, the edited
    ' value must match an IDFormula in CfgMaestroFormula.
    If data.Current("TipoAccion") = enumTipoAccion.tpAccionAsignar AndAlso _
       data.Current("TipoValor") = enumTipoValorAccion.tvAccionDato AndAlso _
       Not IsNumeric(data.Current(data.ColumnName)) Then
      ApplicationService.GenerateError("El Valor ha de ser numérico.")
    End If

    'Comprobar que realmente existe la Fórmula por introducirle algo y que no se quede ajena
    If data.Current("TipoValor") = enumTipoValorAccion.tvAccionFormula AndAlso _
       Length(data.Current("Valor")) > 0 Then
      Dim ft As New Filter
      ft.Add(New StringFilterItem("IDFormula", data.Current(data.ColumnName)))
      Dim dtt As DataTable = New CfgMaestroFormula().Filter(ft, , )
      If IsNothing(dtt) OrElse dtt.Rows.Count = 0 Then ApplicationService.GenerateError("La Fórmula no existe.")
    End If
  End Sub

  <Task()> Public Shared Sub CambioSecuencia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

    data.Current(data.ColumnName) = data.Value
    ' An empty Secuencia is allowed, and only an explicit zero is rejected. For example, 3 passes
    ' and 0 raises the error.
    If Length(data.Current("Secuencia")) > 0 AndAlso data.Current("Secuencia") = 0 Then
      ApplicationService.GenerateError("La Secuencia no puede tomar valor cero.")
    End If
  End Sub

  ''' <summary>
  ''' Holds one node of the import walk: the top-level parent article, the article at this node, the
  ''' structure, the structure component link and the depth. Tasks pass it to one another.
  ''' </summary>
  <Serializable()> Public Class DataImportacionAcciones
    Public IDArticuloPadre As String
    Public IDArticulo As String
    Public IDEstructura As String
    Public IDEstrComp As Integer
    Public Nivel As Integer
    Public Sub New(ByVal IDArticuloPadre As String, ByVal IDArticulo As String, ByVal IDEstructura As String, ByVal IDEstrComp As Integer, ByVal Nivel As Integer)
      Me.IDArticuloPadre = IDArticuloPadre
      Me.IDArticulo = IDArticulo
      Me.IDEstructura = IDEstructura
      Me.IDEstrComp = IDEstrComp
      Me.Nivel = Nivel
    End Sub
  End Class

  <Task()> Public Shared Sub ImportarAccionesArticuloConfigurable(ByVal data As DataImportacionAcciones, ByVal services As ServiceProvider)

    Dim cache As EntityInfoCache(Of ArticuloInfo)
    ' The article cache comes from the shared ServiceProvider and tells configurable components
    ' apart from plain ones.
    cache = services.GetService(Of EntityInfoCache(Of ArticuloInfo))

    Dim ddArticulo As New CfgEstructuraAccion.DataImportacionAcciones(data.IDArticuloPadre, data.IDArticulo, data.IDEstructura, data.IDEstrComp, data.Nivel)
    ' The article's own actions are imported at the given level before any of its components.
    ProcessServer.ExecuteTask(Of DataImportacionAcciones)(AddressOf ImportarAccionesArticulo, ddArticulo, services)

    'Sacar todos los componentes de cada Estructura
    Dim dt As DataTable, dr As DataRow
    Dim fi As New Filter
    fi.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
    fi.Add(New StringFilterItem("IDEstructura", data.IDEstructura))
    dt = New Estructura().Filter(fi)

    Dim oArt As ArticuloInfo
    For Each dr In dt.Rows
      ' Each component sits one level below its parent. A call with Nivel 1 gives its components
      ' Nivel 2, and when recursing, their components get Nivel 3.
      Dim Nivel As Integer = data.Nivel + 1
      ddArticulo = New CfgEstructuraAccion.DataImportacionAcciones(data.IDArticuloPadre, dr("IDComponente"), data.IDEstructura, dr("IDEstrComp"), Nivel)
      oArt = cache.GetEntity(dr("IDComponente"))

      ' A configurable component recurses into its own components under the same IDEstructura and
      ' IDArticuloPadre. Any other component only gets its actions copied.
      If oArt.Configurable Then
        ProcessServer.ExecuteTask(Of DataImportacionAcciones)(AddressOf ImportarAccionesArticuloConfigurable, ddArticulo, services)
      Else
        ProcessServer.ExecuteTask(Of DataImportacionAcciones)(AddressOf ImportarAccionesArticulo, ddArticulo, services)
      End If
    Next

  End Sub

  <Task()> Public Shared Sub ImportarAccionesArticulo(ByVal data As DataImportacionAcciones, ByVal services As ServiceProvider)

    Dim bhC As New CfgEstructuraAccion
    Dim dtOrigen, dtDestino As DataTable, drOrigen, drDestino As DataRow
    Dim fiD As New Filter
    fiD.Add(New StringFilterItem("IDEstructura", data.IDEstructura))
    fiD.Add(New NumberFilterItem("IDEstrComp", data.IDEstrComp))
    fiD.Add(New NumberFilterItem("Nivel", data.Nivel))
    fiD.Add(New StringFilterItem("IDPadre", data.IDArticuloPadre))
    ' Existing actions at this node, matched on structure, component link, level and top parent,
    ' are deleted first. Re-running the import therefore replaces those actions rather than adding
    ' them again.
    dtDestino = bhC.Filter(fiD)
    If dtDestino.Rows.Count > 0 Then
      bhC.Delete(dtDestino)
    End If
    'Busca la Caracteristica principal de la relación
    Dim fiO As New Filter
    fiO.Add(New StringFilterItem("IDComponente", data.IDArticulo))
    fiO.Add(New NumberFilterItem("IDEstrComp", data.IDEstrComp))
    ' The source is the component's own level-1 actions for this component link.
    fiO.Add(New NumberFilterItem("Nivel", 1))
    dtOrigen = bhC.Filter(fiO)
    'Inserta las Caracteristicas subordinadas
    dtDestino = dtOrigen.Clone
    For Each drOrigen In dtOrigen.Rows
      drDestino = dtDestino.NewRow
      drDestino.ItemArray = drOrigen.ItemArray
      ' A new key is needed here because ItemArray copied the source row's key.
      drDestino("IDEstructuraAccion") = AdminData.GetAutoNumeric
      drDestino("IDEstructura") = data.IDEstructura
      drDestino("IDEstrComp") = data.IDEstrComp
      drDestino("Nivel") = data.Nivel
      ' The copy is re-homed to the target node: structure, component link, level and top parent
      ' replace the source values.
      drDestino("IDPadre") = data.IDArticuloPadre
      dtDestino.Rows.Add(drDestino)
    Next
    bhC.Update(dtDestino)
  End Sub

End Class
