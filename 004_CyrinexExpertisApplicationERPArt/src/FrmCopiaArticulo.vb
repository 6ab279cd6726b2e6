''' <summary>
''' What is copied with an item besides the item itself (frmGenArticulosCaracts, before it generates
''' the new items): warehouses, suppliers, customers, unit conversions, components and, unless the
''' copies get their own characteristic values (CopiaCaract), the characteristics.
''' </summary>
Public Class FrmCopiaArticulo

    Private mCopiaCaract As Boolean

    ''' <summary>The new items get their own characteristic values, so those are not offered for copying.</summary>
    Public Property CopiaCaract() As Boolean
        Get
            Return mCopiaCaract
        End Get
        Set(ByVal value As Boolean)
            mCopiaCaract = value
            Me.chkCaracteristicas.Visible = Not value
        End Set
    End Property

    ''' <summary>The choices made (read after the dialog closes with OK).</summary>
    Public ReadOnly Property DatosACopiar() As Cyrinex.Expertis.Business.Negocio.Articulo.InfoCopiaArticulo
        Get
            Dim info As New Cyrinex.Expertis.Business.Negocio.Articulo.InfoCopiaArticulo
            info.Almacenes = Me.chkAlmacenes.Checked
            info.Proveedores = Me.chkProveedores.Checked
            info.Clientes = Me.chkClientes.Checked
            info.UnidadesAB = Me.chkUnidades.Checked
            info.Estructura = Me.chkEstructura.Checked
            info.Caracteristicas = Not mCopiaCaract AndAlso Me.chkCaracteristicas.Checked
            Return info
        End Get
    End Property

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
