' Supplies the event handlers and helpers a wine-cellar operation control uses for labour
' assignment and lot breakdowns, in either Plan or Real mode. The two group buttons fetch workers
' for a group through a background task, append them to the line-level or global labour grid, then
' clear their inputs. The lot helpers use two stock-lot dialogs and two in-memory lot tables:
' mdtLotesVinoMaterial for line materials and mdtLotesMaterial for global materials.
' InitializeLotes must run before AbrirDesgloseLotesVino, because it calls mLotesVino without a
' null check. Option Compare Text makes the string comparisons below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class BdgCtrlOperacion
  Inherits System.Windows.Forms.UserControl

#Region " Controles del formulario "

#End Region

#Region " Variables "

#End Region

#Region "Metodos"
  ''' <summary>
  ''' Runs only when a group code was entered. Plan mode sends group, quantity and factor; Real mode
  ''' also sends the hour code. Any other ClaseOperacion leaves the result Nothing, so nothing is
  ''' added.
  ''' </summary>
  Protected Overridable Sub cmdAsignarOperariosGrupo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdAsignarOperariosGrupo.Click
    If Length(AdvIDGrupo.Text) > 0 Then
      Dim dtOperariosVino As DataTable
      Select Case ClaseOperacion
        Case BdgClaseOperacion.Plan
          dtOperariosVino = ExpertisApp.ExecuteTask(Of BdgOperacionVinoPlanMOD.dataGrupoOperario, DataTable)(AddressOf BdgOperacionVinoPlanMOD.GeneracionOperariosPartesAgrupados, New BdgOperacionVinoPlanMOD.dataGrupoOperario(AdvIDGrupo.Text, CDbl(NtbCantidad.Value), CmbFactor.Value))
        Case BdgClaseOperacion.Real
          dtOperariosVino = ExpertisApp.ExecuteTask(Of BdgVinoMod.dataGrupoOperario, DataTable)(AddressOf BdgVinoMod.GeneracionOperariosPartesAgrupados, New BdgVinoMod.dataGrupoOperario(AdvIDGrupo.Text, AdvIDHora.Text, CDbl(NtbCantidad.Value), CmbFactor.Value))

      End Select

      ' Inputs are cleared only when rows came back, so an empty result leaves the user's entries
      ' in place for another try.
      If dtOperariosVino IsNot Nothing AndAlso dtOperariosVino.Rows.Count > 0 Then
        Dim dtMOD As DataTable = DirectCast(GrdOperacionVinoMOD.DataSource, DataTable)
        For Each drOperario As DataRow In dtOperariosVino.Rows
          Dim MyNewRow As DataRow = dtMOD.NewRow()
          ' Every new labour row carries the current operation number, which ties it to the header
          ' record.
          MyNewRow(FieldNOperacion) = CurrentRow(FieldNOperacion)
          MyNewRow("IDOperario") = drOperario("IDOperario")
          MyNewRow("DescOperario") = drOperario("DescOperario")
          MyNewRow("Tiempo") = drOperario("Tiempo")
          MyNewRow("IDCategoria") = drOperario("IDCategoria")
          Select Case ClaseOperacion
            Case BdgClaseOperacion.Plan
              ' Plan rows link to the selected destination line. Real rows link to the destination
              ' wine and are stamped with today's date plus the hour type and rate returned by the
              ' task.
              MyNewRow("IDLineaOperacionVinoPlan") = GrdOperacionDestino.GetValue("IDLineaOperacionVinoPlan")
            Case BdgClaseOperacion.Real
              MyNewRow("IDVino") = GrdOperacionDestino.GetValue("IDVino")
              MyNewRow("IDHora") = drOperario("IDHora")
              MyNewRow("Fecha") = Today().Date
              MyNewRow("Tasa") = drOperario("Tasa")
          End Select


          ' Rows.Add with an ItemArray creates a new row from a copy of the values, including the
          ' defaults NewRow filled in. MyNewRow itself stays detached.
          dtMOD.Rows.Add(MyNewRow.ItemArray)
        Next
        ' Rebinds the grid to the same table it already held, after the rows were added in place.
        GrdOperacionVinoMOD.DataSource = dtMOD
        AdvIDGrupo.Value = Nothing
        AdvIDGrupo.Text = String.Empty
        AdvIDHora.Value = Nothing
        AdvIDHora.Text = String.Empty
        ' Converting Nothing to the enum yields its zero value, which resets the factor selector.
        CmbFactor.Value = CType(Nothing, enumFactor)
        NtbCantidad.Value = 0

      End If
    End If
  End Sub


  ''' <summary>
  ''' Same flow as the line-level button, but it reads the global inputs and fills the
  ''' operation-level labour grid.
  ''' </summary>
  Protected Overridable Sub cmdAsignarOperariosGrupoGlobal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdAsignarOperariosGrupoGlobal.Click
    If Length(AdvIDGrupoGlobal.Text) > 0 Then
      Dim dtOperarios As DataTable
      Select Case ClaseOperacion
        Case BdgClaseOperacion.Plan
          dtOperarios = ExpertisApp.ExecuteTask(Of BdgOperacionPlanMOD.dataGrupoOperario, DataTable)(AddressOf BdgOperacionPlanMOD.GeneracionOperariosPartesAgrupados, New BdgOperacionPlanMOD.dataGrupoOperario(AdvIDGrupoGlobal.Text, CDbl(NtbCantidadGlobal.Value), CmbFactorGlobal.Value))
        Case BdgClaseOperacion.Real

          dtOperarios = ExpertisApp.ExecuteTask(Of BdgOperacionMOD.dataGrupoOperario, DataTable)(AddressOf BdgOperacionMOD.GeneracionOperariosPartesAgrupados, New BdgOperacionMOD.dataGrupoOperario(AdvIDGrupoGlobal.Text, AdvIDHoraGlobal.Text, CDbl(NtbCantidadGlobal.Value), CmbFactorGlobal.Value))
      End Select

      If dtOperarios IsNot Nothing AndAlso dtOperarios.Rows.Count > 0 Then
        Dim dtMOD As DataTable = DirectCast(GrdOperacionMOD.DataSource, DataTable)
        For Each drOperario As DataRow In dtOperarios.Rows
          Dim MyNewRow As DataRow = dtMOD.NewRow()
          MyNewRow(FieldNOperacion) = CurrentRow(FieldNOperacion)
          MyNewRow("IDOperario") = drOperario("IDOperario")
          MyNewRow("DescOperario") = drOperario("DescOperario")
          MyNewRow("IDCategoria") = drOperario("IDCategoria")
          MyNewRow("Tiempo") = drOperario("Tiempo")
          Select Case ClaseOperacion
            ' Plan rows get no extra fields. Real rows get a fresh IDOperacionMod key, the hour
            ' type, today's date and the rate.
            Case BdgClaseOperacion.Plan
            Case BdgClaseOperacion.Real
              MyNewRow("IDOperacionMod") = Guid.NewGuid()
              MyNewRow("IDHora") = drOperario("IDHora")
              MyNewRow("Fecha") = Today.Date
              MyNewRow("Tasa") = drOperario("Tasa")
          End Select


          dtMOD.Rows.Add(MyNewRow.ItemArray)
        Next
        GrdOperacionMOD.DataSource = dtMOD
        AdvIDGrupoGlobal.Value = Nothing
        AdvIDGrupoGlobal.Text = String.Empty
        AdvIDHoraGlobal.Value = Nothing
        AdvIDHoraGlobal.Text = String.Empty
        CmbFactorGlobal.Value = CType(Nothing, enumFactor)
        NtbCantidadGlobal.Value = 0

      End If
    End If
  End Sub

  ''' <summary>
  ''' True when at least one stored lot row exists for the material line. Plan mode searches the
  ''' plan lot table by IDOperacionPlanMaterial and Real mode by IDOperacionMaterial. Any other mode
  ''' leaves dtLotes Nothing and returns False.
  ''' </summary>
  Protected Overridable Function ExistenLotesOperacionGuardados(ByVal IDOperacionMaterial As Guid) As Boolean
    Dim f As New Filter
    Dim dtLotes As DataTable
    Select Case ClaseOperacion
      Case BdgClaseOperacion.Plan
        f.Add(New GuidFilterItem("IDOperacionPlanMaterial", IDOperacionMaterial))
        dtLotes = New BdgOperacionPlanMaterialLote().Filter(f)
      Case BdgClaseOperacion.Real
        f.Add(New GuidFilterItem("IDOperacionMaterial", IDOperacionMaterial))
        dtLotes = New BdgOperacionMaterialLote().Filter(f)
    End Select

    Return dtLotes IsNot Nothing AndAlso dtLotes.Rows.Count > 0
  End Function

  ''' <summary>
  ''' Line-level counterpart of ExistenLotesOperacionGuardados: Plan mode filters plan wine-material
  ''' lots, Real mode filters wine-material lots by IDVinoMaterial.
  ''' </summary>
  Protected Overridable Function ExistenLotesOperacionVinoGuardados(ByVal IDLineaMaterial As Guid) As Boolean
    Dim f As New Filter
    Dim dtLotes As DataTable
    Select Case ClaseOperacion
      Case BdgClaseOperacion.Plan
        f.Add(New GuidFilterItem("IDOperacionVinoPlanMaterial", IDLineaMaterial))
        dtLotes = New BdgOperacionVinoPlanMaterialLote().Filter(f)
      Case BdgClaseOperacion.Real
        f.Add(New GuidFilterItem("IDVinoMaterial", IDLineaMaterial))
        dtLotes = New BdgVinoMaterialLote().Filter(f)
    End Select

    Return dtLotes IsNot Nothing AndAlso dtLotes.Rows.Count > 0
  End Function


  ''' <summary>
  ''' Builds the two stock-lot dialogs with identical settings: production outflow, CantidadBruto as
  ''' the quantity column, and seal breakdown shown. They differ only in the grid they read:
  ''' mLotesVino serves line materials and mLotes serves global materials.
  ''' </summary>
  Protected Overridable Sub InitializeLotes()
    'Lineas de bodega
    mLotesVino = New LoteStockableUserDialog
    mLotesVino.Text = ExpertisApp.Traslate("OPERACIONES DE BODEGA")
    mLotesVino.ClaseMovimiento = [Shared].ClaseMovimiento.SalidaProduccion
    mLotesVino.DataSource = GrdOperacionVinoMaterial
    mLotesVino.DataSchema.Cantidad = "CantidadBruto"
    mLotesVino.MostrarDesglosePrecintas = True

    'Material
    mLotes = New LoteStockableUserDialog
    mLotes.Text = ExpertisApp.Traslate("OPERACIONES DE BODEGA")
    mLotes.ClaseMovimiento = [Shared].ClaseMovimiento.SalidaProduccion
    mLotes.DataSource = GrdOperacionMaterial
    mLotes.DataSchema.Cantidad = "CantidadBruto"
    mLotes.MostrarDesglosePrecintas = True

  End Sub

  ''' <summary>
  ''' Acts only for a lot-managed article on a selected row. Saved lot rows for the line open the
  ''' editor dialog; otherwise the stock-lot picker opens for a non-zero gross quantity.
  ''' </summary>
  Protected Overridable Sub AbrirDesgloseLotesVino()

    If CBool(Nz(GrdOperacionVinoMaterial.GetValue("GestionStockPorLotes"), False)) Then
      If GrdOperacionVinoMaterial.Row > -1 Then

        ' Gives the line a new Guid key if it has none, so lot rows can be matched to it here and
        ' in the delete handler.
        If Length(GrdOperacionVinoMaterial.GetValue(FieldIDLineaMaterialLineas)) = 0 Then
          GrdOperacionVinoMaterial.SetValue(FieldIDLineaMaterialLineas, Guid.NewGuid())
        End If
        Dim rLotes() As DataRow
        ' rLotes stays Nothing when the lot table is missing or empty, which sends control to the
        ' picker branch.
        If mdtLotesVinoMaterial IsNot Nothing AndAlso mdtLotesVinoMaterial.Rows.Count > 0 Then
          rLotes = mdtLotesVinoMaterial.Select(New GuidFilterItem(FieldIDLineaMaterialLineas, _
                                                                 DirectCast(GrdOperacionVinoMaterial.GetValue(FieldIDLineaMaterialLineas), Guid)).Compose(New AdoFilterComposer))
        End If

        If rLotes IsNot Nothing AndAlso rLotes.Length > 0 Then
          Dim mLote As OperacionVinoMaterialLoteUserDialog

          Select Case ClaseOperacion
            Case BdgClaseOperacion.Plan
              ' Plan-mode lot rows may be deleted from the dialog; Real-mode rows may not.
              mLote = New OperacionVinoMaterialLoteUserDialog(True, New BdgOperacionVinoPlanMaterialLote)
              mLote.CanDelete = True
            Case BdgClaseOperacion.Real
              mLote = New OperacionVinoMaterialLoteUserDialog(True, New BdgVinoMaterialLote)
              mLote.CanDelete = False
          End Select

          mLote.mArticulo = CStr(GrdOperacionVinoMaterial.GetValue("IDArticulo") & String.Empty)
          mLote.mAlmacen = CStr(GrdOperacionVinoMaterial.GetValue("IDAlmacen") & String.Empty)
          mLote.mDocumento = CStr(CurrentRow(FieldNOperacion))
          mLote.mTextoDocumento = ExpertisApp.Traslate("Operación Nº. ")

          ' The dialog edits a detached copy of the matching lot rows, not the rows in
          ' mdtLotesVinoMaterial.
          mLote.Grid.DataSource = rLotes.CopyToDataTable
          ' The delete handler is attached only while the modal dialog is open and is detached
          ' before the dialog is disposed.
          AddHandler mLote.RecordsDeleted, AddressOf UserDialogRecordsDeletedLineas
          mLote.ShowDialog()
          RemoveHandler mLote.RecordsDeleted, AddressOf UserDialogRecordsDeletedLineas
          mLote.Dispose()
        Else
          ' Recomputes the gross quantity first, so the zero check and the join below see the
          ' current value.
          SetCantidadBruto(GrdOperacionVinoMaterial)
          GrdOperacionVinoMaterial.Col = 0
          If Nz(GrdOperacionVinoMaterial.GetValue("CantidadBruto"), 0) <> 0 Then
            If GrdOperacionVinoMaterial.GetValue("Precinta") = True AndAlso mdtLotesVinoMaterial IsNot Nothing Then
              Dim mdtLotes As DataTable = CType(GrdOperacionVinoMaterial.DataSource, DataTable).Copy()
              ' AcceptChanges on the copy drops rows marked deleted, whose values could not be
              ' read in the join.
              mdtLotes.AcceptChanges()

              ' Keeps lot rows whose CantidadBruto differs from the grid's current value for the
              ' same line. For example, a lot saved at 100 against a grid now showing 120 is kept
              ' and preloads the picker; equal values give an empty list and a picker with no
              ' preload.
              Dim ldLote = (From dAgrupLotes In mdtLotesVinoMaterial _
                            Join dMdtLote In mdtLotes _
                            On dAgrupLotes(FieldIDLineaMaterialLineas) Equals dMdtLote(FieldIDLineaMaterialLineas) _
                            Where dAgrupLotes.Field(Of Double)("CantidadBruto") <> dMdtLote.Field(Of Double)("CantidadBruto") _
                            Select dAgrupLotes).ToList

              If ldLote.Count <> 0 Then
                mLotesVino.RefreshData(ldLote.CopyToDataTable)
              Else
                mLotesVino.RefreshData(Nothing)
              End If

            Else
              mLotesVino.RefreshData(Nothing)
            End If

            ' The picker is keyed by the line's Guid string, the same key the delete handler uses
            ' to look up LoteCollection.
            mLotesVino.ShowDialog(New String() {GrdOperacionVinoMaterial.GetValue(FieldIDLineaMaterialLineas).ToString()})

          End If
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Delete event from the global materials dialog; routes to the shared handler in global mode.
  ''' </summary>
  Protected Overridable Sub UserDialogRecordsDeletedGlobal(ByVal sender As Object, ByVal e As EventArgs)
    UserDialogRecordsDeleted(GrdOperacionMaterial, True)
  End Sub

  ''' <summary>
  ''' blnGlobal chooses the key field, the dialog and the in-memory lot table. The stock lot comes
  ''' from the dialog's collection by line key, or is loaded by article and warehouse if absent.
  ''' </summary>
  Protected Overridable Sub UserDialogRecordsDeleted(ByVal g As Grid, ByVal blnGlobal As Boolean)
    Dim mdtLotes As DataTable
    Dim mLote As Lote
    Dim IdLineaMaterial As Guid
    If blnGlobal Then
      IdLineaMaterial = DirectCast(g.GetValue(FieldIDLineaMaterialGlobal), Guid)
    Else
      IdLineaMaterial = DirectCast(g.GetValue(FieldIDLineaMaterialLineas), Guid)
    End If

    Dim sIDArticulo As String = CStr(g.GetValue("IDArticulo"))
    Dim sIDAlmacen As String = CStr(g.GetValue("IDAlmacen"))

    Dim mLoteUserDialog As LoteStockableUserDialog

    'Si ya esta desglosado hacia lote
    If blnGlobal Then
      mLoteUserDialog = mLotes
    Else
      mLoteUserDialog = mLotesVino
    End If

    Dim loteCreado As Boolean
    If mLoteUserDialog IsNot Nothing AndAlso mLoteUserDialog.LoteCollection IsNot Nothing Then
      mLote = mLoteUserDialog.LoteCollection(IdLineaMaterial.ToString())
    End If

    If mLote Is Nothing Then
      loteCreado = False
      If mLoteUserDialog IsNot Nothing Then mLote = mLoteUserDialog.LoadLote(sIDArticulo, sIDAlmacen)
    Else
      loteCreado = True
    End If

    If mLote IsNot Nothing Then mdtLotes = mLote.DataTable

    Dim mdrs As List(Of DataRow)
    If blnGlobal Then
      ' ToList materializes the matches, so deleting rows inside the loop does not disturb the
      ' enumeration.
      mdrs = (From dAgrupLotes In mdtLotesMaterial Where dAgrupLotes(FieldIDLineaMaterialGlobal).Equals(IdLineaMaterial)).ToList

    Else
      mdrs = (From dAgrupLotes In mdtLotesVinoMaterial Where dAgrupLotes(FieldIDLineaMaterialLineas).Equals(IdLineaMaterial)).ToList

    End If

    If mdrs IsNot Nothing AndAlso mdrs.Count > 0 Then
      For Each dr As DataRow In mdrs
        'Si el Lote existe, actualizamos la cantidad a 0
        If mdtLotes IsNot Nothing AndAlso mdtLotes.Rows.Count > 0 Then
          ' A stock lot row is zeroed only when exactly one row matches both lot and location,
          ' compared case-insensitively. Zero or several matches leave stock untouched, but the
          ' breakdown row is still deleted.
          If Length(dr("Lote")) > 0 AndAlso Length(dr("Ubicacion")) > 0 Then
            Dim drLote As List(Of DataRow) = (From dLote In mdtLotes Where dLote.Field(Of String)("Lote") = dr("Lote") AndAlso dLote.Field(Of String)("Ubicacion") = dr("Ubicacion") Select dLote).ToList
            If drLote IsNot Nothing AndAlso drLote.Count = 1 Then
              drLote(0)("Cantidad") = 0
            End If
          End If
        End If

        ' Delete marks a loaded row as deleted and removes a newly added row outright.
        dr.Delete()
      Next dr
    End If

    ' Lot and location are cleared on the grid row even when no breakdown rows were found.
    g.Value("Lote") = DBNull.Value
    g.Value("Ubicacion") = DBNull.Value
  End Sub


  ''' <summary>
  ''' Delete event from the line-level lot dialog; routes to the shared handler in line mode.
  ''' </summary>
  Protected Overridable Sub UserDialogRecordsDeletedLineas(ByVal sender As Object, ByVal e As EventArgs)
    UserDialogRecordsDeleted(GrdOperacionVinoMaterial, False)
  End Sub

#End Region


End Class
