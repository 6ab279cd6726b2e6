' A maintenance form for promotions: a header record with an optional tariff, a grid of article
' lines, a child grid of gift articles tied to the selected line, and a grid of clients. The gift
' grid is bound to the article grid through IDPromocionLinea and requeried each time the article
' selection changes. Focus events seed default quantities, and add/update events validate rows,
' cancelling the edit on the first rule that fails. Option Compare Text makes the string
' comparisons in this file case-insensitive.
Option Compare Text
Imports System
Imports System.Data
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DAConstants
Imports Cyrinex.Expertis.Engine.BE

Public Class MntoPromocion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        MyBase.New()

        'Llamada necesaria por el Diseñador de Windows Forms.
        InitializeComponent()

        ' The gift grid takes its parent data from the article grid and matches rows on
        ' IDPromocionLinea.
        Me.GridArticuloRegalo.LinkFields = New String() {"IDPromocionLinea"}
        Me.GridArticuloRegalo.ParentLinkFields = New String() {"IDPromocionLinea"}
        Me.GridArticuloRegalo.ParentData = DirectCast(Me.GridArticulos, Cyrinex.Expertis.Engine.UI.INeedData)

    End Sub

#Region "Eventos"

    ''' <summary>
    ''' This only informs the user and never cancels the save. It fires only for a Modified row
    ''' whose tariff changed and is now empty. For example, original "T1" and now empty shows the
    ''' message, while empty before and after does not. Added rows never reach it.
    ''' </summary>
    Protected Overridable Sub MntoPromocion_RecordUpdating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.RecordUpdating

        If Me.CurrentRow.RowState = DataRowState.Modified AndAlso _
            (Nz(Me.CurrentRow("IDTarifa"), String.Empty) <> Nz(Me.CurrentRow("IDTarifa", DataRowVersion.Original), String.Empty) AndAlso _
            Length(Me.CurrentRow("IDTarifa")) = 0) Then
            ExpertisApp.GenerateMessage("Si no asocia tarifa, tenga en cuenta de asociar una tarifa en la relación Artículo - Cliente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Protected Overridable Sub GridArticulos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridArticulos.GotFocus
        ' These defaults are reapplied on every focus. A new line starts with QMaxPromocionable 0,
        ' which the update check below rejects, so the user must enter a positive value before the
        ' row saves.
        GridArticulos.Columns("QPedida").DefaultValue = 1
        GridArticulos.Columns("QMaxPromocionable").DefaultValue = 0
    End Sub

    Protected Overridable Sub GridArticulos_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridArticulos.SelectionChanged
        ' Gifts are enabled only when a current article row has an IDPromocionLinea. Otherwise
        ' adding is switched off and the gift grid is unbound.
        If GridArticulos.Row <> -1 And Length(GridArticulos.GetValue("IDPromocionLinea")) > 0 Then
            Me.GridArticuloRegalo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
            Dim filtroLinea As New Filter
            filtroLinea.Add(New NumberFilterItem("IDPromocionLinea", GridArticulos.GetValue("IDPromocionLinea")))
            GridArticuloRegalo.ReQuery(filtroLinea)
        Else
            Me.GridArticuloRegalo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            GridArticuloRegalo.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Both adding and updating run these checks in order. Each later check is skipped once
    ''' e.Cancel is set, so only the first failure is reported. Nz turns empty quantities into 0, so
    ''' they fail the positive checks. For example, QMinPedido 5 and QMaxPedido 3 pass both positive
    ''' checks and then stop at the min-greater-than-max rule.
    ''' </summary>
    Protected Overridable Sub GridArticulos_UpdatingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridArticulos.AddingRecord, GridArticulos.UpdatingRecord
        With Me.GridArticulos
            If Length(.Value("IDArticulo")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Artículo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            If Not e.Cancel AndAlso Nz(.Value("QMinPedido"), 0) <= 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("La Cantidad Mínima de Pedido debe tener un valor superior a 0.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            If Not e.Cancel AndAlso Nz(.Value("QMaxPedido"), 0) <= 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("La Cantidad Máxima de Pedido debe tener un valor superior a 0.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            If Not e.Cancel AndAlso Nz(.Value("QMinPedido"), 0) > Nz(.Value("QMaxPedido"), 0) Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("La Cantida Mínima de Pedido no puede ser superior a la Cantidad Máxima.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            If Not e.Cancel AndAlso Nz(.Value("QMaxPromocionable"), 0) <= 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("La Cantidad Máxima Promocionable debe tener un valor superior a 0.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            ' QPromocionada is only bounded above, so 0 or empty passes.
            If Not e.Cancel AndAlso Nz(.Value("QPromocionada"), 0) > Nz(.Value("QMaxPromocionable"), 0) Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("La Cantidad Promocionada no puede ser superior a la Cantidad Máxima Promocionable.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End With
    End Sub

    Protected Overridable Sub GridArticuloRegalo_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridArticuloRegalo.GotFocus
        GridArticuloRegalo.Columns("QRegalo").DefaultValue = 1
        ' Without a selected article line, focus is sent back to the article grid. With one, new
        ' gift rows inherit that line's IDPromocionLinea.
        If GridArticulos.Row = -1 Then
            GridArticulos.Focus()
            ExpertisApp.GenerateMessage("Debe posicionarse sobre un registro de Artículos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Me.GridArticuloRegalo.Columns("IDPromocionLinea").DefaultValue = GridArticulos.GetValue("IDPromocionLinea")
        End If

    End Sub

    Protected Overridable Sub GridArticuloRegalo_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridArticuloRegalo.EditingCell

        Select Case e.Column.Key
            Case "IDArticuloRegalo"
                ' The gift article can be edited only while the gift grid's Row is -1. Only there
                ' is the ellipsis button shown, and other rows show no button.
                e.Cancel = Not (Me.GridArticuloRegalo.Row = -1)
                If Not e.Cancel Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
        End Select

    End Sub

    Protected Overridable Sub GridClientes_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridClientes.EditingCell
        ' The cancel applies to every column whenever Row is not -1, but only the IDCliente column
        ' changes its button style.
        e.Cancel = Not (Me.GridClientes.Row = -1)
        Select Case e.Column.Key
            Case "IDCliente"
                If Not e.Cancel Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Clients need only a non-empty IDCliente, on both add and update.
    ''' </summary>
    Protected Overridable Sub GridClientes_UpdatingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridClientes.AddingRecord, GridClientes.UpdatingRecord
        With Me.GridClientes
            If Length(.Value("IDCliente")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Cliente es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End With
    End Sub

#End Region

End Class
