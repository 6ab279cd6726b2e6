' Holds an in-memory DataTable of OFControlDudosa rows for one order while the user edits it in a
' grid. ShowDialog reuses the caller's table or creates an empty one, and it takes the
' FactorProduccion default from the highest-sequence route step that has ControlProduccion = 1.
' The Load handler then binds the table to the grid. Data returns the table after the dialog
' closes.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Produccion

Public Class frmDudosasUnbound

    Private mData As DataTable

    Public ReadOnly Property Data() As DataTable
        Get
            Return mData
        End Get
    End Property

    Public Overloads Function ShowDialog(ByVal data As DataTable, ByVal IDOrden As Int32) As System.Windows.Forms.DialogResult
        Me.grid.ViewName = Nothing

        ' A Nothing argument starts an empty table from AddNew. Unlike the rejection form, it gets
        ' no extra description column.
        If data Is Nothing Then
            mData = New OFControlDudosa().AddNew
        Else
            mData = data
        End If

        Dim flt As New Engine.Filter
        flt.Add("IDOrden", IDOrden)
        flt.Add("ControlProduccion", 1)

        Dim dtOrdenRuta As DataTable = New OrdenRuta().Filter(flt, "Secuencia DESC", Nothing)
        ' An empty or Nothing route result leaves new rows with the default factor 1.
        If Not (dtOrdenRuta Is Nothing OrElse dtOrdenRuta.Rows.Count <= 0) Then
            Me.grid.Columns("FactorProduccion").DefaultValue = dtOrdenRuta.Rows(0).Item("FactorProduccion")
        Else
            Me.grid.Columns("FactorProduccion").DefaultValue = 1
        End If

        ' Both columns still take part in new rows but are not shown.
        Me.grid.Columns("FactorProduccion").Visible = False
        Me.grid.Columns("QDudosaUdProduccion").Visible = False

        Return MyBase.ShowDialog()
    End Function

    Private Sub _Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' mData must already be set by ShowDialog when Load runs.
        Me.grid.DataSource = mData
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        mData = CType(grid.DataSource, DataTable)
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
