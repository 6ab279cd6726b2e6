Partial Public Class ImportacionEstructuraMaterial

    ''' <summary>
    ''' A material line of a job (project or budget, as data.Tipo says) for one component of an
    ''' imported structure (data.IDMaterial, data.Cantidad per unit of the structure): a new line of
    ''' the job with its defaults, the component as material (its rules fill its description,
    ''' units, accounts and prices for the client), its quantity per unit of the job (the
    ''' structure's units times the component's) and its planned or budget quantity for the job's
    ''' quantity; a project line also takes the structure's shipping, billing and billing type.
    ''' The row is returned; the caller adds and saves it.
    ''' </summary>
    <Task()> Public Shared Function ADDMateriales(ByVal data As datosImportacionEstructuraMaterial, ByVal services As ServiceProvider) As DataRow
        Dim bh As BusinessHelper
        Dim campoCantidad As String
        Dim contexto As New BusinessData
        If Length(data.IDCliente) > 0 Then contexto("IDCliente") = data.IDCliente

        If data.Tipo = datosImportacionEstructuraMaterial.enumTipoImportacion.Obras Then
            bh = New ObraMaterial
            campoCantidad = "QPrev"
            contexto("TipoMnto") = data.TipoMnto
        Else
            bh = New ObraPresupMaterial
            campoCantidad = "QPresup"
        End If

        Dim dt As DataTable = bh.AddNewForm
        Dim dr As DataRow = dt.Rows(0)
        If data.Tipo = datosImportacionEstructuraMaterial.enumTipoImportacion.Obras Then
            dr("IDObra") = data.IDObra
            dr("IDTrabajo") = data.IDTrabajo
            dr("Expedible") = data.Expedible
            dr("Facturable") = data.Facturable
            dr("TipoFacturacion") = data.TipoFacturacion
        Else
            dr("IDPresup") = data.IDPresup
            dr("IDTrabajoPresup") = data.IDTrabajo
        End If

        dr = bh.ApplyBusinessRule("IDMaterial", data.IDMaterial, dr, contexto)
        Dim QUnidad As Double = IIf(data.QUnidad = 0, 1, data.QUnidad) * data.Cantidad
        dr = bh.ApplyBusinessRule("QUnidad", QUnidad, dr, contexto)
        dr = bh.ApplyBusinessRule(campoCantidad, QUnidad * IIf(data.QPrevistaTrabajo = 0, 1, data.QPrevistaTrabajo), dr, contexto)
        Return dr
    End Function

End Class
