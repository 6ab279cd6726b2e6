''' <summary>
''' The generation of a forecast's lines (051 frmGenerarLineas) from the lines of another forecast or
''' from sales invoice lines (vNegPrevisionOrigenFactura), moved by some years and changed by some
''' percentages.
''' </summary>
Partial Public Class PrevisionLinea

    ''' <summary>What the generation is asked: destination, source, the lines' filter and the changes.</summary>
    <Serializable()> Public Class DatosGenLinPrev
        Public BorrarLineasActuales As Boolean
        Public OrigenFacturas As Boolean
        Public IDPrevisionDestino As String
        Public Fil As Filter
        Public TipoPrevisionOrigen As enumtpTipoPrevision
        Public TipoPrevisionDestino As enumtpTipoPrevision
        Public IncrementoAños As Integer
        Public IncrementoCantidad As Double
        Public IncrementoPrecio As Double
        Public IncrementoImporte As Double
    End Class

    ''' <summary>What came of it: lines added, lines left out and why.</summary>
    <Serializable()> Public Class ResGeneracionLineasPrevision
        Public Exito As Boolean
        Public NLineasPasadas As Integer
        Public NLineasNoPasadas As Integer
        Public ValoresNulos As Boolean
        Public HayRepeticion As Boolean
    End Class

    ''' <summary>The key columns a line of each forecast type holds.</summary>
    Public Shared Function CamposClave(ByVal tipo As enumtpTipoPrevision) As String()
        Select Case tipo
            Case enumtpTipoPrevision.tpPorArticulo
                Return New String() {"IDArticulo"}
            Case enumtpTipoPrevision.tpPorCliente
                Return New String() {"IDCliente"}
            Case enumtpTipoPrevision.tpArticuloCliente
                Return New String() {"IDArticulo", "IDCliente"}
            Case enumtpTipoPrevision.tpZona
                Return New String() {"IDZona"}
            Case enumtpTipoPrevision.tpClienteTipoFamiliaSubFamilia
                Return New String() {"IDCliente", "IDTipo", "IDFamilia", "IDSubFamilia"}
            Case Else
                Return New String() {"IDCliente", "IDTipo", "IDFamilia", "IDSubFamilia", "IDFormatoEnvase"}
        End Select
    End Function

    <Task()> Public Shared Function GenerarLineasPrevistas(ByVal data As DatosGenLinPrev, ByVal services As ServiceProvider) As ResGeneracionLineasPrevision
        Dim res As New ResGeneracionLineasPrevision
        Dim origen As DataTable
        If data.OrigenFacturas Then
            origen = New BE.DataEngine().Filter("vNegPrevisionOrigenFactura", data.Fil)
        Else
            origen = New PrevisionLinea().Filter(data.Fil)
        End If

        Dim lineas As New PrevisionLinea
        Dim destino As DataTable = lineas.Filter(New FilterItem("IDPrevision", FilterOperator.Equal, data.IDPrevisionDestino))
        If data.BorrarLineasActuales AndAlso destino.Rows.Count > 0 Then
            lineas.Delete(destino)
            destino = lineas.Filter(New FilterItem("IDPrevision", FilterOperator.Equal, data.IDPrevisionDestino))
        End If

        Dim claves() As String = CamposClave(data.TipoPrevisionDestino)
        Dim existentes As New List(Of String)
        For Each dr As DataRow In destino.Rows
            existentes.Add(ClaveLinea(dr, claves))
        Next

        Dim nuevas As DataTable = lineas.AddNew
        For Each drOrigen As DataRow In origen.Rows
            ' The destination's keys must all be there, and a line with the same keys and date must not.
            Dim nula As Boolean = False
            For Each campo As String In claves
                If Not origen.Columns.Contains(campo) OrElse Length(drOrigen(campo)) = 0 Then nula = True
            Next
            If nula OrElse IsDBNull(drOrigen("FechaPrevision")) Then
                res.ValoresNulos = True
                res.NLineasNoPasadas += 1
                Continue For
            End If
            Dim fecha As Date = CDate(drOrigen("FechaPrevision")).AddYears(data.IncrementoAños)
            Dim dr As DataRow = nuevas.NewRow
            dr("IDPrevision") = data.IDPrevisionDestino
            For Each campo As String In claves
                dr(campo) = drOrigen(campo)
            Next
            dr("FechaPrevision") = fecha
            Dim clave As String = ClaveLinea(dr, claves)
            If existentes.Contains(clave) Then
                res.HayRepeticion = True
                res.NLineasNoPasadas += 1
                Continue For
            End If
            existentes.Add(clave)
            If origen.Columns.Contains("IDAlmacen") Then dr("IDAlmacen") = drOrigen("IDAlmacen")
            dr("QPrevista") = Nz(drOrigen("QPrevista"), 0) * (1 + data.IncrementoCantidad / 100)
            If origen.Columns.Contains("PrecioA") Then dr("PrecioA") = Nz(drOrigen("PrecioA"), 0) * (1 + data.IncrementoPrecio / 100)
            If origen.Columns.Contains("ImporteA") Then dr("ImporteA") = Nz(drOrigen("ImporteA"), 0) * (1 + data.IncrementoImporte / 100)
            nuevas.Rows.Add(dr)
            res.NLineasPasadas += 1
        Next

        If nuevas.Rows.Count > 0 Then
            lineas.Update(nuevas)
            res.Exito = True
        End If
        Return res
    End Function

    Private Shared Function ClaveLinea(ByVal dr As DataRow, ByVal claves() As String) As String
        Dim partes As New List(Of String)
        For Each campo As String In claves
            partes.Add(dr(campo) & String.Empty)
        Next
        If Not IsDBNull(dr("FechaPrevision")) Then partes.Add(CDate(dr("FechaPrevision")).ToString("yyyyMMdd"))
        Return String.Join("|", partes.ToArray)
    End Function

End Class
