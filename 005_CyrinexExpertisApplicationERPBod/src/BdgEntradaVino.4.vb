Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine

Partial Public Class BdgEntradaVino
    Inherits Engine.UI.SimpleMnto

    ' Tablas de texto para los tipos variables (BdgAnalisis) y Boolean

#Region "Controles Designer"

#End Region

    ''' <summary>
    ''' Interceptar el mousedown para mostrar las propiedades que definen la anada. Propiedades de BdgAnalisis que no
    ''' pueden ser modificadas puntualmente sobre una anada concreta
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub GridAnalisis_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridAnalisis.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'Detectar la columna donde se ha clicado
            Dim column As Janus.Windows.GridEX.GridEXColumn = GridAnalisis.ColumnFromPoint()
            If Not IsNothing(column) AndAlso column.Key = "Info" Then
                Dim rowPosition As Integer = GridAnalisis.RowPositionFromPoint
                If rowPosition >= 0 Then
                    Dim row As Janus.Windows.GridEX.GridEXRow = GridAnalisis.GetRow(rowPosition)
                    If Not IsNothing(row) Then
                        Dim strToolTip As String
                        Dim heightRow As Integer
                        Dim leftLabel As Integer
                        Dim topLabel As Integer
                        Dim pointLabel As Point

                        ' The label gets a fixed size before placement, because the overflow check
                        ' below uses its width.
                        lblInfo.Size = New Size(185, 90)

                        ' Chapu: si el texto es muy corto a veces no respeta la organización y pone el texto
                        ' en una línea (sospecha: se calcula mal el ancho?)
                        strToolTip = "Tipo Variable: " & TextoTipoVariable(row.Cells("TipoVariable").Value)
                        strToolTip &= Chr(13) & Chr(10) & "Unidades: " & Engine.Nz(row.Cells("UdMedida").Value, Engine.UI.ExpertisApp.Traslate("Sin definir"))
                        strToolTip &= Chr(13) & Chr(10) & "Máx.: " & CDbl(row.Cells("Maximo").Value)
                        strToolTip &= Chr(13) & Chr(10) & "Mín.: " & CDbl(row.Cells("Minimo").Value)
                        strToolTip &= Chr(13) & Chr(10) & "Lista de valores: " & TextoBoolean(row.Cells("Lista").Value)
                        strToolTip &= Chr(13) & Chr(10) & "Nº Decimales: " & CInt(row.Cells("NDecimales").Value)

                        lblInfo.Text = strToolTip

                        ' If the label would pass the grid's right edge, it is shifted left by the
                        ' overflow. Example: X 400, column 15, label 185, grid 500 gives an overflow of 100,
                        ' so left = 400 + 15 - 100.
                        If e.X + column.Width + lblInfo.Width > GridAnalisis.Width Then
                            leftLabel = e.X + column.Width - (e.X + column.Width + lblInfo.Width - GridAnalisis.Width)
                        Else
                            leftLabel = e.X + column.Width
                        End If
                        If GridAnalisis.RootTable.RowHeight = -1 _
                            Then heightRow = GridAnalisis.RootTable.RowHeaderWidth Else heightRow = GridAnalisis.RootTable.RowHeight
                        ' The label is placed one row below the clicked row, plus a 10 px margin.
                        ' Example: row 2 with height 20 gives Top + 70.
                        topLabel = GridAnalisis.Top + ((rowPosition + 1) * heightRow) + 10

                        pointLabel = New Point(leftLabel, topLabel)
                        lblInfo.Location = pointLabel

                        ' The label stays visible until the mouse leaves it, which hides it in
                        ' lblInfo_MouseLeave.
                        lblInfo.Visible = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Llamar a la carga del diccionario de enums
    ''' </summary>
    ''' <remarks>
    ''' Se sobreescribe este método ya que algunos enumerados no tienen vista específica, como los boolean (que por defecto sí tienen, pero por ejemplo
    ''' en este formulario el campo ReadOnly es un boolean, pero no es extensible, por tema legal), por lo que hay que controlar la obtención de su traducción
    ''' </remarks>
    Protected Overridable Sub LoadEnumsVariables()

        ' This must run before the tooltip is shown, because TextoBoolean and TextoTipoVariable
        ' read these views and fail while they are still Nothing.
        mTipoVariableText = New Engine.UI.EnumData(GetType(Business.Bodega.BdgTipoVariable)).EnumView
        mBooleanText = New Engine.UI.EnumData(GetType(Business.BusinessEnum.enumBoolean)).EnumView

        mTipoVariableText.Sort = "Value"
        mBooleanText.Sort = "Value"

    End Sub

    ''' <summary>
    ''' Devuelve la traducción para el valor Boolean pasado por parámetro
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overridable Function TextoBoolean(ByVal value As Boolean) As String

        If value Then

            ' This relies on the sort by Value set in LoadEnumsVariables: false maps to the first
            ' row and true to the second.
            Return CType(mBooleanText(1)("Text"), String)
        Else

            Return CType(mBooleanText(0)("Text"), String)
        End If

    End Function

    ''' <summary>
    ''' Devuelve la traducción del tipo variable pasado por parámetro, comprobando y controlando la actualización de los textos
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' Método corregido para que muestre las posibles actualizaciones de los textos, que se den en Expertis con el robo
    ''' </remarks>
    Protected Overridable Function TextoTipoVariable(ByVal value As Integer) As String

        ' Find searches the sort key, so it depends on the Sort set to Value in
        ' LoadEnumsVariables.
        Dim index As Integer = mTipoVariableText.Find(value)

        If index >= 0 Then

            Return CType(mTipoVariableText(index)("Text"), String)
        Else

            ' An unknown type yields Nothing, which shows as empty text after the label in the
            ' tooltip.
            Return Nothing
        End If

    End Function

#Region "Manejors de Eventos Formulario"

    Private Sub lblInfo_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblInfo.MouseLeave

        'Ocultamos el tooltip
        lblInfo.Visible = False
    End Sub

    ''' <summary>
    ''' Cálculo del porcentaje para el Grid de Anadas, al formatear la fila
    ''' </summary>
    Private Sub GridAnadas_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridAnadas.FormattingRow

        GridFormattingRowCalculoCantidades(GridAnadas)

    End Sub

    Private Sub GridAnadas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridAnadas.EditingCell

        With GridAnadas
            Select Case e.Column.Key
                Case "IDAnada"

                    ' Row -1 is the add-new row. Here the vintage can only be picked through the
                    ' column button. On existing rows editing is cancelled and the button is
                    ' hidden, so a saved vintage cannot be changed in the cell.
                    If .Row = -1 Then

                        ' Algo falla en el lookUp
                        .Columns(e.Column.Index).EditType = Janus.Windows.GridEX.EditType.NoEdit
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.AlwaysVisible

                    Else
                        e.Cancel = True
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If
            End Select
        End With

    End Sub

    Private Sub GridAnadas_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridAnadas.AddingRecord

        GridAddingRecordCalculoCantidades(GridAnadas)

    End Sub

    Private Sub GridAnadas_AdvSearchNotInList(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchNotInListEventArgs) Handles GridAnadas.AdvSearchNotInList

        e.Cancel = True

    End Sub

    Private Sub GridFincas_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridFincas.FormattingRow

        GridFormattingRowCalculoCantidades(GridFincas)

    End Sub

    Private Sub GridFincas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridFincas.EditingCell

        With GridFincas
            Select Case e.Column.Key
                Case "CFinca"

                    If .Row = -1 Then

                        ' Problema con lookups
                        .Columns(e.Column.Index).EditType = Janus.Windows.GridEX.EditType.NoEdit
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.AlwaysVisible
                    Else
                        e.Cancel = True
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If
                ' The plot id and description are never edited directly in this grid.
                Case "IDFinca", "DescFinca"
                    e.Cancel = True
            End Select
        End With

    End Sub

    Private Sub GridFincas_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridFincas.AddingRecord

        GridAddingRecordCalculoCantidades(GridFincas)

    End Sub

    Private Sub GridFincas_AdvSearchNotInList(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchNotInListEventArgs) Handles GridFincas.AdvSearchNotInList

        e.Cancel = True

    End Sub


    Private Sub GridVariedades_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridVariedades.FormattingRow

        GridFormattingRowCalculoCantidades(GridVariedades)

    End Sub

    Private Sub GridVariedades_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridVariedades.EditingCell

        Dim strColumKey As String

        With GridVariedades
            strColumKey = e.Column.Key

            Select Case strColumKey
                Case "CFinca"

                    If .Row = -1 Then

                        ' Problema con lookups
                        .Columns(e.Column.Index).EditType = Janus.Windows.GridEX.EditType.NoEdit
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.AlwaysVisible
                    Else
                        e.Cancel = True
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If

                ' The plot id and description are never edited directly in this grid.
                Case "IDFinca", "DescFinca"
                    e.Cancel = True
            End Select
        End With

    End Sub

    Private Sub GridVariedades_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridVariedades.AddingRecord

        GridAddingRecordCalculoCantidades(GridVariedades)

    End Sub

    Private Sub GridVariedades_AdvSearchNotInList(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchNotInListEventArgs) Handles GridVariedades.AdvSearchNotInList

        e.Cancel = True

    End Sub

    Protected Overridable Sub btnVaciarContrato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVaciarContrato.Click
        ' Re-evaluated right after clearing, so the freight amount becomes the editable field
        ' again at once.
        Me.CurrentRow("IDContratoLinea") = DBNull.Value
        HabilitarCamposPortes()
    End Sub

    Protected Overridable Sub btnSelContrato_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelContrato.Click
        advContratoLinea.Open()
    End Sub

    Protected Overridable Sub advContratoLinea_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advContratoLinea.SelectionChanged
        Dim IDLinea As Guid = CType(e.Selected.Rows(0)("IDContratoLinea"), Guid)
        ' Only the first selected row is used. The freight fields are re-evaluated because the
        ' choice depends on this value.
        Me.CurrentRow("IDContratoLinea") = IDLinea
        HabilitarCamposPortes()
    End Sub

    Protected Overridable Sub advContratoLinea_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advContratoLinea.SetPredefinedFilter
        ' The supplier filter applies only when a supplier has been chosen. The Estado filter
        ' always applies.
        If Length(advIDProveedor.Value) > 0 Then e.Filter.Add(New StringFilterItem("IDProveedor", advIDProveedor.Value))
        e.Filter.Add(New NumberFilterItem("Estado", 0))
    End Sub

#End Region

#Region "Funciones y Métodos"

    ''' <summary>
    ''' No lanzar ErrorNotInList en el advSYNOLORExpedidor (al poder meter tanto Empresas como Proveedores a través del SYNOLOR)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub advSYNOLORExpedidor_NotInList(ByVal sender As Object, ByVal e As Engine.UI.NotInListEventArgs) Handles AdvSYNOLORExpedidor.NotInList
        e.Cancel = False
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Filtrar los SYNOLOR sólo a Empresas y Proveedores (tipo 400 EMCS)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub advSYNOLORExpedidor_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvSYNOLORExpedidor.SetPredefinedFilter
        e.Filter.Add("TipoCodigo", Business.BusinessEnum.enumTipoCodigoEMCS.Empresa)
    End Sub

    ''' <summary>
    ''' Asigna un valor por defecto al porcentaje y a la cantidad
    ''' </summary>
    ''' <param name="Grid"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub GridFormattingRowCalculoCantidades(ByVal Grid As Engine.UI.Grid)

        With Grid
            'Valor por Defecto 
            .Columns("Porcentaje").DefaultValue = 0
            .Columns("Cantidad").DefaultValue = 0
        End With
    End Sub

    ''' <summary>
    ''' Fills in the new row's quantity and percentage with whatever is still unassigned. Example:
    ''' nbxCantidad 1000 with existing rows of 300 (30%) and 200 (20%) gives the new row 500 and
    ''' 50%.
    ''' </summary>
    Protected Overridable Sub GridAddingRecordCalculoCantidades(ByVal Grid As Engine.UI.Grid)

        Dim d_cantidadAConsumir As Double
        Dim d_cantidadDefinidaEnGrid As Double

        ' An empty nbxCantidad counts as 0, so the remaining quantity can only stay at or below 0.
        If Not TypeOf nbxCantidad.Value Is DBNull Then d_cantidadAConsumir = CType(nbxCantidad.Value, Double)
        If Not TypeOf CType(Grid, Janus.Windows.GridEX.GridEX).GetValue("Cantidad") Is DBNull Then _
            d_cantidadDefinidaEnGrid = CType(CType(Grid, Janus.Windows.GridEX.GridEX).GetValue("Cantidad"), Double)

        ' Si el campo cantidad editable de la fila que se está agregando es 0, hay que buscar cuanto queda por asignar en el resto de lineas del grid
        If d_cantidadDefinidaEnGrid = 0 Then

            Dim d_porcentajeAConsumir As Double = 100
            Dim dtGrid As DataTable = CType(Grid.DataSource, DataTable)
            If Not dtGrid Is Nothing Then
                For Each row As DataRow In dtGrid.Rows
                    ' Deleted rows are skipped because their field values can no longer be read
                    ' through the row.
                    If row.RowState <> DataRowState.Deleted Then
                        d_cantidadAConsumir = d_cantidadAConsumir - row("Cantidad")
                        d_porcentajeAConsumir = d_porcentajeAConsumir - row("Porcentaje")
                    End If
                Next
            End If

            ' If the existing rows already exceed the total or 100%, the result is negative and
            ' the new row keeps its default of 0.
            If d_cantidadAConsumir >= 0 Then CType(Grid, Janus.Windows.GridEX.GridEX).SetValue("Cantidad", d_cantidadAConsumir)
            If d_porcentajeAConsumir >= 0 Then CType(Grid, Janus.Windows.GridEX.GridEX).SetValue("Porcentaje", d_porcentajeAConsumir)

        End If

    End Sub

    Protected Overridable Sub HabilitarCampos(ByVal Habilitar As Boolean)
        ctbNEntrada.Enabled = Habilitar
        txtLote.Enabled = Habilitar
        advIDArticulo.Enabled = Habilitar
    End Sub

    ''' <summary>
    ''' Both freight fields are disabled first, so at most one is editable afterwards, and neither
    ''' is while there is no current row or its Cantidad is not above 0.
    ''' </summary>
    Protected Overridable Sub HabilitarCamposPortes()
        nbxPrecioPorte.Enabled = False
        nbxImportePorte.Enabled = False
        If Not CurrentRow Is Nothing AndAlso CurrentRow("Cantidad") > 0 Then
            ' With no contract line, only the freight amount is editable. With a contract line,
            ' only the freight price is.
            If Length(CurrentRow("IDContratoLinea")) = 0 Then
                nbxImportePorte.Enabled = True
            Else
                nbxPrecioPorte.Enabled = True
            End If
        End If
    End Sub


#End Region


End Class
