' Dialog shown before purchase orders are launched from a grid of preview lines: the user picks
' whether to group by supplier and which order counter to use. The counter combo is filled on load
' from the counters for "PedidoCompraCabecera". OK checks the grid lines and, only if every check
' passes, stores the choices in the two read-only properties and closes with OK. Typing a delivery
' date copies it onto every preview line.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BR
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DN
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Engine.Enumeraciones.EstadoDatos
Imports Cyrinex.Expertis.Business.Negocio

Public Class frmLanzarPedido
    Inherits FormBase

    ''' <summary>
    ''' Set only when OK passes validation; the caller reads it through IDContador after the dialog
    ''' closes.
    ''' </summary>
    Private mIDContador As String
    Private mAgruparPorProveedor As Boolean

    Private Sub frmLanzarPedido_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optAgruparPorProveedor.Checked = True
        Me.cboContador.DataSource = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDt, "PedidoCompraCabecera")
    End Sub

    Public ReadOnly Property AgruparPorProveedor() As Boolean
        Get
            Return mAgruparPorProveedor
        End Get
    End Property

    Public ReadOnly Property IDContador() As String
        Get
            Return mIDContador
        End Get
    End Property

    Private Sub cmbOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOK.Click
        If Me.jngPrevio.RecordCount > 0 Then
            Dim Error1 As Boolean

            ' Commits pending grid edits into the DataSource so the checks below see the current
            ' values.
            Me.jngPrevio.UpdateData()

            Dim oCntGest As New Business.Negocio.CentroGestion
            Dim dtCntgest As DataTable
            Dim i As Integer
            Dim dt As DataTable = Me.jngPrevio.DataSource
            Dim drSel As DataRow()
            Dim drCurr As DataRow
            Dim dv As DataView
            Dim dtIDContador As DataTable

            ' The first row's management centre supplies the reference counter for the comparison
            ' in the grouping check.
            dtCntgest = oCntGest.SelOnPrimaryKey(dt.Rows(0).Item("IDCentroGestion"))

            dv = New DataView(dt)
            dv.Sort = "IDProveedor"
            ' Sorting and calling Find with DBNull.Value returns the index of a row whose key is
            ' null, or -1 if there is none. The checks run in the order supplier, date, warehouse,
            ' so only the first missing field is reported.
            i = dv.Find(DBNull.Value)

            If i >= 0 Then
                Error1 = True
                ExpertisApp.GenerateMessage("El proveedor es obligatorio para todas las líneas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                dv.Sort = "FechaEntrega"
                i = dv.Find(DBNull.Value)

                If i >= 0 Then
                    Error1 = True
                    ExpertisApp.GenerateMessage("La fecha de entrega es obligatoria para todas las líneas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    dv.Sort = "IDAlmacen"
                    i = dv.Find(DBNull.Value)

                    If i >= 0 Then
                        Error1 = True
                        ExpertisApp.GenerateMessage("El almacén es obligatorio para todas las líneas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
            End If

            ' An empty combo text means no counter was chosen. Only then must same-supplier lines
            ' agree on their centre's counter.
            If Not Error1 And Me.optAgruparPorProveedor.Checked And Len(Me.cboContador.Text) = 0 Then

                drSel = dt.Select()
                For i = 0 To drSel.Length - 1
                    drCurr = drSel(i)
                    ' Only rows with row 0's supplier are compared. Example: row 0 has supplier A
                    ' and a centre with counter K1; another A row whose centre uses K2 raises the
                    ' error. Nz makes two null counters compare equal.
                    If drCurr("IDproveedor") = dt.Rows(0).Item("IDProveedor") Then
                        dtIDContador = oCntGest.SelOnPrimaryKey(drCurr("IDCentroGestion"))
                        If Nz(dtIDContador.Rows(0).Item("IDContadorPedidoCompra"), "") <> Nz(dtCntgest.Rows(0).Item("IDContadorPedidoCompra"), "") Then
                            Error1 = True
                            ExpertisApp.GenerateMessage("El contador es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit For
                        End If
                    End If
                Next

            End If

            If Not Error1 Then
                mIDContador = Me.cboContador.Text
                mAgruparPorProveedor = Me.optAgruparPorProveedor.Checked
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Else
            ' An empty grid closes with Abort rather than Cancel, so the caller can tell the two
            ' apart.
            Me.DialogResult = Windows.Forms.DialogResult.Abort
            Me.Close()
        End If
    End Sub

    Private Sub cmbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub fwiFechaEntrega_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiFechaEntrega.TextChanged
        Dim drPrev As DataRow

        If Me.jngPrevio.RecordCount > 0 Then
            For Each drPrev In CType(Me.jngPrevio.DataSource, DataTable).Rows
                ' Text that is not a date clears FechaEntrega on every row.
                If IsDate(Me.fwiFechaEntrega.Value) Then
                    drPrev("FechaEntrega") = Me.fwiFechaEntrega.Value
                Else
                    drPrev("FechaEntrega") = DBNull.Value
                End If
            Next
        End If
    End Sub

End Class
