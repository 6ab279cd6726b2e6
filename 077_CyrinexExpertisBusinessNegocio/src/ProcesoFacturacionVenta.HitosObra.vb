Option Compare Text

Partial Public Class ProcesoFacturacionVenta

    ''' <summary>
    ''' An empty proposal of projects' billing milestones (078 PrcFacturacionHitosObra): the invoices and
    ''' lines of a delivery note's invoicing, each line with the project, job and milestone (IDVencimiento
    ''' of tbObraTrabajoFacturacion) it invoices.
    ''' </summary>
    Public Shared Function NuevaPropuestaHitosObra() As ResultFacturacion
        Dim r As New ResultFacturacion
        r.PropuestaFacturas = NuevaPropuestaFacturas()
        r.PropuestaLineas = NuevaPropuestaLineas()
        r.PropuestaLineas.Columns.Add("IDObra", GetType(Integer))
        r.PropuestaLineas.Columns.Add("IDTrabajo", GetType(Integer))
        r.PropuestaLineas.Columns.Add("IDVencimiento", GetType(Integer))
        Return r
    End Function

End Class
