' Lets one declaration form serve several declaration models, chosen by the program alias. The
' alias fixes which model classification the main search shows. The previous-declaration lookup
' only offers earlier declarations of the same model. The 5.5X, 5.4.8 and INFOVI grids each get
' common enum lists and row actions that read a key from the focused row and pass it to shared
' opener or Excel-export methods. The 5.5X and 5.4.8 grids also reload defaults whenever they gain
' focus and block cell edits on read-only rows. Option Compare Text makes string comparisons
' ignore case, including the Select Case tests on the program alias and on column keys.
Option Compare Text

Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Engine.DatosGenericos
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class BdgMntoDeclaracion
  Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto


#Region "Declaraciones de variables"

#End Region

#Region "Gestor de Datos"

#Region "Propiedades relativas a Modelo 5.5X"

  '' Base - Grids y Tabs en Tarjeta    

#End Region

#Region "Propiedades relativas a Modelo 5.4.8"

  '' Base - Grids y Tabs en Tarjeta  

#End Region


#Region "Propiedades relativas a Modelo INFOVI"

  '' Base - Grids y Tabs en Tarjeta  

#End Region

#Region "Eventos"

  ''' <summary>
  ''' Limits the previous-declaration lookup to declarations with the same IDModelo and a lower
  ''' IDDeclaracion. For example, for declaration 120 of a given model, only that model's
  ''' declarations numbered below 120 are offered.
  ''' </summary>
  Protected Overridable Sub AdvIDDeclaracionAnterior_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDDeclaracionAnterior.SetPredefinedFilter

    If Length(CurrentRow("IDModelo")) > 0 Then
      e.Filter.Add("IDModelo", CurrentRow("IDModelo"))
      e.Filter.Add("IDDeclaracion", FilterOperator.LessThan, CurrentRow("IDDeclaracion"))
    Else
      ' With no model on the current row there is nothing valid to compare against, so a no-rows
      ' filter item is added to the lookup instead of leaving it unfiltered.
      e.Filter.Add(New Cyrinex.Expertis.Engine.NoRowsFilterItem)
    End If

  End Sub

  ''' <summary>
  ''' Calls BloquearInformacion each time the state combo passes validation, so any locking it does
  ''' follows the newly chosen state.
  ''' </summary>
  Protected Overridable Sub cboEstado_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEstado.Validated
    BloquearInformacion()
  End Sub

  ''' <summary>
  ''' Maps the program alias to one model classification, so each program entry point searches only
  ''' its own kind of declaration. An alias that matches none of the eight cases adds no filter, and
  ''' every classification is then shown.
  ''' </summary>
  Protected Overridable Sub BdgMntoDeclaracion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter


    Select Case Me.ProgramInfo.Alias

      Case General.cnALIAS_MODELO_55X
        e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.ModeloRegistroActividades)

      Case General.cnALIAS_MODELO_548
        e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.ModeloReceptosDestiladores)

      Case General.cnALIAS_MODELO_INFOVI
        e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.ModeloInfovi)

      Case General.cnALIAS_MODELO_ENTRADAS_SALIDAS
        e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.EntradasSalidas)

      Case General.cnALIAS_MODELO_REG_EMBOTELLADO
        e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.RegistroEmbotellado)

      Case General.cnALIAS_MODELO_PROC_ELABORACION
        e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.ProcesosElaboracion)

      Case General.cnALIAS_MODELO_MOV_PRODUCTOS
        e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.MovimientoProductosTratados)

      Case General.cnALIAS_MODELO_PRACT_ENOLOGICAS
        e.Filter.Add("IDClasificacionModelo", enumBdgClasificacionModelo.PracticasEnologicas)

    End Select
  End Sub

#End Region

#End Region

#Region "Modelo 5.5X"

#Region "Captura de datos"

  ''' <summary>
  ''' Fills the 5.5X grid's value lists through the helper shared by all model grids.
  ''' </summary>
  Protected Overridable Sub LoadEnums55X()
    LoadEnumsComunes(Me.GridModelo55X)
  End Sub

  ''' <summary>
  ''' Registers eight document-opening actions on the detail grid, then a separator that sets them
  ''' apart from the Excel export. The totals grid only gets the export action, because its rows
  ''' point to no single document.
  ''' </summary>
  Protected Overridable Sub LoadGridActions55X()
    Me.GridModelo55X.Actions.Add(cnABRIR_DAA, AddressOf AccionAbrirDAA55X, ExpertisApp.GetIcon("book_blue.ico"))
    Me.GridModelo55X.Actions.Add(cnABRIR_ALBARAN, AddressOf AccionAbrirAlbaran55X, ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
    Me.GridModelo55X.Actions.Add(cnABRIR_ENTRADA_VINO, AddressOf AccionAbrirEntradaVino55X, ExpertisApp.GetIcon("data_previous.ico"))
    Me.GridModelo55X.Actions.Add(cnABRIR_ENTRADA_UVA, AddressOf AccionAbrirEntradaUva55X, ExpertisApp.GetIcon("shoppingbasket.ico"))
    Me.GridModelo55X.Actions.Add(cnABRIR_OPERACION, AddressOf AccionAbrirOperacion55X, ExpertisApp.GetIcon("data_replace.ico"))
    Me.GridModelo55X.Actions.Add(cnABRIR_ALBARAN_COMPRA, AddressOf AccionAbrirAlbaranCompra55X, ExpertisApp.GetIcon("xAlbaranCompra.ico"))
    Me.GridModelo55X.Actions.Add(cnABRIR_MOVIMIENTO, AddressOf AccionAbrirMovimiento55X, ExpertisApp.GetIcon("xMovimStock.ico"))
    Me.GridModelo55X.Actions.Add(cnABRIR_ARTICULO, AddressOf AccionAbrirArticulo55X, ExpertisApp.GetIcon("xArticulos.ico"))
    Me.GridModelo55X.AddSeparator()
    Me.GridModelo55X.Actions.Add(cnABRIR_EXPORTAR_EXCEL, AddressOf AccionExportarModelo55X, ExpertisApp.GetIcon("export1.ico"))
    Me.GridModelo55XTotales.Actions.Add(cnABRIR_EXPORTAR_EXCEL, AddressOf AccionExportarTotalesModelo55X, ExpertisApp.GetIcon("export1.ico"))
  End Sub

  ''' <summary>
  ''' Concatenating String.Empty turns a missing article cell (Nothing) into an empty string before
  ''' it reaches the shared opener.
  ''' </summary>
  Protected Overridable Sub AccionAbrirArticulo55X()
    AccionAbrirArticulo(CType(Me.GridModelo55X.GetValue("IDArticulo") & String.Empty, String))
  End Sub

  ''' <summary>
  ''' The cell is cast straight to Guid, so this action expects IDDocumentoGuid to hold a Guid on
  ''' the focused row.
  ''' </summary>
  Protected Overridable Sub AccionAbrirDAA55X()
    AccionAbrirDAA(CType(Me.GridModelo55X.GetValue("IDDocumentoGuid"), Guid))
  End Sub

  Protected Overridable Sub AccionAbrirAlbaran55X()
    AccionAbrirAlbaran(CType(Me.GridModelo55X.GetValue("IDDocumentoInt"), Integer))
  End Sub

  ''' <summary>
  ''' The same NDocumento column is read as an Integer for wine entries but as a String for grape
  ''' entries and operations. The value a row holds therefore depends on which document kind it
  ''' records.
  ''' </summary>
  Protected Overridable Sub AccionAbrirEntradaVino55X()
    AccionAbrirEntradaVino(CType(Me.GridModelo55X.GetValue("NDocumento"), Integer))
  End Sub

  Protected Overridable Sub AccionAbrirEntradaUva55X()
    AccionAbrirEntradaUva(CType(Me.GridModelo55X.GetValue("NDocumento"), String))
  End Sub

  Protected Overridable Sub AccionAbrirOperacion55X()
    AccionAbrirOperacion(CType(Me.GridModelo55X.GetValue("NDocumento"), String))
  End Sub

  ''' <summary>
  ''' Purchase delivery notes and stock movements are opened through the integer document key, as
  ''' are sales delivery notes.
  ''' </summary>
  Protected Overridable Sub AccionAbrirAlbaranCompra55X()
    AccionAbrirAlbaranCompra(CType(Me.GridModelo55X.GetValue("IDDocumentoInt"), Integer))
  End Sub

  Protected Overridable Sub AccionAbrirMovimiento55X()
    AccionAbrirMovimiento(CType(Me.GridModelo55X.GetValue("IDDocumentoInt"), Integer))
  End Sub

  ''' <summary>
  ''' Export of the detail grid and of the totals grid both go through the shared
  ''' AccionExportarExcel, differing only in which grid they pass.
  ''' </summary>
  Protected Overridable Sub AccionExportarModelo55X()
    AccionExportarExcel(Me.GridModelo55X)
  End Sub

  Protected Overridable Sub AccionExportarTotalesModelo55X()
    AccionExportarExcel(Me.GridModelo55XTotales)
  End Sub

  ''' <summary>
  ''' Visibility of the row actions is decided by the helper shared with the other model grids.
  ''' </summary>
  Protected Overridable Sub VisibilidadAccionesGridModelo55X()
    VisibilidadAccionesGridComunes(Me.GridModelo55X)
  End Sub

  ''' <summary>
  ''' Defaults are reapplied every time the grid gets focus, so rows added after a model switch or
  ''' reload still start with the right values.
  ''' </summary>
  Protected Overridable Sub gridModelo55X_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridModelo55X.GotFocus
    LoadDefaultValues55X()
  End Sub

  ''' <summary>
  ''' The common model defaults are applied first. Grado and Cantidad are then set to 0, so these
  ''' two columns start at zero whatever the common step assigned.
  ''' </summary>
  Protected Overridable Sub LoadDefaultValues55X()
    LoadDefaultValuesModelo(Me.GridModelo55X)

    Me.GridModelo55X.Columns("Grado").DefaultValue = 0
    Me.GridModelo55X.Columns("Cantidad").DefaultValue = 0
  End Sub

#Region "Escritura de datos"

  ''' <summary>
  ''' Decides per column whether a cell may be edited and which editor it uses. Every case blocks
  ''' the edit only when a current row exists and its SoloLectura flag is True; a null flag counts
  ''' as False through Nz.
  ''' </summary>
  Protected Overridable Sub gridModelo55X_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridModelo55X.EditingCell

    Select Case e.Column.Key

      Case "Fecha"
        ' The double negation reduces to "current row exists and is read-only". Example: with no
        ' current row the inner AndAlso is False, the comparison with False gives True, and Not
        ' makes it False, so editing is allowed with a calendar editor.
        If Not ((Not CurrentRow Is Nothing AndAlso Nz(CurrentRow("SoloLectura"), False)) = False) Then
          e.Cancel = True
        Else
          e.Column.EditType = Janus.Windows.GridEX.EditType.CalendarCombo
        End If

      ' These two columns are only guarded against read-only rows. Their editor type is left as
      ' already configured.
      Case "TipoDocumento", "ClaseMovimiento"
        If Not ((Not CurrentRow Is Nothing AndAlso Nz(CurrentRow("SoloLectura"), False)) = False) Then
          e.Cancel = True
        End If

      ' Free-text columns get a plain text box when the row is editable.
      Case "NDocumento", "Cantidad", "Grado", "CIF", "RazonSocial", "SYNOLOR"
        If Not ((Not CurrentRow Is Nothing AndAlso Nz(CurrentRow("SoloLectura"), False)) = False) Then
          e.Cancel = True
        Else
          e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
        End If

      ' ButtonStyle belongs to the whole column, so it is reset on every edit attempt. This hides
      ' the ellipsis button on read-only rows and shows it again on editable ones.
      Case "IDModeloTipoMovimiento", "ClaveDeclaracion"
        If Not ((Not CurrentRow Is Nothing AndAlso Nz(CurrentRow("SoloLectura"), False)) = False) Then
          e.Cancel = True
          e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
        Else
          e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
          e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
        End If
    End Select
  End Sub

#End Region

#End Region

#End Region

#Region "Modelo 5.4.8"

#Region "Captura de datos"

  ''' <summary>
  ''' The 5.4.8 region mirrors 5.5X step for step, working on GridModelo548 and its totals grid.
  ''' </summary>
  Protected Overridable Sub LoadEnums548()
    LoadEnumsComunes(Me.GridModelo548)
  End Sub

  ''' <summary>
  ''' Same action set and order as the 5.5X grid, with export alone on the totals grid.
  ''' </summary>
  Protected Overridable Sub LoadGridActions548()
    Me.GridModelo548.Actions.Add(cnABRIR_DAA, AddressOf AccionAbrirDAA548, ExpertisApp.GetIcon("book_blue.ico"))
    Me.GridModelo548.Actions.Add(cnABRIR_ALBARAN, AddressOf AccionAbrirAlbaran548, ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
    Me.GridModelo548.Actions.Add(cnABRIR_ENTRADA_VINO, AddressOf AccionAbrirEntradaVino548, ExpertisApp.GetIcon("data_previous.ico"))
    Me.GridModelo548.Actions.Add(cnABRIR_ENTRADA_UVA, AddressOf AccionAbrirEntradaUva548, ExpertisApp.GetIcon("shoppingbasket.ico"))
    Me.GridModelo548.Actions.Add(cnABRIR_OPERACION, AddressOf AccionAbrirOperacion548, ExpertisApp.GetIcon("data_replace.ico"))
    Me.GridModelo548.Actions.Add(cnABRIR_ALBARAN_COMPRA, AddressOf AccionAbrirAlbaranCompra548, ExpertisApp.GetIcon("xAlbaranCompra.ico"))
    Me.GridModelo548.Actions.Add(cnABRIR_MOVIMIENTO, AddressOf AccionAbrirMovimiento548, ExpertisApp.GetIcon("xMovimStock.ico"))
    Me.GridModelo548.Actions.Add(cnABRIR_ARTICULO, AddressOf AccionAbrirArticulo548, ExpertisApp.GetIcon("xArticulos.ico"))
    Me.GridModelo548.AddSeparator()
    Me.GridModelo548.Actions.Add(cnABRIR_EXPORTAR_EXCEL, AddressOf AccionExportarModelo548, ExpertisApp.GetIcon("export1.ico"))
    Me.GridModelo548Totales.Actions.Add(cnABRIR_EXPORTAR_EXCEL, AddressOf AccionExportarTotalesModelo548, ExpertisApp.GetIcon("export1.ico"))
  End Sub

  Protected Overridable Sub AccionAbrirArticulo548()
    ' Empty article cells reach the opener as an empty string, as in the 5.5X version.
    AccionAbrirArticulo(CType(Me.GridModelo548.GetValue("IDArticulo") & String.Empty, String))
  End Sub

  Protected Overridable Sub AccionAbrirDAA548()
    AccionAbrirDAA(CType(Me.GridModelo548.GetValue("IDDocumentoGuid"), Guid))
  End Sub

  Protected Overridable Sub AccionAbrirAlbaran548()
    AccionAbrirAlbaran(CType(Me.GridModelo548.GetValue("IDDocumentoInt"), Integer))
  End Sub

  Protected Overridable Sub AccionAbrirEntradaVino548()
    ' As in 5.5X, NDocumento is an Integer for wine entries and a String for grape entries and
    ' operations.
    AccionAbrirEntradaVino(CType(Me.GridModelo548.GetValue("NDocumento"), Integer))
  End Sub

  Protected Overridable Sub AccionAbrirEntradaUva548()
    AccionAbrirEntradaUva(CType(Me.GridModelo548.GetValue("NDocumento"), String))
  End Sub

  Protected Overridable Sub AccionAbrirOperacion548()
    AccionAbrirOperacion(CType(Me.GridModelo548.GetValue("NDocumento"), String))
  End Sub

  Protected Overridable Sub AccionAbrirAlbaranCompra548()
    AccionAbrirAlbaranCompra(CType(Me.GridModelo548.GetValue("IDDocumentoInt"), Integer))
  End Sub

  Protected Overridable Sub AccionAbrirMovimiento548()
    AccionAbrirMovimiento(CType(Me.GridModelo548.GetValue("IDDocumentoInt"), Integer))
  End Sub

  Protected Overridable Sub AccionExportarModelo548()
    AccionExportarExcel(Me.GridModelo548)
  End Sub

  Protected Overridable Sub AccionExportarTotalesModelo548()
    AccionExportarExcel(Me.GridModelo548Totales)
  End Sub

  Protected Overridable Sub VisibilidadAccionesGridModelo548()
    VisibilidadAccionesGridComunes(Me.GridModelo548)
  End Sub

  ''' <summary>
  ''' Defaults are reloaded on each focus, so new 5.4.8 rows start from the common defaults plus
  ''' zero Grado and Cantidad.
  ''' </summary>
  Protected Overridable Sub gridModelo548_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridModelo548.GotFocus
    LoadDefaultValues548()
  End Sub

  Protected Overridable Sub LoadDefaultValues548()
    LoadDefaultValuesModelo(Me.GridModelo548)

    Me.GridModelo548.Columns("Grado").DefaultValue = 0
    Me.GridModelo548.Columns("Cantidad").DefaultValue = 0
  End Sub

#Region "Escritura de datos"

  ''' <summary>
  ''' Uses the same read-only rule and per-column editors as the 5.5X handler. A change to one of
  ''' these handlers needs the same change in the other to keep the models consistent.
  ''' </summary>
  Protected Overridable Sub gridModelo548_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridModelo548.EditingCell

    Select Case e.Column.Key

      Case "Fecha"
        If Not ((Not CurrentRow Is Nothing AndAlso Nz(CurrentRow("SoloLectura"), False)) = False) Then
          e.Cancel = True
        Else
          e.Column.EditType = Janus.Windows.GridEX.EditType.CalendarCombo
        End If

      Case "TipoDocumento", "ClaseMovimiento"
        If Not ((Not CurrentRow Is Nothing AndAlso Nz(CurrentRow("SoloLectura"), False)) = False) Then
          e.Cancel = True
        End If

      Case "NDocumento", "Cantidad", "Grado", "CIF", "RazonSocial", "SYNOLOR"
        If Not ((Not CurrentRow Is Nothing AndAlso Nz(CurrentRow("SoloLectura"), False)) = False) Then
          e.Cancel = True
        Else
          e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
        End If

      ' The lookup button is toggled per edit attempt because ButtonStyle applies to the whole
      ' column.
      Case "IDModeloTipoMovimiento", "ClaveDeclaracion"
        If Not ((Not CurrentRow Is Nothing AndAlso Nz(CurrentRow("SoloLectura"), False)) = False) Then
          e.Cancel = True
          e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
        Else
          e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
          e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
        End If
    End Select

  End Sub

#End Region

#End Region

#End Region

#Region "Modelo INFOVI"

#Region "Captura de datos"

  ''' <summary>
  ''' Fills the INFOVI grid's value lists through the common helper.
  ''' </summary>
  Protected Overridable Sub LoadEnumsINFOVI()
    LoadEnumsComunes(Me.GridModeloINFOVI)
  End Sub

  ''' <summary>
  ''' Uses the same action layout as the other model grids: eight openers, a separator and export on
  ''' the detail grid, and only export on the totals grid.
  ''' </summary>
  Protected Overridable Sub LoadGridActionsINFOVI()
    Me.GridModeloINFOVI.Actions.Add(cnABRIR_DAA, AddressOf AccionAbrirDAAINFOVI, ExpertisApp.GetIcon("book_blue.ico"))
    Me.GridModeloINFOVI.Actions.Add(cnABRIR_ALBARAN, AddressOf AccionAbrirAlbaranINFOVI, ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
    Me.GridModeloINFOVI.Actions.Add(cnABRIR_ENTRADA_VINO, AddressOf AccionAbrirEntradaVinoINFOVI, ExpertisApp.GetIcon("data_previous.ico"))
    Me.GridModeloINFOVI.Actions.Add(cnABRIR_ENTRADA_UVA, AddressOf AccionAbrirEntradaUvaINFOVI, ExpertisApp.GetIcon("shoppingbasket.ico"))
    Me.GridModeloINFOVI.Actions.Add(cnABRIR_OPERACION, AddressOf AccionAbrirOperacionINFOVI, ExpertisApp.GetIcon("data_replace.ico"))
    Me.GridModeloINFOVI.Actions.Add(cnABRIR_ALBARAN_COMPRA, AddressOf AccionAbrirAlbaranCompraINFOVI, ExpertisApp.GetIcon("xAlbaranCompra.ico"))
    Me.GridModeloINFOVI.Actions.Add(cnABRIR_MOVIMIENTO, AddressOf AccionAbrirMovimientoINFOVI, ExpertisApp.GetIcon("xMovimStock.ico"))
    Me.GridModeloINFOVI.Actions.Add(cnABRIR_ARTICULO, AddressOf AccionAbrirArticuloINFOVI, ExpertisApp.GetIcon("xArticulos.ico"))
    Me.GridModeloINFOVI.AddSeparator()
    Me.GridModeloINFOVI.Actions.Add(cnABRIR_EXPORTAR_EXCEL, AddressOf AccionExportarModeloINFOVI, ExpertisApp.GetIcon("export1.ico"))
    Me.GridModeloINFOVITotales.Actions.Add(cnABRIR_EXPORTAR_EXCEL, AddressOf AccionExportarTotalesModeloINFOVI, ExpertisApp.GetIcon("export1.ico"))
  End Sub

#End Region

#End Region

End Class
