' Lets the user pick a deposit, shows the IDVino value from its data and sends a new state for it
' through BdgVino.ModificarEstado. Choosing a deposit sets the form's IDDeposito filter, reloads
' the data and runs VerDatos. VerDatos also runs on Load and Navigated. Accepting runs the change
' as a task and closes the form.
Option Compare Text
Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DAConstants
Imports Cyrinex.Expertis.Business.Bodega
Public Class frmModificaEstado
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Property IDDeposito() As String
        Get

        End Get
        Set(ByVal Value As String)
            Me.advIDDeposito.Text = Value
            ' Unlike the selection handler, the setter sets the filter without calling
            ' RetrieveData.
            Me.FilterCriteria = New StringFilterItem("IDDeposito", Value)
        End Set
    End Property
    Private Sub frmModificaEstado_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        VerDatos()
    End Sub

    Private Sub frmModificaEstado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VerDatos()
    End Sub

    Private Sub advIDDeposito_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIDDeposito.SelectionChanged
        Me.FilterCriteria = New StringFilterItem("IDDeposito", Me.advIDDeposito.Text)
        ' Data is reloaded before VerDatos so that it reads the rows of the newly chosen deposit.
        Me.RetrieveData(DataProviderActions.None, Nothing, Nothing)
        VerDatos()
    End Sub

    ''' <summary>
    ''' Reads the rows in IDArticuloAct's data whose IDVino is not null. Exactly one such row
    ''' supplies the value. Zero rows or several rows clear it to DBNull; for example, two matching
    ''' rows leave the value cleared. Nothing is done when there is no data source.
    ''' </summary>
    Private Sub VerDatos()
        If Not Me.IDArticuloAct.DataSource Is Nothing Then
            Dim oTbl As DataTable = CType(Me.IDArticuloAct.DataSource, DataView).Table
            Dim oFil As New IsNullFilterItem("IDVino", False)
            Dim rows As DataRow() = oTbl.Select(oFil.Compose(New AdoFilterComposer))
            If rows.Length = 1 Then
                Me.IDArticuloAct.Value = rows(0).Item("IDVino")
            Else
                Me.IDArticuloAct.Value = DBNull.Value
            End If
        End If
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim IDDep As String = Me.advIDDeposito.Text
        Dim IDEstado As String
        Dim IDArticulo As Guid
        If Length(Me.EstadoNw.Value) > 0 Then IDEstado = CType(Me.EstadoNw.Value, String)
        ' A null value leaves IDArticulo as Guid.Empty.
        If Not IsDBNull(Me.IDArticuloAct.Value) Then IDArticulo = CType(Me.IDArticuloAct.Value, Guid)
        ' With Option Compare Text, the state comparison ignores case. If the state is unchanged
        ' or no deposit is set, nothing runs and the form stays open.
        If Not IDEstado = Me.EstadoAct.Text And Length(IDDep) > 0 Then
            Dim oBdgVino As New BdgVino
            Dim stMod As New BdgVino.StModificarEstado(IDArticulo, IDEstado)
            ExpertisApp.ExecuteTask(Of BdgVino.StModificarEstado)(AddressOf BdgVino.ModificarEstado, stMod)
            Me.Close()
        End If
    End Sub

    Private Sub IDArticuloAct_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IDArticuloAct.ValueChanged

    End Sub
End Class
