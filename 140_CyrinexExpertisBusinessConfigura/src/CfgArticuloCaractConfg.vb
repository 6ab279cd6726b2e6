' Maintains an article's characteristic configuration: for each characteristic it holds minimum
' and maximum values, a default value, an application order and whether the characteristic is
' significant for the article. Deleting a row cascades, marks it deleted and reorders the
' article's other characteristics. Updating a row reorders, saves, marks it updated and, for new
' discrete-valued characteristics, regenerates the article's discrete value rows. Per-column
' business rules validate edits, and ImportarCaracteristicas copies a family configuration's
' characteristics onto an article. Option Compare Text makes the string comparisons below,
' including the LINQ ID match, case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports System.Linq
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CfgArticuloCaractConfg
  Inherits Engine.BE.BusinessHelper

  ''' <summary>
  ''' Table name handed to the base helper, which uses it for every Filter, Update and Delete this
  ''' class issues.
  ''' </summary>
  Private Const cnEntidad As String = "tbCfgArticuloCaractConfg"

#Region " Constructores "
  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

  ''' <summary>
  ''' Order matters: dependent rows are removed by the cascade first, then the row is marked
  ''' deleted, and only then are the remaining characteristics of the same article reordered.
  ''' </summary>
  Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
    MyBase.RegisterDeleteTasks(deleteProcess)
    deleteProcess.AddTask(Of DataRow)(AddressOf EliminarRegistro)
    deleteProcess.AddTask(Of DataRow)(AddressOf Cyrinex.Expertis.Business.General.Comunes.MarcarComoEliminado)
    deleteProcess.AddTask(Of DataRow)(AddressOf ReOrdenar)
  End Sub

  <Task()> Public Shared Sub EliminarRegistro(ByVal data As DataRow, ByVal services As ServiceProvider)
    DeleteRowCascade(data, services)
  End Sub

  ''' <summary>
  ''' ReOrdenar runs before the row is saved, and GetValoresDiscretos runs last, acting only if the
  ''' row's RowState is still Added at that point.
  ''' </summary>
  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
    MyBase.RegisterUpdateTasks(updateProcess)
    updateProcess.AddTask(Of DataRow)(AddressOf ReOrdenar)
    updateProcess.AddTask(Of DataRow)(AddressOf Cyrinex.Expertis.Business.General.Comunes.UpdateEntityRow)
    updateProcess.AddTask(Of DataRow)(AddressOf Cyrinex.Expertis.Business.General.Comunes.MarcarComoActualizado)
    updateProcess.AddTask(Of DataRow)(AddressOf GetValoresDiscretos)
  End Sub

  ''' <summary>
  ''' Reads the characteristic's master row by IDCaracteristica, and only a TipoValor equal to
  ''' enumValorDiscreto triggers generation of the per-article discrete values.
  ''' </summary>
  <Task()> Public Shared Sub GetValoresDiscretos(ByVal data As DataRow, ByVal services As ServiceProvider)
    If data.RowState = DataRowState.Added Then
      Dim orowCaracteristica As DataRow
      Dim ocar As Caracteristica = New Caracteristica
      orowCaracteristica = ocar.GetItemRow(New Object() {data("IDCaracteristica")})
      If orowCaracteristica("TipoValor") = enumTipoValor.enumValorDiscreto Then
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf GeneraCaracteristicasDiscretas, data, services)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Rebuilds the discrete values for one article and characteristic pair. The existing rows for
  ''' the pair are deleted first, and then one row is written per value defined for the
  ''' characteristic. For example, a characteristic with three values yields three rows. If it has
  ''' no values, the old rows are still removed and nothing is added.
  ''' </summary>
  <Task()> Public Shared Sub GeneraCaracteristicasDiscretas(ByVal dr As DataRow, ByVal services As ServiceProvider)

    If dr.RowState = DataRowState.Added Then
      Dim ofilterArticuloCarac As New Filter
      ofilterArticuloCarac.Add(New StringFilterItem("IDArticulo", dr("IDArticulo")))
      ofilterArticuloCarac.Add(New StringFilterItem("IDCaracteristica", dr("IDCaracteristica")))
      Dim obeArticuloCarac As New CfgArticuloCaractDiscreta
      Dim odt As DataTable = obeArticuloCarac.Filter(ofilterArticuloCarac)
      If Not IsNothing(odt) AndAlso odt.Rows.Count > 0 Then
        obeArticuloCarac.Delete(odt)
      End If
      ' The same filter is reused, so it is cleared to leave IDCaracteristica as the only
      ' condition when reading the characteristic's values.
      ofilterArticuloCarac.Clear()
      ofilterArticuloCarac.Add(New StringFilterItem("IDCaracteristica", dr("IDCaracteristica")))
      Dim obeCaractValor As New CaracteristicaValor
      Dim otdValorCarac As DataTable = obeCaractValor.Filter(ofilterArticuloCarac)
      If Not IsNothing(otdValorCarac) AndAlso otdValorCarac.Rows.Count > 0 Then
        ' AddNew supplies an empty table with the entity's schema, and all the new rows are saved
        ' together by the single Update below.
        Dim odts As DataTable = obeArticuloCarac.AddNew
        For Each dtr As DataRow In otdValorCarac.Rows
          Dim odtr As DataRow = odts.NewRow
          odtr("IDArticulo") = dr("IDArticulo")
          odtr("IDCaracteristica") = dr("IDCaracteristica")
          odtr("IDValor") = dtr("IDValor")
          odts.Rows.Add(odtr)
        Next
        obeArticuloCarac.Update(odts)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Reads the article's other characteristics, highest OrdenAplicacion first, and passes them with
  ''' the current row to General.Ordenar. The table it returns is saved; a Nothing result or an
  ''' empty read saves nothing.
  ''' </summary>
  <Task()> Public Shared Sub ReOrdenar(ByVal dr As DataRow, ByVal services As ServiceProvider)
    If Not IsNothing(dr) Then
      Dim oFilter As New Filter
      ' The row's own characteristic is excluded so it is not counted twice against its own order
      ' value.
      oFilter.Add(New StringFilterItem("IDCaracteristica", FilterOperator.NotEqual, dr("IDCaracteristica")))
      oFilter.Add(New StringFilterItem("IDArticulo", dr("IDArticulo")))
      Dim odt As DataTable = New CfgArticuloCaractConfg().Filter(oFilter, "OrdenAplicacion DESC")

      If Not IsNothing(odt) AndAlso odt.Rows.Count > 0 Then
        odt = General.Ordenar(dr, odt)
        If Not IsNothing(odt) Then
          UpdateTable(odt)
        End If
      End If
    End If
  End Sub

#End Region
#Region "Reglas de Negocio"
  ''' <summary>
  ''' ValorMin and ValorMax share one handler, which receives the changed column's name through
  ''' ColumnName.
  ''' </summary>
  Public Overrides Function GetBusinessRules() As BusinessRules
    Dim oBrl As New BusinessRules

    oBrl.Add("IDCaracteristica", AddressOf CambioIDCaracteristica)
    oBrl.Add("ValorPredeterminado", AddressOf CambioValorPredeterminado)
    oBrl.Add("ValorMin", AddressOf CambioValorMinMax)
    oBrl.Add("ValorMax", AddressOf CambioValorMinMax)
    oBrl.Add("OrdenAplicacion", AddressOf CambioOrdenAplicacion)

    Return oBrl
  End Function

  ''' <summary>
  ''' Every handler writes the incoming value into Current first, so the checks that follow see the
  ''' new value. Obligatoria is set only when the current record actually has that column.
  ''' </summary>
  <Task()> Public Shared Sub CambioIDCaracteristica(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    data.Current(data.ColumnName) = data.Value
    If Length(data.Current("IDCaracteristica")) > 0 AndAlso data.Current.ContainsKey("Obligatoria") Then
      data.Current("Obligatoria") = True
    End If
  End Sub

  <Task()> Public Shared Sub CambioValorPredeterminado(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    data.Current(data.ColumnName) = data.Value
    If Length(data.Current("ValorPredeterminado")) > 0 Then
      General.ValidaValorPredeterminado(data.Current, data.Context)
    End If
  End Sub

  ''' <summary>
  ''' An empty value skips every check; a non-numeric value raises an error before the range
  ''' validation in General.ValidaValores is reached.
  ''' </summary>
  <Task()> Public Shared Sub CambioValorMinMax(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    data.Current(data.ColumnName) = data.Value
    If Length(data.Current(data.ColumnName)) > 0 Then
      If Not IsNumeric(data.Current(data.ColumnName)) Then
        ApplicationService.GenerateError("Campo no numérico.")
      End If
      General.ValidaValores(data.ColumnName, data.Current, Nothing)
    End If
  End Sub

  <Task()> Public Shared Sub CambioOrdenAplicacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    data.Current(data.ColumnName) = data.Value
    ' Nz maps a null to 0, so clearing the field is rejected just like entering zero.
    If Nz(data.Current("OrdenAplicacion"), 0) = 0 Then
      ApplicationService.GenerateError("Orden Aplicación no puede tomar valor cero.")
    End If
  End Sub
#End Region

#Region "Importar caracteristicas familia"

  ''' <summary>
  ''' Parameter object for ImportarCaracteristicas; Sobreescribir chooses between replacing the
  ''' article's characteristics and only adding the missing ones.
  ''' </summary>
  <Serializable()> _
  Public Class DataImportarCaracteristicas
    Public IDFamiliaConfig As String
    Public IDArticuloConfig As String
    Public Sobreescribir As Boolean

    Public Sub New(ByVal IDFamiliaConfig As String, ByVal IDArticuloConfig As String, ByVal Sobreescribir As Boolean)
      Me.IDFamiliaConfig = IDFamiliaConfig
      Me.IDArticuloConfig = IDArticuloConfig
      Me.Sobreescribir = Sobreescribir
    End Sub
  End Class


  ''' <summary>
  ''' Does nothing when IDFamiliaConfig is empty. With Sobreescribir, all of the article's rows are
  ''' deleted and one new row is added per family characteristic. Without it, existing rows are kept
  ''' and only characteristics the article lacks are added. The deletions and additions are saved
  ''' together by the final Update.
  ''' </summary>
  <Task()> Public Shared Sub ImportarCaracteristicas(ByVal data As DataImportarCaracteristicas, ByVal services As ServiceProvider)
    If Length(data.IDFamiliaConfig) > 0 Then
      Dim oArticuloCaracteristicas As New CfgArticuloCaractConfg
      Dim oFilterArticulo As New Filter
      oFilterArticulo.Add(New StringFilterItem("IDArticulo", data.IDArticuloConfig))
      Dim dtArticuloCarac As DataTable = oArticuloCaracteristicas.Filter(oFilterArticulo)
      If data.Sobreescribir AndAlso Not IsNothing(dtArticuloCarac) AndAlso dtArticuloCarac.Rows.Count > 0 Then
        oArticuloCaracteristicas.Delete(dtArticuloCarac)
      End If
      oFilterArticulo.Clear()
      oFilterArticulo.Add(New StringFilterItem("IDFamiliaConfiguracion", data.IDFamiliaConfig))
      Dim obeCfgFamiliaCaract As New CfgFamiliaCaractConfig
      Dim dtFamiliaCaract As DataTable = obeCfgFamiliaCaract.Filter(oFilterArticulo)
      For Each dr As DataRow In dtFamiliaCaract.Rows
        Dim bSommit As Boolean
        Dim odr As DataRow
        If Not data.Sobreescribir Then
          ' Deleted rows are skipped because their fields cannot be read; the ID match is
          ' late-bound under Option Strict Off and case-insensitive under Option Compare Text.
          Dim rows As List(Of DataRow) = (From p In dtArticuloCarac Where p.RowState <> DataRowState.Deleted AndAlso p("IDArticulo") = data.IDArticuloConfig AndAlso p("IDCaracteristica") = dr("IDCaracteristica") Select p).ToList
          If Not rows Is Nothing AndAlso rows.Count > 0 Then
            ' A matching existing row is left as it is, so none of its values are overwritten from
            ' the family.
            odr = rows(0)
          Else
            odr = dtArticuloCarac.NewRow
            odr("IDArticulo") = data.IDArticuloConfig
            odr("IDCaracteristica") = dr("IDCaracteristica")
            odr("ValorMin") = dr("ValorMin")
            odr("ValorMAX") = dr("ValorMAX")
            odr("ValorPredeterminado") = dr("ValorPredeterminado")
            odr("OrdenAplicacion") = dr("OrdenAplicacion")
            odr("SignificativaArticulo") = dr("SignificativaArticulo")
            bSommit = True
          End If
        Else
          odr = dtArticuloCarac.NewRow
          odr("IDArticulo") = data.IDArticuloConfig
          odr("IDCaracteristica") = dr("IDCaracteristica")
          odr("ValorMin") = dr("ValorMin")
          odr("ValorMAX") = dr("ValorMAX")
          odr("ValorPredeterminado") = dr("ValorPredeterminado")
          odr("OrdenAplicacion") = dr("OrdenAplicacion")
          odr("SignificativaArticulo") = dr("SignificativaArticulo")
        End If
        ' Only newly built rows are added; in non-overwrite mode a found row needs no add.
        If data.Sobreescribir OrElse bSommit Then
          dtArticuloCarac.Rows.Add(odr)
          ' The reset is needed because a Visual Basic local declared inside a loop without an
          ' initializer keeps its value from the previous iteration.
          bSommit = False
        End If
      Next
      ' A single save applies the deletions from the overwrite branch and every added row.
      oArticuloCaracteristicas.Update(dtArticuloCarac)

    End If
  End Sub
#End Region

End Class
