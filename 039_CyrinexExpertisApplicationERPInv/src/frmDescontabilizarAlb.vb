''' <summary>
''' Undoes the posting of purchase or sales delivery note lines (the posting screens' Descontabilizar
''' action): shows the journal lines that posted them and, on Aceptar, removes them and recomputes
''' each line's posting state, unless one of them falls in a closed period or fiscal year.
''' </summary>
Public Class frmDescontabilizarAlb

    ''' <summary>
    ''' Set through LineasAlbaran and TipoCircuito before the form loads; Load reads them.
    ''' </summary>
    Private mLineasAlbaran As List(Of Object)
    Private mTipoCircuito As Cyrinex.Expertis.Business.BusinessEnum.Circuito
    Private mApuntesDescontabilizar As DataTable

    Private Sub frmDescontabilizarAlb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadGrids()
        End If
    End Sub

    Private Sub LoadGrids()
        Dim data As New Cyrinex.Expertis.Business.Financiero.DataLineasDescontabilizarAlbaran(Me.mLineasAlbaran.ToArray, Me.mTipoCircuito)
        Me.mApuntesDescontabilizar = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Financiero.DataLineasDescontabilizarAlbaran, DataTable)( _
                    AddressOf Cyrinex.Expertis.Business.Financiero.DescontabilizacionAlbaran.GetLineasDescontabilizar, data)

        Me.GrdApuntes.DataSource = mApuntesDescontabilizar
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Try
            ' Only what is posted in an open period is undone: one line in a closed month or fiscal
            ' year stops the whole batch.
            Dim oRows As List(Of DataRow) = mApuntesDescontabilizar.AsEnumerable.Where(Function(a) Not a.IsNull("MesCierre") OrElse CBool(a("EjercicioCerrado") <> 0)).ToList
            If (oRows.Count > 0) Then
                ExpertisApp.GenerateMessage("Existen Albaranes contabilizados en un período cerrado. No se pueden descontabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim oData As New Cyrinex.Expertis.Business.Financiero.DataDescontabilizacion(mApuntesDescontabilizar, -1)
            If Me.mTipoCircuito = Cyrinex.Expertis.Business.BusinessEnum.Circuito.Compra Then
                ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Financiero.DataDescontabilizacion)( _
                                AddressOf Cyrinex.Expertis.Business.Financiero.ContabilizacionAlbaranCompra.Descontabilizar, oData)
            Else
                ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Financiero.DataDescontabilizacion)( _
                                AddressOf Cyrinex.Expertis.Business.Financiero.ContabilizacionAlbaranVenta.Descontabilizar, oData)
            End If

            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The delivery note lines (IDLineaAlbaran) whose posting is undone.
    ''' </summary>
    Public WriteOnly Property LineasAlbaran() As List(Of Object)
        Set(ByVal value As List(Of Object))
            mLineasAlbaran = value
        End Set
    End Property

    ''' <summary>
    ''' Purchase (Compra) or sales (Venta) delivery notes.
    ''' </summary>
    Public Property TipoCircuito() As Cyrinex.Expertis.Business.BusinessEnum.Circuito
        Get
            Return mTipoCircuito
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.BusinessEnum.Circuito)
            mTipoCircuito = value
        End Set
    End Property

End Class
