' Adds drag-and-drop and context-menu grid actions to the operation control. A non-empty string
' dropped on the source or destination grid is packed into a DataDepositoAGrid with the operation
' class, operation type, date, both grids and the control, then handed to
' EnviarDeposito_GraficoAGrid.DepositoAGrid. LoadGridActions attaches menu entries to each grid,
' and each entry reads the grid's current row to open a maintenance form, a traceability query or
' a change dialog. The destination change actions need the parent form to be synchronized, run
' ModificarOperacionVinoDestino as a task, and then raise RefrescarFormulario with the operation
' number. Option Compare Text makes every = and <> string comparison below case-insensitive.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Bodega.BdgOperacionVino
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

#End Region



Partial Public Class BdgCtrlOperacion
  Inherits System.Windows.Forms.UserControl


#Region "Eventos"

#End Region


#Region "Drag Drop"

  ''' <summary>
  ''' One handler serves both grids. The sender's Name decides whether the dropped item is added as
  ''' origin or destination, and nothing happens unless the payload is a string with a length
  ''' greater than zero.
  ''' </summary>
  Public Overridable Sub GrdOperacionOrigenDestino_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GrdOperacionOrigen.DragDrop, GrdOperacionDestino.DragDrop
    If Length(e.Data.GetData(GetType(System.String))) > 0 Then
      ' -1 means the sender matched neither grid, and the check further down then skips the drop.
      Dim pstrTipoEnvio As enumTipoEnvio = -1
      ' The grids are matched by Name, not by reference, so a different grid with the same name
      ' would also be taken as the source grid.
      If DirectCast(sender, Grid).Name = GrdOperacionOrigen.Name Then
        pstrTipoEnvio = enumTipoEnvio.Origen
      ElseIf DirectCast(sender, Grid).Name = GrdOperacionDestino.Name Then
        pstrTipoEnvio = enumTipoEnvio.Destino
      End If
      If pstrTipoEnvio <> -1 Then
        Dim str As String = CStr(e.Data.GetData(GetType(System.String)))
        Dim oArgsColumn As New System.ComponentModel.CancelEventArgs
        If Not oArgsColumn Is Nothing AndAlso Not oArgsColumn.Cancel Then
          ' An empty date becomes Date.MinValue. Concatenating with String.Empty turns a null
          ' operation type into "" instead of Nothing.
          Dim oDataDepositoAGrid As New DataDepositoAGrid(Me.ClaseOperacion, str, Me.AdvIDTipoOperacion.Value & String.Empty, CDate(Nz(ClbFecha.Value, Date.MinValue)), pstrTipoEnvio, Me.GrdOperacionOrigen, Me.GrdOperacionDestino, Me)
          EnviarDeposito_GraficoAGrid.DepositoAGrid(oDataDepositoAGrid)
        End If
      End If
    End If
  End Sub
  Protected Overridable Sub GrdOperacionOrigenDestino_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GrdOperacionOrigen.DragEnter, GrdOperacionDestino.DragEnter
    ' Any data is accepted with a Move effect when it enters the grid, and the DragDrop handler
    ' filters it out afterwards.
    e.Effect = DragDropEffects.Move
  End Sub

#End Region

#Region "Context Menu"

  ''' <summary>
  ''' The two modify actions are added only for BdgClaseOperacion.MaterialAMaterial, and they come
  ''' before the separator, so they head the destination menu. Every other entry is added for every
  ''' operation class.
  ''' </summary>
  Protected Overridable Sub LoadGridActions()
    GrdOperacionOrigen.Actions.Add("Abrir Artículo", AddressOf Me.AccionAbrirArticuloOrigen, ExpertisApp.GetIcon("xArticulos.ico"))
    GrdOperacionOrigen.Actions.Add("Abrir Deposito", AddressOf Me.AccionAbrirDepositoOrigen)
    GrdOperacionOrigen.Actions.Add("Abrir Trazabilidad", AddressOf Me.AccionAbrirTrazabilidadOrigen)

    Select Case ClaseOperacion
      Case BdgClaseOperacion.MaterialAMaterial
        GrdOperacionDestino.Actions.Add(cnACC_GRD_MODIFICAR_DEPOSITO, AddressOf Me.AccionModificarDeposito, ExpertisApp.GetIcon("xConfigFormula.ico"))
        GrdOperacionDestino.Actions.Add(cnACC_GRD_MODIFICAR_ART_LOTE, AddressOf Me.AccionModificarArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
    End Select
    GrdOperacionDestino.AddSeparator()
    GrdOperacionDestino.Actions.Add("Abrir Trazabilidad", AddressOf Me.AccionAbrirTrazabilidadDestino)
    GrdOperacionDestino.Actions.Add("Abrir Depósito", AddressOf Me.AccionAbrirDepositoDestino)
    GrdOperacionDestino.Actions.Add("Abrir Artículo", AddressOf Me.AccionAbrirArticuloDestino, ExpertisApp.GetIcon("xArticulos.ico"))
    GrdOperacionDestino.Actions.Add("Abrir Orden de Fabricación", AddressOf Me.AccionVerOrdenFabricacionDeDestino)

    ' Materiales Destino
    GrdOperacionVinoMaterial.Actions.Add("Abrir Artículo", AddressOf Me.AccionAbrirArticuloMaterial)
    GrdOperacionVinoMaterial.Actions.Add("Abrir Trazabilidad", AddressOf Me.AccionAbrirTrazabilidadMateriales)
    GrdOperacionVinoMaterial.Actions.Add(cnACC_GRID_ABRIR_CONSULTA_PRECINTAS, AddressOf Me.AccionAbrirConsultaPrecintas)
    ' Materiales Global
    GrdOperacionMaterial.Actions.Add("Abrir Artículo", AddressOf Me.AccionAbrirArticuloGlobalMaterial, ExpertisApp.GetIcon("xArticulos.ico"))
    GrdOperacionMaterial.Actions.Add("Abrir Trazabilidad", AddressOf Me.AccionAbrirTrazabilidadGlobalMateriales)
    GrdOperacionMaterial.Actions.Add(cnACC_GRID_ABRIR_CONSULTA_PRECINTAS, AddressOf Me.AccionAbrirConsultaGlobalPrecintas)

    ' Centro Destino
    GrdOperacionVinoCentro.Actions.Add("Abrir Centro", AddressOf Me.AccionAbrirCentro)
    ' Centro Global
    GrdOperacionCentro.Actions.Add("Abrir Centro", AddressOf Me.AccionAbrirCentroGlobal)

    GrdOperacionVinoMOD.Actions.Add("Abrir Operario", AddressOf Me.AccionAbrirMOD)

    GrdOperacionMOD.Actions.Add("Abrir Operario", AddressOf Me.AccionAbrirMODGlobal)

    GrdOperacionVinoVarios.Actions.Add("Abrir Varios", AddressOf Me.AccionAbrirVarios)

    GrdOperacionVarios.Actions.Add("Abrir Varios", AddressOf Me.AccionAbrirVariosGlobal)
  End Sub

#Region "Articulo"

  Protected Overridable Sub AbrirArticulo(ByVal articulo As String)
    ' Any open instance of the article maintenance form is closed first, then the form is opened
    ' again with a filter on IDArticulo, so the filter passed here is the one that applies.
    Const MANT_ARTICULOS As String = "MARTICULO"

    If ExpertisApp.IsFormOpen(MANT_ARTICULOS) Then
      ExpertisApp.CloseForm(MANT_ARTICULOS)
    End If
    ExpertisApp.OpenForm(MANT_ARTICULOS, New StringFilterItem("IDArticulo", articulo))
  End Sub

  Protected Overridable Sub AccionAbrirArticuloGlobalMaterial()
    ' Length returns 0 when the current row has no article, and in that case the action does
    ' nothing. The same guard is used by the other open-article, deposit and centre actions.
    If Length(GrdOperacionMaterial.GetValue("IDArticulo")) > 0 Then
      Me.AbrirArticulo(GrdOperacionMaterial.GetValue("IDArticulo"))
    End If
  End Sub
  Protected Overridable Sub AccionAbrirArticuloMaterial()
    If Length(GrdOperacionVinoMaterial.GetValue("IDArticulo")) > 0 Then
      Me.AbrirArticulo(GrdOperacionVinoMaterial.GetValue("IDArticulo"))
    End If
  End Sub
  Protected Overridable Sub AccionAbrirArticuloOrigen()
    If Length(Me.GrdOperacionOrigen.GetValue("IDArticulo")) > 0 Then
      Me.AbrirArticulo(Me.GrdOperacionOrigen.GetValue("IDArticulo"))
    End If
  End Sub
  Protected Overridable Sub AccionAbrirArticuloDestino()
    If Length(Me.GrdOperacionDestino.GetValue("IDArticulo")) > 0 Then
      Me.AbrirArticulo(Me.GrdOperacionDestino.GetValue("IDArticulo"))
    End If
  End Sub

#End Region

#Region "Deposito"

  Protected Overridable Sub AbrirDeposito(ByVal IDDeposito As String)
    ' Follows the same close-then-reopen pattern as AbrirArticulo, filtering on IDDeposito.
    Const MANT_DEPOSITO As String = "MNTODEPT"

    If ExpertisApp.IsFormOpen(MANT_DEPOSITO) Then
      ExpertisApp.CloseForm(MANT_DEPOSITO)
    End If
    ExpertisApp.OpenForm(MANT_DEPOSITO, New StringFilterItem("IDDeposito", IDDeposito))
  End Sub
  Protected Overridable Sub AccionAbrirDepositoOrigen()
    If Length(Me.GrdOperacionOrigen.GetValue("IDDeposito")) > 0 Then
      Me.AbrirDeposito(Me.GrdOperacionOrigen.GetValue("IDDeposito"))
    End If
  End Sub
  Protected Overridable Sub AccionAbrirDepositoDestino()
    If Length(Me.GrdOperacionDestino.GetValue("IDDeposito")) > 0 Then
      Me.AbrirDeposito(Me.GrdOperacionDestino.GetValue("IDDeposito"))
    End If
  End Sub

#End Region

#Region "Trazabilidad"

  ''' <summary>
  ''' Builds the parameters for General.AbrirConsultaTrazabilidad. Producto=True marks the row as a
  ''' product, and the materials actions pass Componente=True instead.
  ''' </summary>
  Protected Overridable Sub AccionAbrirTrazabilidadOrigen()
    Dim hstData As New Hashtable
    hstData.Add("IDArticulo", Me.GrdOperacionOrigen.GetValue("IDArticulo"))
    hstData.Add("Lote", Me.GrdOperacionOrigen.GetValue("Lote"))
    hstData.Add("Producto", True)
    ' IDVinos is added only when IDVino is not Nothing, not DBNull and not Guid.Empty. It is
    ' wrapped in a one-element array, so the query receives a list of wines.
    If Me.GrdOperacionOrigen.GetValue("IDVino") IsNot Nothing AndAlso Not IsDBNull(Me.GrdOperacionOrigen.GetValue("IDVino")) AndAlso Not Me.GrdOperacionOrigen.GetValue("IDVino").Equals(Guid.Empty) Then
      hstData.Add("IDVinos", New Guid() {CType(Me.GrdOperacionOrigen.GetValue("IDVino"), Guid)})
    End If
    Call General.AbrirConsultaTrazabilidad(hstData)
  End Sub

  Protected Overridable Sub AccionAbrirTrazabilidadDestino()
    Dim hstData As New Hashtable
    hstData.Add("IDArticulo", Me.GrdOperacionDestino.GetValue("IDArticulo"))
    hstData.Add("Lote", Me.GrdOperacionDestino.GetValue("Lote"))
    hstData.Add("Producto", True)
    If Me.GrdOperacionDestino.GetValue("IDVino") IsNot Nothing AndAlso Not IsDBNull(Me.GrdOperacionDestino.GetValue("IDVino")) AndAlso Not Me.GrdOperacionDestino.GetValue("IDVino").Equals(Guid.Empty) Then
      hstData.Add("IDVinos", New Guid() {CType(Me.GrdOperacionDestino.GetValue("IDVino"), Guid)})
    End If
    Call General.AbrirConsultaTrazabilidad(hstData)
  End Sub

  ''' <summary>
  ''' Material rows send only the article and the Componente flag, with no lot or wine.
  ''' </summary>
  Protected Overridable Sub AccionAbrirTrazabilidadMateriales()
    Dim hstData As New Hashtable
    hstData.Add("IDArticulo", Me.GrdOperacionVinoMaterial.GetValue("IDArticulo"))
    hstData.Add("Componente", True)
    Call General.AbrirConsultaTrazabilidad(hstData)
  End Sub
  Protected Overridable Sub AccionAbrirTrazabilidadGlobalMateriales()
    Dim hstData As New Hashtable
    hstData.Add("IDArticulo", Me.GrdOperacionMaterial.GetValue("IDArticulo"))
    hstData.Add("Componente", True)
    Call General.AbrirConsultaTrazabilidad(hstData)
  End Sub
#End Region

#Region "Cambios de articulo/lote y Deposito"

  ''' <summary>
  ''' Changes the deposit of the destination row. It needs saved changes (ValidaModificarDestino), a
  ''' non-empty IDDeposito, and an IDVino that is neither DBNull nor Guid.Empty.
  ''' </summary>
  Protected Overridable Sub AccionModificarDeposito()
    If ValidaModificarDestino() Then
      If Length(Me.GrdOperacionDestino.Value(FieldIDDeposito)) > 0 AndAlso _
         (Not IsDBNull(Me.GrdOperacionDestino.Value(FieldIDVino))) AndAlso _
          Not Me.GrdOperacionDestino.Value(FieldIDVino).Equals(Guid.Empty) Then

        Dim frmCambioDeposito As New frmCambioDeposito
        ' The dialog starts with the current deposit, and its choice is used only if the user
        ' confirms with OK.
        If frmCambioDeposito.AbrirCambioDeposito(Me.GrdOperacionDestino.Value(FieldIDDeposito)) = DialogResult.OK Then
          ' The update runs only for a non-empty deposit that differs from the current one.
          ' Because Option Compare Text is in force, a deposit that differs only in letter case
          ' counts as unchanged.
          If Length(frmCambioDeposito.AdvNuevoDeposito.Value) > 0 AndAlso frmCambioDeposito.AdvNuevoDeposito.Value <> Me.GrdOperacionDestino.Value(FieldIDDeposito) Then

            Me.Cursor = Cursors.WaitCursor
            Dim data As DataModificarOperacionVinoDestino
            Try
              ' This constructor takes three arguments (wine, operation number, new deposit). The
              ' article/lot change uses a five-argument form.
              data = New DataModificarOperacionVinoDestino(Me.GrdOperacionDestino.Value(FieldIDVino), CType(Me.CurrentRow(FieldNOperacion), String), frmCambioDeposito.AdvNuevoDeposito.Value)
              ExpertisApp.ExecuteTask(Of DataModificarOperacionVinoDestino)(AddressOf ModificarOperacionVinoDestino, data)
            Catch ex As Exception
              Me.Cursor = Cursors.Default
              ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
              Exit Sub
            End Try
            ' The refresh follows a successful task so the form reloads the record by its
            ' operation number before the confirmation appears.
            Me.RefrescarRegistro()
            Me.Cursor = Cursors.Default
            ExpertisApp.GenerateMessage("Modificación realizada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
          End If
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' Returns True only when a parent form is set and its RecordsState is Synchronized. Otherwise
  ''' the user is told to save first and False is returned, which stops both change actions.
  ''' </summary>
  Protected Overridable Function ValidaModificarDestino() As Boolean
    If Not mFormularioPadre Is Nothing AndAlso mFormularioPadre.RecordsState = RecordsState.Synchronized Then
      Return True
    Else
      ExpertisApp.GenerateMessage("No se puede ejecutar la acción, debe guardar los cambios previamente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Return False
    End If
  End Function
  Protected Overridable Sub RefrescarRegistro()
    ' Concatenating with String.Empty sends "" rather than Nothing when NOperacion is null.
    RaiseEvent RefrescarFormulario(CurrentRow(FieldNOperacion) & String.Empty)
  End Sub

  ''' <summary>
  ''' Changes the article and lot of the destination row. The dialog gets the current movement type
  ''' and the row's UsarBarricaComoLote flag so it can adapt its inputs.
  ''' </summary>
  Protected Overridable Sub AccionModificarArticulo()
    If ValidaModificarDestino() Then
      If Length(Me.GrdOperacionDestino.Value(FieldIDDeposito)) > 0 _
          AndAlso Length(Me.GrdOperacionDestino.Value(FieldIDVino).ToString()) > 0 Then
        Dim frmCambioArtLote As New frmCambioArticulo
        frmCambioArtLote.TipoMovimiento = Me.CurrentRow("TipoMovimiento")
        frmCambioArtLote.UsarBarricaComoLote = CType(Me.GrdOperacionDestino.Value("UsarBarricaComoLote"), Boolean)
        If frmCambioArtLote.AbrirCambioArticulo(Me.GrdOperacionDestino.Value(FieldIDDeposito), Me.GrdOperacionDestino.Value(FieldIDArticulo), Me.GrdOperacionDestino.Value(FieldLote)) = DialogResult.OK Then
          Dim vArticulo As String = CStr(frmCambioArtLote.AdvNuevoArticulo.Value)
          ' For DesplazamientoVino the new article is taken from the combo box instead of the
          ' search field.
          If frmCambioArtLote.TipoMovimiento = Business.Bodega.TipoMovimiento.DesplazamientoVino Then
            vArticulo = CStr(frmCambioArtLote.cbxNuevoArticulo.Value)
          End If
          Dim vLote As String = frmCambioArtLote.txtNuevoLote.Text
          Dim vBarrica As String = frmCambioArtLote.AdvIDBarrica.Value & String.Empty
          ' The change runs only if the article or the lot differs, and a new barrel alone does
          ' not trigger it. For example, with the same article and lot "l1" against "L1", the text
          ' comparison finds them equal and nothing is sent.
          If String.Concat(vArticulo, String.Empty) <> Me.GrdOperacionDestino.Value(FieldIDArticulo) OrElse String.Concat(vLote, String.Empty) <> Me.GrdOperacionDestino.Value(FieldLote) & String.Empty Then
            Me.Cursor = Cursors.WaitCursor
            Dim data As DataModificarOperacionVinoDestino
            Try
              ' The barrel value is sent together with the article and lot, and it is "" when
              ' AdvIDBarrica is empty.
              data = New DataModificarOperacionVinoDestino(Me.GrdOperacionDestino.Value(FieldIDVino), CType(Me.CurrentRow(FieldNOperacion), String), vArticulo, vLote, vBarrica)
              ExpertisApp.ExecuteTask(Of DataModificarOperacionVinoDestino)(AddressOf ModificarOperacionVinoDestino, data)
            Catch ex As Exception
              Me.Cursor = Cursors.Default
              ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
              Exit Sub
            End Try
            Me.RefrescarRegistro()
            Me.Cursor = Cursors.Default
            ExpertisApp.GenerateMessage("Modificación realizada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
          End If
        End If
      End If
    End If
  End Sub

#End Region

#Region "Centro"

  Protected Overridable Sub AbrirCentro(ByVal IDCentro As String)
    ' Unlike the other openers, this one filters with FilterItem rather than StringFilterItem.
    Const MANT_CENTRO As String = "MC"

    If ExpertisApp.IsFormOpen(MANT_CENTRO) Then
      ExpertisApp.CloseForm(MANT_CENTRO)
    End If
    ExpertisApp.OpenForm(MANT_CENTRO, New FilterItem("IDCentro", IDCentro))
  End Sub

  Protected Overridable Sub AccionAbrirCentro()
    If Length(Me.GrdOperacionVinoCentro.GetValue("IDCentro")) > 0 Then
      AbrirCentro(Me.GrdOperacionVinoCentro.GetValue("IDCentro"))
    End If
  End Sub

  Protected Overridable Sub AccionAbrirCentroGlobal()
    If Length(Me.GrdOperacionCentro.GetValue("IDCentro")) > 0 Then
      AbrirCentro(Me.GrdOperacionCentro.GetValue("IDCentro"))
    End If
  End Sub

#End Region

#Region "MOD"

  Protected Overridable Sub AbrirMOD(ByVal IDOperario As String)
    ' Opens the operator maintenance form for IDOperario after closing any open instance.
    Const MANT_MOD As String = "MNTOOPER"

    If ExpertisApp.IsFormOpen(MANT_MOD) Then
      ExpertisApp.CloseForm(MANT_MOD)
    End If
    ExpertisApp.OpenForm(MANT_MOD, New StringFilterItem("IDOperario", IDOperario))
  End Sub

#End Region


#End Region

End Class
