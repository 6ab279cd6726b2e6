''' <summary>
''' The measurements of a certified work line: each line's length, width and height give its total
''' (the dimensions given multiplied); the lines' totals are the certified line's. Accepting leaves
''' them in the screen's measurements and returns their total.
''' </summary>
Public Class frmMedicionesCertificacion
    Inherits DialogoObra

    Public ReadOnly txtCertificacion As New System.Windows.Forms.TextBox With {.ReadOnly = True}
    Public ReadOnly txtTrabajo As New System.Windows.Forms.TextBox With {.ReadOnly = True}
    Public ReadOnly txtQPrev As New System.Windows.Forms.TextBox With {.ReadOnly = True}
    Public ReadOnly grdMediciones As New DataGridView With {.Name = "grdMediciones", .Dock = DockStyle.Bottom, .Height = 230}

    Public Sub New()
        MyBase.New()
        Me.Text = "Mediciones de la Certificación"
        Me.ClientSize = New System.Drawing.Size(560, 400)
        AddCampo("Certificación", "txtCertificacion", txtCertificacion)
        AddCampo("Trabajo", "txtTrabajo", txtTrabajo)
        AddCampo("Cantidad prevista", "txtQPrev", txtQPrev)
        Me.Controls.Add(grdMediciones)
    End Sub

    Public Function AbrirMediciones(ByVal IDLineaCertificacionTrabajo As Integer, ByVal IDCertificacion As Integer, ByVal NCertificacion As Object, _
                                    ByVal DescCertificacion As Object, ByVal IDTrabajo As Integer, ByVal CodTrabajo As Object, ByVal DescTrabajo As Object, _
                                    ByVal QPrev As Object, ByVal TipoCertificacion As Object, ByVal AllowAddNew As Janus.Windows.GridEX.InheritableBoolean, _
                                    ByVal dvMediciones As DataView, ByRef dblTotal As Double) As DialogResult
        txtCertificacion.Text = NCertificacion & " - " & DescCertificacion
        txtTrabajo.Text = CodTrabajo & " - " & DescTrabajo
        txtQPrev.Text = Nz(QPrev, 0).ToString
        grdMediciones.AllowUserToAddRows = (AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True)
        grdMediciones.AllowUserToDeleteRows = grdMediciones.AllowUserToAddRows
        grdMediciones.ReadOnly = Not grdMediciones.AllowUserToAddRows
        dvMediciones.AllowNew = grdMediciones.AllowUserToAddRows
        grdMediciones.DataSource = dvMediciones
        Dim resultado As DialogResult = Me.ShowDialog()
        If resultado = DialogResult.OK Then
            grdMediciones.EndEdit()
            dblTotal = 0
            For Each drv As DataRowView In dvMediciones
                Dim dr As DataRow = drv.Row
                If dr.RowState = DataRowState.Added Then
                    If Length(dr("IDLineaCertificacion")) = 0 Then dr("IDLineaCertificacion") = BusinessHelper.CreateBusinessObject("ObraCertificacionMedicion").AddNewForm().Rows(0)("IDLineaCertificacion")
                    dr("IDLineaCertificacionTrabajo") = IDLineaCertificacionTrabajo
                    dr("IDCertificacion") = IDCertificacion
                    dr("IDTrabajo") = IDTrabajo
                    If Length(TipoCertificacion) > 0 AndAlso dr.Table.Columns.Contains("IDTipoCertificacion") Then dr("IDTipoCertificacion") = TipoCertificacion
                End If
                Dim dblLinea As Double = 1
                Dim blnDimension As Boolean
                For Each campo As String In New String() {"Largo", "Ancho", "Alto"}
                    If Length(dr(campo)) > 0 Then dblLinea *= CDbl(dr(campo)) : blnDimension = True
                Next
                If blnDimension Then dr("Total") = dblLinea
                dblTotal += Nz(dr("Total"), 0)
            Next
        End If
        Return resultado
    End Function

End Class
