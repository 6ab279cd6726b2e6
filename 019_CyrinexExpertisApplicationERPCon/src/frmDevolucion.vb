' A modal dialog for choosing a sales ticket line to return. The user picks a ticket either
' through the AdvTicket search or by its disconnected ticket number. The matching lines are loaded
' into GrdArticulos, and double-clicking one stores it and closes the dialog with OK. Setting
' IDAlbaran before showing the dialog limits both searches to that one ID. The caller reads
' DatosDevolucion after an OK result, while Escape and BtnCerrar close with Cancel.
Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Tpv
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class frmDevolucion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Set only by the grid double-click, so it stays Nothing when the dialog is cancelled or
    ''' closed before a line is chosen.
    ''' </summary>
    Private DrDevolucion As DataRow

#Region "Propiedades"
    Public ReadOnly Property DatosDevolucion() As DataRow
        Get
            Return DrDevolucion
        End Get
    End Property

    ''' <summary>
    ''' Backs IDAlbaran; the search filters treat Nothing and 0 alike through Nz, meaning no
    ''' restriction.
    ''' </summary>
    Public mIDAlbaran As Nullable(Of Int32)
    Public Property IDAlbaran() As Nullable(Of Int32)
        Get
            Return Me.mIDAlbaran
        End Get
        Set(ByVal Value As Nullable(Of Int32))
            Me.mIDAlbaran = Value
        End Set
    End Property

#End Region

#Region "Datos"
    ''' <summary>
    ''' DtData only decides whether to load: Nothing skips everything, and otherwise the query uses
    ''' AdvTicket.Value, not the passed rows. Clearing the disconnected-number box keeps only one
    ''' search mode showing a value. Lines returned belong to the ticket, are not gifts, have no
    ''' IDLineaAlbaranDevolucion, and have an IDTPV.
    ''' </summary>
    Protected Overridable Sub CargarDevolucion(ByVal DtData As DataTable)
        If Not DtData Is Nothing Then
            Me.AdvTicketDesconectado.Text = String.Empty

            Dim oFilter As New Cyrinex.Expertis.Engine.Filter
            oFilter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem("IDAlbaran", Me.AdvTicket.Value))
            oFilter.Add(New Cyrinex.Expertis.Engine.BooleanFilterItem("Regalo", False))
            oFilter.Add(New Cyrinex.Expertis.Engine.IsNullFilterItem("IDLineaAlbaranDevolucion", True))
            oFilter.Add(New Cyrinex.Expertis.Engine.IsNullFilterItem("IDTPV", False))
            Dim dt As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vFrmMntoTPVAlbaranVentalinea", oFilter)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' A label left over from an earlier empty ticket would cover the grid, so it is
                ' removed once lines are found.
                If Me.FrmArticulos.Controls.ContainsKey("Error") Then
                    QuitarEtiqueta(Me.FrmArticulos.Controls("Error"))
                End If
                Me.GrdArticulos.DataSource = dt
            Else
                Me.GrdArticulos.DataSource = Nothing

                ' The ContainsKey check adds at most one "Error" label however many empty tickets
                ' are chosen in a row; it fills the panel and is brought to the front to hide the
                ' empty grid.
                If Not Me.FrmArticulos.Controls.ContainsKey("Error") Then
                    Dim lbl As New Cyrinex.Expertis.Engine.UI.Label
                    Dim fontLbl As New Font("Verdana", 12, FontStyle.Bold)
                    lbl.Font = fontLbl
                    lbl.ForeColor = Color.LightBlue
                    lbl.TextAlign = ContentAlignment.MiddleCenter
                    lbl.Name = "Error"
                    lbl.Text = "No tiene artículos el Ticket Seleccionado."
                    lbl.Dock = DockStyle.Fill
                    lbl.AutoSize = False
                    Me.FrmArticulos.Controls.Add(lbl)
                    Me.FrmArticulos.Controls("Error").BringToFront()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same loading as CargarDevolucion, but it resets AdvTicket to DBNull and matches lines by the
    ''' NTicketDesconectado text instead of by IDAlbaran.
    ''' </summary>
    Protected Overridable Sub CargarDevolucionDesconectado(ByVal DtData As DataTable)
        If Not DtData Is Nothing Then
            Me.AdvTicket.Value = DBNull.Value

            Dim oFilter As New Cyrinex.Expertis.Engine.Filter
            oFilter.Add(New Cyrinex.Expertis.Engine.StringFilterItem("NTicketDesconectado", Me.AdvTicketDesconectado.Text))
            oFilter.Add(New Cyrinex.Expertis.Engine.BooleanFilterItem("Regalo", False))
            oFilter.Add(New Cyrinex.Expertis.Engine.IsNullFilterItem("IDLineaAlbaranDevolucion", True))
            oFilter.Add(New Cyrinex.Expertis.Engine.IsNullFilterItem("IDTPV", False))
            Dim dt As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vFrmMntoTPVAlbaranVentalinea", oFilter)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                If Me.FrmArticulos.Controls.ContainsKey("Error") Then
                    QuitarEtiqueta(Me.FrmArticulos.Controls("Error"))
                End If
                Me.GrdArticulos.DataSource = dt
            Else
                Me.GrdArticulos.DataSource = Nothing

                ' As in CargarDevolucion, only one "Error" label is ever present in FrmArticulos.
                If Not Me.FrmArticulos.Controls.ContainsKey("Error") Then
                    Dim lbl As New Cyrinex.Expertis.Engine.UI.Label
                    Dim fontLbl As New Font("Verdana", 12, FontStyle.Bold)
                    lbl.Font = fontLbl
                    lbl.ForeColor = Color.LightBlue
                    lbl.TextAlign = ContentAlignment.MiddleCenter
                    lbl.Name = "Error"
                    lbl.Text = "No tiene artículos el Ticket Seleccionado."
                    lbl.Dock = DockStyle.Fill
                    lbl.AutoSize = False
                    Me.FrmArticulos.Controls.Add(lbl)
                    Me.FrmArticulos.Controls("Error").BringToFront()
                End If
            End If
        End If
    End Sub

#End Region

#Region "Eventos"
    Private Sub frmDevolucion_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Assigning DialogResult on a modal form closes it, so Escape acts like BtnCerrar.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End Select
    End Sub

    Private Sub GrdArticulos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdArticulos.DoubleClick
        ' Row is -1 when no data row is current, for example on an empty grid, so those
        ' double-clicks are ignored.
        If Me.GrdArticulos.RecordCount > 0 AndAlso Me.GrdArticulos.Row <> -1 Then
            Dim Drv As Janus.Windows.GridEX.GridEXRow
            Drv = Me.GrdArticulos.GetRow
            ' The grid row wraps a DataRowView from the bound DataTable, and its underlying
            ' DataRow is what callers receive through DatosDevolucion.
            DrDevolucion = CType(Drv.DataRow, DataRowView).Row
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub AdvTicket_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvTicket.SetPredefinedFilter
        ' With mIDAlbaran Nothing, Nz yields 0 and the search stays unrestricted; with 25 it
        ' offers only tickets whose IDAlbaran equals 25.
        If Cyrinex.Expertis.Engine.Global.Nz(mIDAlbaran, 0) <> 0 Then
            e.Filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem("IDAlbaran", Cyrinex.Expertis.Engine.FilterOperator.Equal, mIDAlbaran))
        End If
    End Sub

    Private Sub AdvTicket_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvTicket.SelectionChanged
        CargarDevolucion(e.Selected)
    End Sub

    Private Sub AdvTickeDesconectado_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvTicketDesconectado.SetPredefinedFilter
        ' Only tickets that actually have a disconnected number are offered in this search.
        e.Filter.Add(New Cyrinex.Expertis.Engine.IsNullFilterItem("NTicketDesconectado", False))
        If Cyrinex.Expertis.Engine.Global.Nz(mIDAlbaran, 0) <> 0 Then
            e.Filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem("IDAlbaran", Cyrinex.Expertis.Engine.FilterOperator.Equal, mIDAlbaran))
        End If
    End Sub

    Private Sub AdvTickeDesconectado_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvTicketDesconectado.SelectionChanged
        CargarDevolucionDesconectado(e.Selected)
    End Sub

    Private Sub BtnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
#End Region


End Class
