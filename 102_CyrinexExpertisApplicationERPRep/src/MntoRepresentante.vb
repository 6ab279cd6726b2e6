' A maintenance form for representatives, built on SimpleMnto. On load it gets the default fiscal
' year and limits the accounting-account box to that year's digit count from GetNDigitosAuxiliar.
' On each navigation it requeries the invoices grid for the current IDRepresentante and refreshes
' Grid2 from the row selected in jngTiposFamilias, whose SelectionChanged handler filters Grid2 by
' IdComisionRepresentante. RecordUpdating saves that id before a save so RecordUpdated can find
' the same row again. Option Compare Text makes every string comparison here case-insensitive, so
' a key "IDFAMILIA" also matches "IdFamilia".
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP
Imports Cyrinex.Expertis.Engine

Public Class MntoRepresentante
    Inherits SimpleMnto

    ''' <summary>
    ''' Fiscal-year id set once in Load and reused by FwiCContable_Leave for both the PuntoPorCero
    ''' call and account validation; it stays Nothing in design mode.
    ''' </summary>
    Private mstrIDEjercicio As String
    ''' <summary>
    ''' Written by RecordUpdating and read by RecordUpdated; -1 means no commission row had an id
    ''' before the save.
    ''' </summary>
    Private idComisionRepresentanteUltimo As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub MntoRepresentante_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The guard keeps these business calls from running inside the designer.
        If Not Me.DesignMode Then
            ' Date.MinValue is the date argument given to Predeterminado.
            mstrIDEjercicio = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Cyrinex.Expertis.Business.Financiero.EjercicioContable.Predeterminado, Date.MinValue)
            Me.FwiCContable.MaxLength = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf Cyrinex.Expertis.Business.Financiero.EjercicioContable.GetNDigitosAuxiliar, mstrIDEjercicio)
        End If
    End Sub

    Private Sub MntoRepresentante_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        Try
            Dim ofiFacturas As New Filter(FilterUnionOperator.[And])
            ' Any failure here, such as having no current row, is caught below and shown as a
            ' message rather than stopping navigation.
            ofiFacturas.Add(New StringFilterItem("IDRepresentante", FilterOperator.Equal, CurrentRow("IDRepresentante").ToString))
            Me.jngFacturas.ReQuery(ofiFacturas)

            ' Called directly so Grid2 shows the commission of whatever row jngTiposFamilias has
            ' selected after navigation.
            jngTiposFamilias_SelectionChanged(jngTiposFamilias, New System.EventArgs)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub MntoRepresentante_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        Select Case e.EntityName.ToUpper
            ' Only this entity cancels the base business call; every other entity name goes
            ' through the default handling.
            Case "CLIENTEREPRESENTANTE"
                'usamos motores propios
                e.Cancel = True
        End Select
    End Sub

    Private Sub MntoRepresentante_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        ' Nothing and blank are both treated as "no commission", stored as -1.
        If Not Me.jngTiposFamilias.GetValue("IdComisionRepresentante") Is Nothing AndAlso _
            Me.jngTiposFamilias.GetValue("IdComisionRepresentante").ToString.Trim.Length > 0 Then
            ' The value is converted to Integer implicitly, so a non-numeric value would throw
            ' here.
            idComisionRepresentanteUltimo = Me.jngTiposFamilias.GetValue("IdComisionRepresentante")
        Else
            idComisionRepresentanteUltimo = -1
        End If
    End Sub


    Private Sub MntoRepresentante_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        Dim idComisionRepresentante As Integer

        ' Same read as in RecordUpdating, giving the id of the row selected after the save.
        If Not Me.jngTiposFamilias.GetValue("IdComisionRepresentante") Is Nothing AndAlso _
            Me.jngTiposFamilias.GetValue("IdComisionRepresentante").ToString.Trim.Length > 0 Then
            idComisionRepresentante = Me.jngTiposFamilias.GetValue("IdComisionRepresentante")
        Else
            idComisionRepresentante = -1
        End If

        ' Example: before the save the id was 5 and afterwards the grid sits on 7, so the grid is
        ' searched for 5. If the earlier id was -1 or is unchanged, no search runs.
        If idComisionRepresentanteUltimo <> -1 And idComisionRepresentanteUltimo <> idComisionRepresentante Then
            Dim oColumna As Janus.Windows.GridEX.GridEXColumn = Me.jngTiposFamilias.Columns.Item("IDComisionRepresentante")

            Me.jngTiposFamilias.Find(oColumna, Janus.Windows.GridEX.ConditionOperator.Equal, idComisionRepresentanteUltimo, -1, 1)
        End If

        ' Runs in every case so Grid2 matches the final selection.
        jngTiposFamilias_SelectionChanged(jngTiposFamilias, New System.EventArgs)
    End Sub

    Private Sub FwiCContable_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiCContable.Leave

        ' The typed text is replaced by PuntoPorCero's result for the box's MaxLength and the
        ' fiscal year, before any validation.
        FwiCContable.Text = CommonClasses.CommonMembers.PuntoPorCero(FwiCContable.Text, FwiCContable.MaxLength, mstrIDEjercicio)
        ' An empty account is left as it is and not validated.
        If Engine.[Global].Length(FwiCContable.Text) > 0 Then
            Dim oYTA As New CommonClasses.AltaPlanContable
            ' The representative description goes to ValidaCuentaContable along with the account.
            ' A False result puts focus back on the box.
            If oYTA.ValidaCuentaContable(FwiCContable.Text, mstrIDEjercicio, Me.fwiDescRepresentante.Text, False, "") = False Then
                FwiCContable.Focus()
            End If
        End If

    End Sub

    Private Sub jngClientesArticulos_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngClientesArticulos.UpdatingRecord
        Try

            ' A missing or blank IdArticulo stops the row from being committed.
            If Me.jngClientesArticulos.GetValue("IdArticulo") Is Nothing OrElse Me.jngClientesArticulos.GetValue("IdArticulo").ToString.Trim.Length = 0 Then

                ExpertisApp.GenerateMessage("El campo Artículo es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True

            End If

        Catch ex As Exception

            ' An unexpected error also cancels the commit, so the row is not saved.
            e.Cancel = True
            MessageBox.Show(ex.Message)

        End Try
    End Sub
    Private Sub jngZonasArticulos_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngZonasArticulos.UpdatingRecord
        Try


            ' Same rule as the clients grid, applied to IdTipo.
            If Me.jngZonasArticulos.GetValue("IdTipo") Is Nothing OrElse Me.jngZonasArticulos.GetValue("IdTipo").ToString.Trim.Length = 0 Then

                ExpertisApp.GenerateMessage("El Tipo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True

            End If
        Catch ex As Exception

            ' Errors cancel the commit as well.
            e.Cancel = True
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub jngZonasArticulos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngZonasArticulos.EditingCell
        Try
            With Me.jngZonasArticulos

                ' The family cell can only be edited once the row has a type, and the ellipsis
                ' button is shown only then.
                If e.Column.Key = "IdFamilia" Then
                    If Not .GetValue("IdTipo") Is Nothing AndAlso .GetValue("IdTipo").ToString.Trim <> String.Empty Then
                        'tenemos cargado el tipo: 
                        .Columns("IdFamilia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.BrowseEllipsis
                    Else
                        'no tenemos cargado el tipo
                        e.Cancel = True
                        .Columns("IdFamilia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If

                End If

            End With
        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Narrows the family search to families of the current row's type, in line with the editing
    ''' rule above.
    ''' </summary>
    Private Sub jngZonasArticulos_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles jngZonasArticulos.AdvSearchSetPredefinedFilter
        Try
            If e.Key.ToUpper = "IDFAMILIA" Then
                ' The filter uses the IDTipo of the current row of jngZonasArticulos.
                e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, jngZonasArticulos.GetValue("IDTipo")))

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub jngFacturas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngFacturas.DoubleClick
        Try

            Dim iHitTest As Janus.Windows.GridEX.GridArea
            Dim lIDFactura As Long
            Dim oColumn As Janus.Windows.GridEX.GridEXColumn

            With Me.jngFacturas

                iHitTest = .HitTest()

                ' Only a double-click on a cell of the NFactura column opens the invoice. Other
                ' areas and columns do nothing.
                If iHitTest = Janus.Windows.GridEX.GridArea.Cell Then
                    oColumn = .ColumnFromPoint
                    If Not IsNothing(oColumn) Then
                        If oColumn.Key = "NFactura" Then

                            'muestra la factura de venta
                            lIDFactura = .GetValue(Me.jngFacturas.Columns("IdFactura").Index)
                            Me.Cursor = Cursors.WaitCursor
                            Try
                                ' The sales invoice form opens filtered by the row's IdFactura
                                ' value. The Finally block resets the cursor even if opening
                                ' throws.
                                ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IDFactura", FilterOperator.Equal, lIDFactura), Nothing, Nothing)
                            Finally
                                Me.Cursor = Cursors.Default
                            End Try

                        End If
                    End If
                End If

            End With

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' The same type-before-family rule as jngZonasArticulos, applied to this grid.
    ''' </summary>
    Private Sub jngTiposFamilias_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngTiposFamilias.EditingCell
        Try
            With Me.jngTiposFamilias

                If e.Column.Key = "IdFamilia" Then
                    If Not .GetValue("IdTipo") Is Nothing AndAlso .GetValue("IdTipo").ToString.Trim <> String.Empty Then
                        'tenemos cargado el tipo: 
                        .Columns("IdFamilia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.BrowseEllipsis
                    Else
                        'no tenemos cargado el tipo
                        e.Cancel = True
                        .Columns("IdFamilia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If
                End If

            End With
        Catch ex As Exception

            e.Cancel = True
            MessageBox.Show(ex.Message)

        End Try
    End Sub
    Private Sub jngTiposFamilias_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles jngTiposFamilias.AdvSearchSetPredefinedFilter
        Try
            If e.Key.ToUpper = "IDFAMILIA" Then
                ' The family search is restricted to the selected row's IDTipo.
                e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, jngTiposFamilias.GetValue("IDTipo")))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Drives Grid2 from jngTiposFamilias. It is also called directly after navigation and after
    ''' each save.
    ''' </summary>
    Private Sub jngTiposFamilias_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngTiposFamilias.SelectionChanged
        Try
            Dim ofiComision As New Filter(FilterUnionOperator.[And])

            ' With no commission selected, Grid2 is unbound and adding is turned off, so detail
            ' rows cannot be created without a parent.
            If Me.jngTiposFamilias.GetValue("IdComisionRepresentante") Is Nothing OrElse _
                Me.jngTiposFamilias.GetValue("IdComisionRepresentante").ToString.Trim.Length = 0 Then
                Me.Grid2.DataSource = Nothing
                Me.Grid2.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
            Else
                ' Grid2 is requeried for the rows of the selected IdComisionRepresentante.
                ofiComision.Add(New NumberFilterItem("IdComisionRepresentante", FilterOperator.Equal, Me.jngTiposFamilias.GetValue("IdComisionRepresentante")))
                Me.Grid2.ReQuery(ofiComision)
                ' New Grid2 rows default to Porcentaje False and to the selected commission id,
                ' which links them to their parent row.
                Me.Grid2.Columns("Porcentaje").DefaultValue = False
                Me.Grid2.Columns("IdComisionRepresentante").DefaultValue = Me.jngTiposFamilias.GetValue("IdComisionRepresentante")
                Me.Grid2.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
