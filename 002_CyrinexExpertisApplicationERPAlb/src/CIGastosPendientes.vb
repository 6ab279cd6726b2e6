' Lists albaran rows and their three optional charge flags (FacturaPortes, FacturaDespacho,
' FacturaOtros), each with an invoice number and ID, and lets the user filter, edit and open them.
' QueryExecuting turns the header controls into query filters. The grid events work as a pair per
' charge: UpdatingCell records the text typed in an NFactura* cell in a field, and
' AdvSearchNotInList reads that field to decide whether an unmatched entry is rejected or the
' row's IDFactura* is cleared. A grid action reopens the MALB form on the current row's albaran.
Option Compare Text
Option Explicit On 
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis
Imports Janus.Windows.GridEX.EditControls
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CIGastosPendientes
    Inherits CIMnto


#Region "Atributos"
    ''' <summary>
    ''' Hold the last text entered in each NFactura* column, read later by Grid_AdvSearchNotInList.
    ''' They start as Nothing, which Visual Basic string comparison treats as equal to String.Empty.
    ''' </summary>
    Private valorFacturaPortes As String
    Private valorFacturaDespacho As String
    Private valorFacturaOtros As String
#End Region

#Region "Formulario"
    Private Sub CIGastosPendientes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' All three selectors share the enumBoolean list, whose values the query handler reads
            ' as 1 or 0.
            Me.fwiIdFacturaPortes.DataSource = EnumData.EnumView("enumBoolean")
            Me.fwiIdFacturaDespacho.DataSource = EnumData.EnumView("enumBoolean")
            Me.fwiIdFacturaOtros.DataSource = EnumData.EnumView("enumBoolean")
            Me.Grid.Columns("NFacturaPortes").EditType = Janus.Windows.GridEX.EditType.TextBox
            ' Registers the "Abrir Albaran" grid action once, when the form loads.
            Me.LoadGridActions()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub CIGastosPendientes_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Try
            ' Portes
            If Me.fwiIdFacturaPortes.Value IsNot Nothing Then
                ' 1 - Si 
                ' 0 - No
                Select Case CInt(Me.fwiIdFacturaPortes.Value)
                    ' Value 1 keeps rows with the flag set and adds an IsNull test on the invoice
                    ' ID with True.
                    Case 1
                        e.Filter.Add(New BooleanFilterItem("FacturaPortes", FilterOperator.Equal, True))
                        e.Filter.Add(New IsNullFilterItem("IDFacturaPortes", True))
                    ' Value 0 also requires the flag, but with False in the IsNull test. Any value
                    ' other than 1 or 0 adds no filter for this charge.
                    Case 0
                        e.Filter.Add(New BooleanFilterItem("FacturaPortes", FilterOperator.Equal, True))
                        e.Filter.Add(New IsNullFilterItem("IDFacturaPortes", False))
                End Select
            End If

            ' Despacho
            If Me.fwiIdFacturaDespacho.Value IsNot Nothing Then
                ' 1 - Si 
                ' 0 - No
                Select Case CInt(Me.fwiIdFacturaDespacho.Value)
                    Case 1
                        e.Filter.Add(New BooleanFilterItem("FacturaDespacho", FilterOperator.Equal, True))
                        e.Filter.Add(New IsNullFilterItem("IDFacturaDespacho", True))
                    Case 0
                        e.Filter.Add(New BooleanFilterItem("FacturaDespacho", FilterOperator.Equal, True))
                        e.Filter.Add(New IsNullFilterItem("IDFacturaDespacho", False))
                End Select
            End If

            ' Otros
            If Me.fwiIdFacturaOtros.Value IsNot Nothing Then
                ' 1 - Si 
                ' 0 - No
                Select Case CInt(Me.fwiIdFacturaOtros.Value)
                    Case 1
                        e.Filter.Add(New BooleanFilterItem("FacturaOtros", FilterOperator.Equal, True))
                        e.Filter.Add(New IsNullFilterItem("IDFacturaOtros", True))
                    Case 0
                        e.Filter.Add(New BooleanFilterItem("FacturaOtros", FilterOperator.Equal, True))
                        e.Filter.Add(New IsNullFilterItem("IDFacturaOtros", False))
                End Select
            End If

            ' Albaran
            e.Filter.Add("IDAlbaran", FilterOperator.GreaterThanOrEqual, Me.fwiIdAlbaranDesde.Value, FilterType.Numeric)
            ' The range bounds are added as separate items, so an empty bound can be left out
            ' independently. For example, only a lower bound of 100 gives rows with IDAlbaran of
            ' 100 or more.
            e.Filter.Add("IDAlbaran", FilterOperator.LessThanOrEqual, Me.fwiIdAlbaranHasta.Value, FilterType.Numeric)

            ' Fechas
            e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, Me.fwiFechaDesde.Value, FilterType.Date)
            e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, Me.fwiFechaHasta.Value, FilterType.Date)

            'Cliente
            e.Filter.Add("IDCliente", FilterOperator.Equal, Me.fwiIdCliente.Text, FilterType.NullText)

        Catch ex As Exception
            ' Cancelling stops the query from running with only part of the filter set.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        ' The base class clears the rest first. The two date controls are then cleared through
        ' their TextBox.
        MyBase.OnFilterClearing(e)
        Me.fwiFechaDesde.TextBox.Clear()
        Me.fwiFechaHasta.TextBox.Clear()
    End Sub
#End Region

#Region "Panel de Acciones"
    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Albaran", New ActionProcedure(AddressOf Me.AccionAbrirAlbaran))
    End Sub
    Private Sub AccionAbrirAlbaran()
        ' The form is closed first so the new IDAlbaran filter applies to a freshly opened
        ' instance.
        If ExpertisApp.IsFormOpen("MALB") Then
            ExpertisApp.CloseForm("MALB")
        End If
        ' Reads IDAlbaran from the grid's current row.
        ExpertisApp.OpenForm("MALB", New FilterItem("IDAlbaran", FilterOperator.Equal, CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetValue("IDAlbaran")), Nothing, Nothing)

    End Sub
#End Region

#Region "Metodos"
    ''' <summary>
    ''' ButtonStyle belongs to the column, not the cell, so it is set again on every edit to match
    ''' the current row's flag.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "NFacturaPortes"
                ' If the charge flag is False, the edit is cancelled, so an invoice number can
                ' only be typed where that charge applies.
                If Me.Grid.GetValue("FacturaPortes") = False Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    e.Cancel = True
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                End If
            Case "NFacturaDespacho"
                If Me.Grid.GetValue("FacturaDespacho") = False Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    e.Cancel = True
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                End If
            Case "NFacturaOtros"
                If Me.Grid.GetValue("FacturaOtros") = False Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    e.Cancel = True
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Keeps the raw text for the not-in-list check. If e.Value is Nothing, ToString throws, and
    ''' the message box shows the error.
    ''' </summary>
    Private Sub Grid_UpdatingRecord(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Try
            Select Case e.Column.Key
                Case "NFacturaPortes"
                    Me.valorFacturaPortes = e.Value.ToString()
                Case "NFacturaDespacho"
                    Me.valorFacturaDespacho = e.Value.ToString()
                Case "NFacturaOtros"
                    Me.valorFacturaOtros = e.Value.ToString()
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub Grid_AdvSearchNotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchNotInListEventArgs) Handles Grid.AdvSearchNotInList
        Select Case e.Key
            Case "NFacturaPortes"
                ' Non-empty unmatched text is rejected. An empty or never-set value counts as
                ' equal to String.Empty, so the invoice ID is cleared instead. For example,
                ' erasing "F001" stores "" and sets IDFacturaPortes to DBNull.
                If Me.valorFacturaPortes <> String.Empty Then
                    e.Cancel = True
                Else
                    Me.Grid.SetValue("IDFacturaPortes", DBNull.Value)
                End If
            Case "NFacturaDespacho"
                If Me.valorFacturaDespacho <> String.Empty Then
                    e.Cancel = True
                Else
                    ' Clearing the ID keeps it consistent with the emptied invoice number.
                    Me.Grid.SetValue("IDFacturaDespacho", DBNull.Value)
                End If
            Case "NFacturaOtros"
                If Me.valorFacturaOtros <> String.Empty Then
                    e.Cancel = True
                Else
                    Me.Grid.SetValue("IDFacturaOtros", DBNull.Value)
                End If
        End Select
    End Sub
#End Region


End Class
