' Maintains the rows of tbObraRepresentante, each linking a representative to an obra, either
' globally or narrowed to an article or to a tipo/familia/subfamilia. New rows get an autonumeric
' key. When a classification field changes, the rules fill its description, clear or infer the
' related fields, write the new value into the current row and then call TipoComision to recompute
' the "Tipo" column from whichever fields are now filled. Validation requires an obra and a
' representative and rejects a second row with the same obra, representative and classification.
' Option Compare Text makes the string comparisons in this file case-insensitive, including the
' key comparison in ValidarFamilia.
Option Compare Text

Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Patterns
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class ObraRepresentante
  Inherits BusinessHelper

#Region "Construtor"

  ''' <summary>
  ''' Entity name handed to the base helper in the constructor.
  ''' </summary>
  Private Const cnEntidad As String = "tbObraRepresentante"

  Public Sub New()

    MyBase.New(cnEntidad)

  End Sub

#End Region

#Region " Acciones al añadir nuevos datos "

  Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
    MyBase.RegisterAddnewTasks(addnewProcess)
    ' Runs after the base add-new tasks, so every new row gets its key before any validation.
    addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
  End Sub

  <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
    ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
  End Sub

  <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
    ' The key is assigned when the row is created, which lets ValidarFamilia tell the row apart
    ' from stored rows.
    data("IDObraRepresentante") = AdminData.GetAutoNumeric
  End Sub

#End Region

#Region " Acciones al modificar algún campo "

  ''' <summary>
  ''' Maps each column to its change handler. Comision only checks its value; the four
  ''' classification handlers also recompute "Tipo".
  ''' </summary>
  Public Overrides Function GetBusinessRules() As BusinessRules
    Dim oBrl As New BusinessRules
    oBrl.Add("IDRepresentante", AddressOf CambioRepresentante)
    oBrl.Add("Comision", AddressOf CambioComision)
    oBrl.Add("IDArticulo", AddressOf CambioArticulo)
    oBrl.Add("IDTipo", AddressOf CambioTipo)
    oBrl.Add("IDFamilia", AddressOf CambioFamilia)
    oBrl.Add("IDSubFamilia", AddressOf CambioSubFamilia)
    Return oBrl

  End Function

  <Task()> Public Shared Sub CambioRepresentante(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

    ' An empty value clears the description instead of looking up a representative.
    If Length(data.Value) > 0 Then

      Dim oRow As DataRow
      Dim oRepresentante As New Negocio.Representante
      oRow = oRepresentante.GetItemRow(data.Value)
      data.Current("DescRepresentante") = oRow("DescRepresentante")

    Else
      data.Current("DescRepresentante") = DBNull.Value
    End If

  End Sub

  <Task()> Public Shared Sub CambioComision(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

    ' An empty commission is accepted; only a non-empty, non-numeric value raises an error.
    If Length(data.Value) > 0 AndAlso Not IsNumeric(data.Value) Then
      ApplicationService.GenerateError("Campo no numérico.")
    End If

  End Sub

  <Task()> Public Shared Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    ' Choosing an article clears tipo, familia and subfamilia so that the row is keyed by the
    ' article alone. Clearing the article leaves those fields as they were.
    If Length(data.Value) > 0 Then
      Dim oArticulo As ArticuloInfo
      oArticulo = services.GetService(Of EntityInfoCache(Of ArticuloInfo)).GetEntity(data.Value)
      data.Current("DescArticulo") = oArticulo.DescArticulo
      data.Current("IDTipo") = DBNull.Value
      data.Current("DescTipo") = DBNull.Value
      data.Current("IDFamilia") = DBNull.Value
      data.Current("DescFamilia") = DBNull.Value
      data.Current("IDSubFamilia") = DBNull.Value
      data.Current("DescSubFamilia") = DBNull.Value

    End If
    ' TipoComision reads the classification from data.Current, so the new value has to be written
    ' there before the call, or "Tipo" would be computed from the old value.
    data.Current(data.ColumnName) = data.Value
    ProcessServer.ExecuteTask(Of BusinessData)(AddressOf TipoComision, data.Current, services)
  End Sub

  <Task()> Public Shared Sub CambioTipo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

    Dim oDatos As DataTable

    If Length(data.Value) > 0 Then

      Dim oTipoArticulo As New TipoArticulo
      oDatos = oTipoArticulo.SelOnPrimaryKey(data.Value)
      ' An unknown tipo raises an error, so nothing below changes the row.
      If IsNothing(oDatos) OrElse oDatos.Rows.Count = 0 Then
        ApplicationService.GenerateError("El Tipo no existe.")
      Else
        data.Current("DescTipo") = oDatos.Rows(0)("DescTipo")
        ' A tipo and an article are not kept together, so the article is dropped.
        data.Current("IDArticulo") = DBNull.Value
        data.Current("DescArticulo") = DBNull.Value
        ' A family that is already set is kept only if it exists under the new tipo. For example,
        ' family F1 under T1 with the tipo changed to T2 finds no row for IDTipo=T2 and
        ' IDFamilia=F1, so family and subfamily are cleared.
        If Length(data.Current("IDFamilia")) > 0 Then
          Dim ofilter As New Filter
          ofilter.Add(New StringFilterItem("IDTipo", data.Value))
          ofilter.Add(New StringFilterItem("IDFamilia", data.Current("IDFamilia")))
          oDatos = New Familia().Filter(ofilter)
          If oDatos Is Nothing OrElse oDatos.Rows.Count = 0 Then
            data.Current("IDFamilia") = DBNull.Value
            data.Current("DescFamilia") = DBNull.Value
            data.Current("IDSubFamilia") = DBNull.Value
            data.Current("DescSubFamilia") = DBNull.Value
          End If
        End If
      End If

    Else

      data.Current("DescTipo") = DBNull.Value

    End If

    data.Current(data.ColumnName) = data.Value

    ProcessServer.ExecuteTask(Of BusinessData)(AddressOf TipoComision, data.Current, services)

  End Sub

  <Task()> Public Shared Sub CambioFamilia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

    Dim oDatos As DataTable
    If Length(data.Value) > 0 Then
      Dim oFilter As New Filter
      oFilter.Add(New StringFilterItem("IDFamilia", data.Value))
      ' Without a tipo, the filter matches the family code under every tipo that has it.
      If Length(data.Current("IDTipo")) > 0 Then
        oFilter.Add(New StringFilterItem("IDTipo", data.Current("IDTipo")))
      End If

      oDatos = New Familia().Filter(oFilter)

      If oDatos Is Nothing OrElse oDatos.Rows.Count = 0 Then
        ApplicationService.GenerateError("La Familia no existe.")
      Else

        ' The tipo is inferred only from a single match. If F1 exists under T1 and T2 and no tipo
        ' is set, two rows come back, the tipo stays empty and the description comes from the
        ' first row.
        If oDatos.Rows.Count = 1 Then
          data.Current("IDTipo") = oDatos.Rows(0)("IDTipo")
        End If

        data.Current("DescFamilia") = oDatos.Rows(0)("DescFamilia")

        If Length(data.Current("IDSubFamilia")) > 0 Then
          ' Adds the subfamily to the same filter, so the existing subfamily must belong to this
          ' family (and tipo, if one is set) or it is cleared.
          oFilter.Add(New StringFilterItem("IDSubFamilia", data.Current("IDSubFamilia")))
          oDatos = New Subfamilia().Filter(oFilter)
          If oDatos Is Nothing OrElse oDatos.Rows.Count = 0 Then
            data.Current("IDSubFamilia") = DBNull.Value
            data.Current("DescSubFamilia") = DBNull.Value
          End If
        End If

      End If

    Else

      data.Current("DescFamilia") = DBNull.Value

    End If

    data.Current(data.ColumnName) = data.Value
    ProcessServer.ExecuteTask(Of BusinessData)(AddressOf TipoComision, data.Current, services)

  End Sub

  <Task()> Public Shared Sub CambioSubFamilia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

    Dim oDatos As DataTable

    If Length(data.Value) > 0 Then
      Dim oFilter As New Filter
      oFilter.Add(New StringFilterItem("IDSubFamilia", data.Value))

      ' Family and tipo narrow the lookup only when they are already filled.
      If Length(data.Current("IDFamilia")) > 0 Then
        oFilter.Add(New StringFilterItem("IDFamilia", data.Current("IDFamilia")))
      End If

      If Length(data.Current("IDTipo")) > 0 Then
        oFilter.Add(New StringFilterItem("IDTipo", data.Current("IDTipo")))
      End If

      oDatos = New Subfamilia().Filter(oFilter)

      If oDatos Is Nothing OrElse oDatos.Rows.Count = 0 Then
        ApplicationService.GenerateError("La Subfamilia no existe.")
      Else

        ' A single match fills in both tipo and familia. With several matches they stay as they
        ' are, and only the description is taken, from the first row.
        If oDatos.Rows.Count = 1 Then
          data.Current("IDTipo") = oDatos.Rows(0)("IDTipo")
          data.Current("IDFamilia") = oDatos.Rows(0)("IDFamilia")
        End If
        data.Current("DescSubFamilia") = oDatos.Rows(0)("DescSubfamilia")

      End If

    Else

      data.Current("DescSubFamilia") = DBNull.Value

    End If

    data.Current(data.ColumnName) = data.Value
    ProcessServer.ExecuteTask(Of BusinessData)(AddressOf TipoComision, data.Current, services)

  End Sub

  ''' <summary>
  ''' The branches are tested in order. All four empty gives Global; any article gives
  ''' ArticuloTodos; tipo and familia without subfamily give Familia; all three give Subfamilia;
  ''' otherwise a tipo gives Tipo. For example, IDTipo=T1, IDFamilia=F1 and an empty subfamily give
  ''' Familia. A combination such as a familia without a tipo matches no branch and leaves "Tipo"
  ''' unchanged.
  ''' </summary>
  <Task()> Public Shared Sub TipoComision(ByVal current As BusinessData, ByVal services As ServiceProvider)

    If Length(current("IDTipo")) = 0 And Length(current("IDFamilia")) = 0 And Length(current("IDArticulo")) = 0 And Length(current("IDSubFamilia")) = 0 Then
      current("Tipo") = enumOrepComision.Global
    ElseIf Length(current("IDArticulo")) > 0 Then
      current("Tipo") = enumOrepComision.ArticuloTodos
    ElseIf Length(current("IDTipo")) > 0 And Length(current("IDFamilia")) > 0 And Length(current("IDSubFamilia")) = 0 Then
      current("Tipo") = enumOrepComision.Familia

    ElseIf Length(current("IDSubFamilia")) > 0 And Length(current("IDTipo")) > 0 And Length(current("IDFamilia")) > 0 Then
      current("Tipo") = enumOrepComision.Subfamilia
    ElseIf Length(current("IDTipo")) > 0 Then
      current("Tipo") = enumOrepComision.Tipo
    End If

  End Sub

#End Region


#Region " Acciones al validar "

  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
    MyBase.RegisterValidateTasks(validateProcess)
    ' Required fields are checked before the duplicate search in ValidarFamilia.
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarObra)
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarRepresentante)
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarFamilia)
  End Sub

  <Task()> Public Shared Sub ValidarObra(ByVal data As DataRow, ByVal services As ServiceProvider)
    If Length(data("IDObra")) = 0 Then
      ApplicationService.GenerateError("El Alquiler es un dato obligatorio.")
    End If
  End Sub

  <Task()> Public Shared Sub ValidarRepresentante(ByVal data As DataRow, ByVal services As ServiceProvider)
    If Length(data("IDRepresentante")) = 0 Then
      ApplicationService.GenerateError("El Representante es un dato obligatorio.")
    End If
  End Sub

  <Task()> Public Shared Sub ValidarFamilia(ByVal data As DataRow, ByVal services As ServiceProvider)

    ' Each classification field is matched either on its value or on IS NULL, so an empty field
    ' matches only rows where that field is empty too, not any value.
    Dim oFilter As New Filter
    oFilter.Add(New NumberFilterItem("IDObra", data("IDObra")))
    oFilter.Add(New StringFilterItem("IDRepresentante", data("IDRepresentante")))
    If Length(data("IDArticulo")) > 0 Then
      oFilter.Add(New StringFilterItem("IDArticulo", data("IDArticulo")))
    Else
      oFilter.Add(New IsNullFilterItem("IDArticulo"))
    End If
    If Length(data("IDTipo")) > 0 Then
      oFilter.Add(New StringFilterItem("IDTipo", data("IDTipo")))
    Else
      oFilter.Add(New IsNullFilterItem("IDTipo"))
    End If
    If Length(data("IDFamilia")) > 0 Then
      oFilter.Add(New StringFilterItem("IDFamilia", data("IDFamilia")))
    Else
      oFilter.Add(New IsNullFilterItem("IDFamilia"))
    End If
    If Length(data("IDSubfamilia")) > 0 Then
      oFilter.Add(New StringFilterItem("IDSubfamilia", data("IDSubfamilia")))
    Else
      oFilter.Add(New IsNullFilterItem("IDSubfamilia"))
    End If

    Dim dt As DataTable = New ObraRepresentante().Filter(oFilter)
    ' A single match carrying this row's own key is the row itself being saved again. Any other
    ' match, or more than one match, is a duplicate.
    If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 AndAlso (dt.Rows.Count > 1 OrElse dt.Rows(0)("IDObraRepresentante").ToString() <> data("IDObraRepresentante").ToString()) Then
      Dim stra As String = "La combinación de Tipo, Familia y SubFamilia ya existe para el Representante '{0}'."
      ' The {0} placeholder is filled with the representative id.
      ApplicationService.GenerateError(stra, data("IDRepresentante"))
    End If
  End Sub

#End Region

End Class
