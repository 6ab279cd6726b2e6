' Drives the grids on three tabs of the declaration maintenance form. Each grid action reads one
' column of the grid's current row, converts it, and passes it to a shared AccionAbrir* or export
' method of the same class. Every time a grid gains focus, its column defaults are reloaded, so
' new rows start with zero quantities. Cell editing and the line-text dialog use one read-only
' test on the form's CurrentRow field "SoloLectura". Option Compare Text makes the Select Case
' matches on column keys case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega

Partial Public Class BdgMntoDeclaracion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "

#End Region

#Region "Métodos Pestaña ProcesoPractica"

    Protected Overridable Sub AccionAbrirDAARegProcesoPractica()
        ' CType to Guid needs a real Guid in IDDocumentoGuid; a DBNull or Nothing value cannot
        ' convert, so the row must carry a Guid document id.
        Me.AccionAbrirDAA(CType(Me.GridModeloRegProcesoPractica.GetValue("IDDocumentoGuid"), Guid))
    End Sub

    Protected Overridable Sub AccionAbrirAlbaranRegProcesoPractica()
        Me.AccionAbrirAlbaran(CInt(Me.GridModeloRegProcesoPractica.GetValue("IDDocumentoInt")))
    End Sub

    Protected Overridable Sub AccionAbrirEntradaVinoRegProcesoPractica()
        ' Unlike the grape-entry and operation actions, the wine-entry number goes through CInt,
        ' so NDocumento must hold a numeric value or numeric text (for example "125" becomes 125).
        Me.AccionAbrirEntradaVino(CInt(Me.GridModeloRegProcesoPractica.GetValue("NDocumento")))
    End Sub

    Protected Overridable Sub AccionAbrirEntradaUvaRegProcesoPractica()
        ' The document number is passed as text, so alphanumeric numbers reach
        ' AccionAbrirEntradaUva unchanged.
        Me.AccionAbrirEntradaUva(CStr(Me.GridModeloRegProcesoPractica.GetValue("NDocumento")))
    End Sub

    Protected Overridable Sub AccionAbrirOperacionRegProcesoPractica()
        Me.AccionAbrirOperacion(CStr(Me.GridModeloRegProcesoPractica.GetValue("NDocumento")))
    End Sub

    Protected Overridable Sub AccionAbrirAlbaranCompraRegProcesoPractica()
        ' Purchase delivery notes and stock movements reuse the same integer column
        ' IDDocumentoInt, so that column's meaning depends on the row's document type.
        Me.AccionAbrirAlbaranCompra(CInt(Me.GridModeloRegProcesoPractica.GetValue("IDDocumentoInt")))
    End Sub

    Protected Overridable Sub AccionAbrirMovimientoRegProcesoPractica()
        Me.AccionAbrirMovimiento(CInt(Me.GridModeloRegProcesoPractica.GetValue("IDDocumentoInt")))
    End Sub

    Protected Overridable Sub AccionExportarModeloRegProcesoPractica()
        ' Exports only this tab's grid; the shared exporter receives the grid control itself.
        Me.AccionExportarExcel(Me.GridModeloRegProcesoPractica)
    End Sub

    Protected Overridable Sub VisibilidadAccionesGridModeloRegProcesoPractica()
        ' The shared routine decides which registered actions are visible for this grid.
        Me.VisibilidadAccionesGridComunes(Me.GridModeloRegProcesoPractica)
    End Sub

    ''' <summary>
    ''' Runs on every focus, not once, so default values reflect whatever LoadDefaultValuesModelo
    ''' computes at that moment.
    ''' </summary>
    Protected Overridable Sub GridModeloRegProcesoPractica_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridModeloRegProcesoPractica.GotFocus
        Me.LoadDefaultValuesRegProcesoPractica()
    End Sub

    Protected Overridable Sub LoadDefaultValuesRegProcesoPractica()
        ' Common defaults are set first; the quantity columns below are then set to zero.
        Me.LoadDefaultValuesModelo(Me.GridModeloRegProcesoPractica)
        ' Zero defaults make new rows start with 0 in the quantity cells instead of an empty
        ' value.
        Me.GridModeloRegProcesoPractica.Columns("CantidadOrigen").DefaultValue = 0
        Me.GridModeloRegProcesoPractica.Columns("CantidadDestino").DefaultValue = 0
    End Sub

    Protected Overridable Sub GridModeloRegProcesoPractica_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridModeloRegProcesoPractica.ColumnButtonClick
        Select Case e.Column.Key
            Case "TextoLinea"
                Dim oFormulario As New CommonClasses.FormularioTexto
                oFormulario.Texto = CStr(Me.GridModeloRegProcesoPractica.GetValue("TextoLinea") & String.Empty)
                ' The IIf yields True only when a current row exists and its SoloLectura is True.
                ' A missing row, or a null SoloLectura (Nz gives False), leaves the dialog
                ' editable. Example: CurrentRow present with SoloLectura = True gives Not(True) =
                ' False, so IIf returns True.
                oFormulario.SoloLectura = IIf(Not (Not Me.CurrentRow Is Nothing AndAlso CBool(Cyrinex.Expertis.Engine.Nz(Me.CurrentRow("SoloLectura"), False))), False, True)
                ' ShowDialog blocks until the user closes the text form, so the comparison below
                ' sees the final text.
                oFormulario.ShowDialog()
                ' Appending String.Empty turns a null cell into "". The ordinal compare is
                ' unaffected by Option Compare Text, so a change in letter case alone still counts
                ' as an edit. Unchanged text leaves the cell untouched.
                If Not String.Equals(Me.GridModeloRegProcesoPractica.GetValue("TextoLinea") & String.Empty, oFormulario.Texto, System.StringComparison.Ordinal) Then
                    Me.GridModeloRegProcesoPractica.SetValue("TextoLinea", oFormulario.Texto)
                End If
                ' A form shown with ShowDialog is not disposed when it closes, so it is released
                ' here explicitly.
                oFormulario.Dispose()
        End Select
    End Sub

    Protected Overridable Sub GridModeloRegProcesoPractica_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridModeloRegProcesoPractica.EditingCell
        Select Case e.Column.Key
            Case "Fecha"
                ' Same read-only test as the text dialog. When it fails, the date cell opens with
                ' a calendar dropdown editor.
                If IIf(Not (Not Me.CurrentRow Is Nothing AndAlso CBool(Cyrinex.Expertis.Engine.Nz(Me.CurrentRow("SoloLectura"), False))), False, True) Then
                    e.Cancel = True
                Else
                    e.Column.EditType = Janus.Windows.GridEX.EditType.CalendarCombo
                End If
            ' These columns are only blocked when read-only; otherwise no editor is assigned, so
            ' the column keeps whatever edit type it already has.
            Case "TipoDocumento", "ClaseMovimiento"
                If IIf(Not (Not Me.CurrentRow Is Nothing AndAlso CBool(Cyrinex.Expertis.Engine.Nz(Me.CurrentRow("SoloLectura"), False))), False, True) Then
                    e.Cancel = True
                Else
                End If
            Case "NDocumento", "TextoLinea", _
                 "LoteOrigen", "LoteDestino", "LoteIncorporado", _
                 "DescArticuloOrigen", "DescArticuloDestino", "DescArticuloIncorporado", _
                 "CantidadOrigen", "CantidadDestino", "CantidadIncorporado", "DosisIncorporado", "GradoAdquirido", "GradoTotal", "VariacionCantidad", _
                "DescTipoOperacion"
                If IIf(Not (Not Me.CurrentRow Is Nothing AndAlso CBool(Cyrinex.Expertis.Engine.Nz(Me.CurrentRow("SoloLectura"), False))), False, True) Then
                    e.Cancel = True
                Else
                    e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
                End If
            ' Lookup columns show an edit button only while the row is editable. ButtonStyle is a
            ' column property, so it is reset at every edit start to match the row being edited.
            Case "IDModeloTipoMovimiento", "IDTipoOperacion", _
                "IDArticuloOrigen", "IDArticuloDestino", "IDArticuloIncorporado", _
                "IDDepositoOrigen", "IDDepositoDestino", "IDDepositoIncorporado"
                If IIf(Not (Not Me.CurrentRow Is Nothing AndAlso CBool(Cyrinex.Expertis.Engine.Nz(Me.CurrentRow("SoloLectura"), False))), False, True) Then
                    e.Cancel = True
                    ' Removing the button also blocks opening the lookup from a read-only row.
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EditButton
                    e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
                End If
        End Select
    End Sub

#End Region

#Region "Métodos Pestaña MvtoProducto"

    ''' <summary>
    ''' Shared enumeration setup for this grid. The product-movement tab has no extra lists of its
    ''' own.
    ''' </summary>
    Protected Overridable Sub LoadEnumsRegMvtoProducto()
        Me.LoadEnumsComunes(Me.GridModeloRegMvtoProducto)
    End Sub

    ''' <summary>
    ''' Actions are added in this order. A separator is added before the Excel export, and each icon
    ''' is loaded by file name through ExpertisApp.GetIcon.
    ''' </summary>
    Protected Overridable Sub LoadGridActionsRegMvtoProducto()
        Me.GridModeloRegMvtoProducto.Actions.Add(Me.cnABRIR_DAA, New ActionProcedure(AddressOf AccionAbrirDAARegMvtoProducto), ExpertisApp.GetIcon("book_blue.ico", Nothing))
        Me.GridModeloRegMvtoProducto.Actions.Add(Me.cnABRIR_ALBARAN, New ActionProcedure(AddressOf AccionAbrirAlbaranRegMvtoProducto), ExpertisApp.GetIcon("xAlbaranesVenta.ico", Nothing))
        Me.GridModeloRegMvtoProducto.Actions.Add(Me.cnABRIR_ENTRADA_VINO, New ActionProcedure(AddressOf AccionAbrirEntradaVinoRegMvtoProducto), ExpertisApp.GetIcon("data_previous.ico", Nothing))
        Me.GridModeloRegMvtoProducto.Actions.Add(Me.cnABRIR_ENTRADA_UVA, New ActionProcedure(AddressOf AccionAbrirEntradaUvaRegMvtoProducto), ExpertisApp.GetIcon("shoppingbasket.ico", Nothing))
        Me.GridModeloRegMvtoProducto.Actions.Add(Me.cnABRIR_OPERACION, New ActionProcedure(AddressOf AccionAbrirOperacionRegMvtoProducto), ExpertisApp.GetIcon("data_replace.ico", Nothing))
        Me.GridModeloRegMvtoProducto.Actions.Add(Me.cnABRIR_ALBARAN_COMPRA, New ActionProcedure(AddressOf AccionAbrirAlbaranCompraRegMvtoProducto), ExpertisApp.GetIcon("xAlbaranCompra.ico", Nothing))
        Me.GridModeloRegMvtoProducto.Actions.Add(Me.cnABRIR_MOVIMIENTO, New ActionProcedure(AddressOf AccionAbrirMovimientoRegMvtoProducto), ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
        ' Only this tab adds an open-article action, which is driven by the IDArticulo column.
        Me.GridModeloRegMvtoProducto.Actions.Add(Me.cnABRIR_ARTICULO, New ActionProcedure(AddressOf AccionAbrirArticuloRegMvtoProducto), ExpertisApp.GetIcon("xArticulos.ico", Nothing))
        Me.GridModeloRegMvtoProducto.AddSeparator()
        Me.GridModeloRegMvtoProducto.Actions.Add(Me.cnABRIR_EXPORTAR_EXCEL, New ActionProcedure(AddressOf AccionExportarModeloRegMvtoProducto), ExpertisApp.GetIcon("export1.ico", Nothing))
    End Sub

    Protected Overridable Sub AccionAbrirArticuloRegMvtoProducto()
        ' Concatenating String.Empty turns an empty IDArticulo cell into "" before CStr, so an
        ' empty id is passed rather than a conversion failure.
        Me.AccionAbrirArticulo(CStr(Me.GridModeloRegMvtoProducto.GetValue("IDArticulo") & String.Empty))
    End Sub

    Protected Overridable Sub AccionAbrirDAARegMvtoProducto()
        Me.AccionAbrirDAA(CType(Me.GridModeloRegMvtoProducto.GetValue("IDDocumentoGuid"), Guid))
    End Sub

    Protected Overridable Sub AccionAbrirAlbaranRegMvtoProducto()
        Me.AccionAbrirAlbaran(CInt(Me.GridModeloRegMvtoProducto.GetValue("IDDocumentoInt")))
    End Sub

    Protected Overridable Sub AccionAbrirEntradaVinoRegMvtoProducto()
        ' NDocumento is converted with CInt here too, so wine-entry rows need a numeric document
        ' number.
        Me.AccionAbrirEntradaVino(CInt(Me.GridModeloRegMvtoProducto.GetValue("NDocumento")))
    End Sub

    Protected Overridable Sub AccionAbrirEntradaUvaRegMvtoProducto()
        Me.AccionAbrirEntradaUva(CStr(Me.GridModeloRegMvtoProducto.GetValue("NDocumento")))
    End Sub

    Protected Overridable Sub AccionAbrirOperacionRegMvtoProducto()
        Me.AccionAbrirOperacion(CStr(Me.GridModeloRegMvtoProducto.GetValue("NDocumento")))
    End Sub

    Protected Overridable Sub AccionAbrirAlbaranCompraRegMvtoProducto()
        Me.AccionAbrirAlbaranCompra(CInt(Me.GridModeloRegMvtoProducto.GetValue("IDDocumentoInt")))
    End Sub

    Protected Overridable Sub AccionAbrirMovimientoRegMvtoProducto()
        Me.AccionAbrirMovimiento(CInt(Me.GridModeloRegMvtoProducto.GetValue("IDDocumentoInt")))
    End Sub

    Protected Overridable Sub AccionExportarModeloRegMvtoProducto()
        Me.AccionExportarExcel(Me.GridModeloRegMvtoProducto)
    End Sub

    Protected Overridable Sub VisibilidadAccionesGridModeloRegMvtoProducto()
        Me.VisibilidadAccionesGridComunes(Me.GridModeloRegMvtoProducto)
    End Sub

    Protected Overridable Sub GridModeloRegMvtoProducto_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridModeloRegMvtoProducto.GotFocus
        Me.LoadDefaultValuesRegMvtoProducto()
    End Sub

    Protected Overridable Sub LoadDefaultValuesRegMvtoProducto()
        Me.LoadDefaultValuesModelo(Me.GridModeloRegMvtoProducto)
        ' This grid has a single article, so its quantities are Cantidad plus separate incoming
        ' and outgoing columns, all starting at 0.
        Me.GridModeloRegMvtoProducto.Columns("Cantidad").DefaultValue = 0
        Me.GridModeloRegMvtoProducto.Columns("CantidadEntrada").DefaultValue = 0
        Me.GridModeloRegMvtoProducto.Columns("CantidadSalida").DefaultValue = 0
    End Sub

    Protected Overridable Sub GridModeloRegMvtoProducto_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridModeloRegMvtoProducto.ColumnButtonClick
        Select Case e.Column.Key
            Case "TextoLinea"
                Dim oFormulario As New CommonClasses.FormularioTexto
                oFormulario.Texto = CStr(Me.GridModeloRegMvtoProducto.GetValue("TextoLinea") & String.Empty)
                ' Same rule as the process tab: read-only only when CurrentRow exists and its
                ' SoloLectura is True.
                oFormulario.SoloLectura = IIf(Not (Not Me.CurrentRow Is Nothing AndAlso CBool(Cyrinex.Expertis.Engine.Nz(Me.CurrentRow("SoloLectura"), False))), False, True)
                oFormulario.ShowDialog()
                ' The ordinal comparison writes back only real changes, including changes in case
                ' alone.
                If Not String.Equals(Me.GridModeloRegMvtoProducto.GetValue("TextoLinea") & String.Empty, oFormulario.Texto, System.StringComparison.Ordinal) Then
                    Me.GridModeloRegMvtoProducto.SetValue("TextoLinea", oFormulario.Texto)
                End If
                oFormulario.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Same editing rules as the process-practice grid, applied to the single-article column set of
    ''' this tab.
    ''' </summary>
    Protected Overridable Sub GridModeloRegMvtoProducto_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridModeloRegMvtoProducto.EditingCell
        Select Case e.Column.Key
            Case "Fecha"
                If IIf(Not (Not Me.CurrentRow Is Nothing AndAlso CBool(Cyrinex.Expertis.Engine.Nz(Me.CurrentRow("SoloLectura"), False))), False, True) Then
                    e.Cancel = True
                Else
                    e.Column.EditType = Janus.Windows.GridEX.EditType.CalendarCombo
                End If
            Case "TipoDocumento", "ClaseMovimiento"
                If IIf(Not (Not Me.CurrentRow Is Nothing AndAlso CBool(Cyrinex.Expertis.Engine.Nz(Me.CurrentRow("SoloLectura"), False))), False, True) Then
                    e.Cancel = True
                Else
                End If
            ' Free-text and quantity cells get a plain TextBox editor when the row is editable.
            Case "NDocumento", "TextoLinea", "Lote", "DescArticulo", "Cantidad"
                If IIf(Not (Not Me.CurrentRow Is Nothing AndAlso CBool(Cyrinex.Expertis.Engine.Nz(Me.CurrentRow("SoloLectura"), False))), False, True) Then
                    e.Cancel = True
                Else
                    e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
                End If
            ' IDModeloTipoMovimiento and IDArticulo follow the lookup rule: an edit button when
            ' editable, no button and a cancelled edit when read-only.
            Case "IDModeloTipoMovimiento", "IDArticulo"
                If IIf(Not (Not Me.CurrentRow Is Nothing AndAlso CBool(Cyrinex.Expertis.Engine.Nz(Me.CurrentRow("SoloLectura"), False))), False, True) Then
                    e.Cancel = True
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EditButton
                    e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
                End If
        End Select
    End Sub
#End Region

#Region "Métodos Pestaña Entradas/Salidas Vino"

    Protected Overridable Sub LoadEnumsRegEntradasSalidasVino()
        ' The shared enumerations are loaded first; the grape-variety list below is specific to
        ' this tab.
        Me.LoadEnumsComunes(Me.GridModeloRegEntradasSalidasVino)

        Dim dtVariedades As System.Data.DataTable

        Dim oVariedad As New BdgVariedad
        ' The variety list is whatever BdgVariedad.Filter returns with no criteria, and it is
        ' loaded each time this method runs.
        dtVariedades = oVariedad.Filter()

        ' The drop-down named "DropDownVariedad" must exist in the grid's DropDowns collection.
        ' With an empty data member, the table itself is bound as the list source.
        With CType(Me.GridModeloRegEntradasSalidasVino.DropDowns("DropDownVariedad"), Janus.Windows.GridEX.GridEXDropDown)
            .SetDataBinding(dtVariedades, String.Empty)
        End With

    End Sub


#End Region

End Class
