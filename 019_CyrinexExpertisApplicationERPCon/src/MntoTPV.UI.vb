' Backs part of a point-of-sale form: it reopens or starts a sale for a chosen resource, controls
' the tariff combo and re-prices the ticket lines when the tariff changes. The form's shared state
' is read and written throughout: MyDataTPV, CurrentRow, the GrdTPV grid and the mblnLoading flag.
' A tariff change runs in this order: the tariff is stored, ActualizarTarifa re-prices the lines,
' the Ticket flag is set, and CheckColumnsPVP then picks the price columns from that flag. With
' Option Compare Text, string comparisons here ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine.DatosInformes
Imports System.IO.Ports
Imports Cyrinex.Expertis.Business.TPV.ControlTPV
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Microsoft.PointOfService
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.Dialogos
Imports Cyrinex.Expertis.Engine.FuncionesGlobalesEstructura
Imports Cyrinex.Expertis.Engine.IO


Partial Public Class MntoTPV
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
#Region "Declaraciones"

    Public Enum ConectionImageIndex As Integer
        StandBy = 0
        Conectado = 1
        Desconectado = 2
    End Enum

    Protected Delegate Sub InvokeDelegateConnectionState(ByVal IsConnected As Boolean)
#End Region

#Region "Configurar Grafico"
    ''' <summary>
    ''' Lists the parked delivery notes for this centre, optionally narrowed to this machine and
    ''' resource. One match is opened directly, several open the chooser, and none starts a new sale
    ''' tagged with the resource.
    ''' </summary>
    Protected Overridable Sub GestionAparcadosGrafica(ByVal IDGrafico As Integer, ByVal IDRecurso As String, ByVal blnGestionarNuevaVenta As Boolean)
        Dim f As New Filter
        f.Add("IDCentroGestion", MyDataTPV.IDCentroGestion)
        ' An empty machine id adds no IDTPV condition, so parked notes from every terminal of the
        ' centre match.
        If Length(MyDataTPV.IDMaquina) > 0 Then f.Add("IDTPV", MyDataTPV.IDMaquina)
        If Length(IDRecurso) > 0 Then f.Add(New StringFilterItem("IDRecurso", IDRecurso))
        Dim de As New DataEngine
        Dim dtTiketsAparcados As DataTable = de.Filter("vFrmTPVAlbAparcados", f)

        ' For example, if the resource has exactly one parked note, that note is shown in view
        ' mode and focus goes to article entry.
        If dtTiketsAparcados.Rows.Count = 1 Then
            GotoRecord(DataProviderActions.View, New NumberFilterItem("IDAlbaran", dtTiketsAparcados.Rows(0)("IDAlbaran")), Nothing)
            PosicionarArticuloIntro()
            CheckAparcarButton()
        ElseIf dtTiketsAparcados.Rows.Count > 1 Then
            VisualizarTicketsAparcados()
        Else
            'Nuevo Pedido
            Action_NuevaVenta()
            ' Runs after Action_NuevaVenta so the new sale's template row, label and current row
            ' all carry the chosen resource.
            MyDataTPV.HeaderNewRow.Rows(0)("IDRecurso") = IDRecurso
            ulblRecurso.Text = MyDataTPV.HeaderNewRow.Rows(0)("IDRecurso") & String.Empty
            CurrentRow("IDRecurso") = MyDataTPV.HeaderNewRow.Rows(0)("IDRecurso") & String.Empty
        End If


    End Sub

    ''' <summary>
    ''' Hooked to the resource dialog's Disposed event. It unhooks itself first so the handler runs
    ''' once per dialog, and an empty IDRecurso leads to no action.
    ''' </summary>
    Protected Overridable Sub FrmRecursoClosed(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler CType(sender, Component).Disposed, AddressOf FrmRecursoClosed
        Dim frm As DgrmRecursos = DirectCast(sender, DgrmRecursos)
        If Length(frm.IDRecurso) > 0 Then
            GestionAparcadosGrafica(0, frm.IDRecurso, True)
        End If
    End Sub

    Protected Overridable Sub PicLogo_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PicLogo.SizeChanged
        ' The DesignMode check keeps logo layout out of the designer and runs it only at runtime.
        If Not Me.DesignMode Then ConfigureLogo()

    End Sub
#End Region
    ''' <summary>
    ''' Only warns; the list still opens. ValueChanged is what ignores a new tariff once payments
    ''' exist.
    ''' </summary>
    Protected Overridable Sub cboTarifa_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles cboTarifa.DropDown
        'No se puede modificar la tarifa
        If Not MyDataTPV.MFormasPagoTPV Is Nothing AndAlso MyDataTPV.MFormasPagoTPV.Rows().Count > 0 Then
            ExpertisApp.GenerateMessage("No se puede modificar la Tarifa. Ya está Cobrado.")
        End If
    End Sub

    Private Sub cboTarifa_DropDownHide(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ComboDropDownHideEventArgs) Handles cboTarifa.DropDownHide
        ' Leaving the list with Esc or a click outside selects nothing, so focus is sent back to
        ' article entry.
        If Not e.ValueSelected Then
            ' en caso de querer salirse con Esc o clickar fuera para no seleccionar nada
            PosicionarArticuloIntro()
        End If
    End Sub

    Private Sub cboTarifa_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboTarifa.ValueChanged
        ' A new row always qualifies. An existing row qualifies only if its stored IDTarifa
        ' already differs from the original version; Unchanged rows are never updated.
        If Not (Me.CurrentRow Is Nothing) _
     AndAlso (Me.CurrentRow.RowState = DataRowState.Added _
       OrElse (Me.CurrentRow.RowState = DataRowState.Modified _
         AndAlso Me.CurrentRow("IDTarifa") <> Me.CurrentRow("IDTarifa", DataRowVersion.Original))) Then
            ' Once any payment row exists, the empty branch leaves the tariff and Ticket flag
            ' untouched.
            If Not Me.MyDataTPV.MFormasPagoTPV Is Nothing AndAlso Me.MyDataTPV.MFormasPagoTPV.Rows.Count <> 0 Then
            Else
                ' Skipped while the form is loading and when the combo is empty.
                If Not Me.mblnLoading AndAlso Length(Me.cboTarifa.Value) > 0 Then
                    Me.CurrentRow("IDTarifa") = Me.cboTarifa.Value
                    If (MyDataTPV.HeaderNewRow.Rows.Count > 0) Then

                        Dim blnTarifaHasChanged As Boolean = (Me.CurrentRow("IDTarifa") <> Me.cboTarifa.Value)
                        ' Lines are re-priced only when a header template row exists.
                        ActualizarTarifa(Me.CurrentRow("IDCliente") & String.Empty, cboTarifa.Value)
                    End If
                    ' The Ticket flag follows the selected tariff's TarifaPVP column; a null value
                    ' counts as False through Nz.
                    If Not CType(cboTarifa, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedItem Is Nothing _
                AndAlso CBool(Nz(CType(cboTarifa, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedItem("TarifaPVP"), False)) Then
                        Me.CurrentRow("Ticket") = True
                    Else
                        Me.CurrentRow("Ticket") = False
                    End If
                End If
            End If
        End If
        ' Totals, visible columns (when a ticket flag is present) and focus are refreshed
        ' even when the tariff was not applied.
        Me.RefreshQuanityAmounts()
        ' Guarded because CBool on DBNull throws, and CheckColumnsPVP converts Ticket without a
        ' check.
        If Not Me.CurrentRow Is Nothing AndAlso Not IsDBNull(Me.CurrentRow("Ticket")) Then Me.CheckColumnsPVP()
        Me.PosicionarArticuloIntro()
    End Sub

    ''' <summary>
    ''' Shows exactly one price/amount pair and makes only the visible price column editable:
    ''' Precio/Importe for invoices, PVP/ImportePVP for tickets.
    ''' </summary>
    Protected Overridable Sub CheckColumnsPVP()
        Select Case CBool(CurrentRow("Ticket"))
            Case False
                'Si es Factura Mostramos la Columna Precio
                GrdTPV.Columns("Precio").Visible = True
                GrdTPV.Columns("Precio").EditType = EditType.TextBox
                'Facturado: Mostramos las columnas Precio e Importe (Ocultar ImportePVP y PVP)
                GrdTPV.Columns("Importe").Visible = True
                GrdTPV.Columns("PVP").Visible = False
                GrdTPV.Columns("PVP").EditType = EditType.NoEdit
                GrdTPV.Columns("ImportePVP").Visible = False
            Case True
                'Tickets: Mostramos las columnas PVP e ImportePVP
                GrdTPV.Columns("PVP").Visible = True
                GrdTPV.Columns("PVP").EditType = EditType.TextBox
                GrdTPV.Columns("ImportePVP").Visible = True

                'Ocultamos las columnas Precio e Importe
                GrdTPV.Columns("Precio").Visible = False
                GrdTPV.Columns("Precio").EditType = EditType.NoEdit
                GrdTPV.Columns("Importe").Visible = False
        End Select
    End Sub

    Protected Overridable Sub ActualizarTarifa(ByVal IDCliente As String, ByVal IDTarifa As String)
        ' An empty client or tariff, or a grid with no rows, leaves the lines unchanged.
        If Length(IDCliente) = 0 OrElse Length(IDTarifa) = 0 Then Exit Sub
        If Me.GrdTPV.DataSource Is Nothing OrElse Not Me.GrdTPV.DataSource.Rows.Count > 0 Then
            Exit Sub
        Else
            Dim objln As AlbaranVentaLinea
            objln = New AlbaranVentaLinea
            ' Header context for the line rule: the current row with the given client and tariff,
            ' and today's date as Fecha.
            Dim bd As New BusinessData(CurrentRow)
            bd("IDCliente") = IDCliente
            bd("IDTarifa") = IDTarifa
            bd("Fecha") = Today
            Dim bdLinea As BusinessData
            For Each row As DataRow In Me.GrdTPV.DataSource.Select
                bdLinea = New BusinessData(row)
                ' Each line runs through AlbaranVentaLinea's IDTarifa rule with the header
                ' context.
                bdLinea = objln.ApplyBusinessRule("IDTarifa", IDTarifa, bdLinea, bd)
                ' Every column is copied back from the rule's result, so any field the rule
                ' changed reaches the grid row.
                For Each dc As DataColumn In row.Table.Columns
                    row(dc.ColumnName) = bdLinea(dc.ColumnName)
                Next
            Next
        End If
    End Sub
End Class
