Namespace Global.Cyrinex.Expertis.Business.BC3

    ''' <summary>
    ''' The reading of a budget exchange file (FIEBDC-3, "BC3") into a project budget (042
    ''' MntoObraPresup, "Importar de fichero BC3"). The screen hands over the file's records, one an
    ''' element: "~V" (header, not needed), "~C" concepts (code|unit|summary|price|date|type), "~D"
    ''' breakdowns (parent|child\factor\yield\...), "~T" texts (code|text) and "~M" measurements
    ''' (parent\child|position|total|type\comment\units\length\width\height\...); fields are separated
    ''' by "|", sub-fields by "\". The root ("##") and chapters ("#") and every concept with a
    ''' breakdown become the budget's works, below their parent; the basic concepts of a work's
    ''' breakdown become its lines by their type (1 labour: MOD, 2 machinery: work centres, 3 and
    ''' others: materials), each kind as chosen; a work's measurement gives its quantity and, as
    ''' chosen, its measurement lines.
    ''' </summary>
    Public Class Local_C

        ''' <summary>
        ''' The records and the choices of the import. The works are always read (the lines hang on
        ''' them), so the third choice (the screen passes its materials check there) decides nothing.
        ''' </summary>
        <Serializable()> Public Class DataLecturaFichero
            Public Registros As String()
            Public IDPresup As Integer
            Public Materiales As Boolean
            Public ManoObra As Boolean
            Public Centros As Boolean
            Public Mediciones As Boolean

            Public Sub New(ByVal Registros As String(), ByVal IDPresup As Integer, ByVal Trabajos As Boolean, ByVal Materiales As Boolean, ByVal ManoObra As Boolean, ByVal Centros As Boolean, ByVal Mediciones As Boolean)
                Me.Registros = Registros
                Me.IDPresup = IDPresup
                Me.Materiales = Materiales
                Me.ManoObra = ManoObra
                Me.Centros = Centros
                Me.Mediciones = Mediciones
            End Sub
        End Class

        Private Class Lectura
            Public Data As DataLecturaFichero
            Public Conceptos As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)
            Public Textos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Public Hijos As New Dictionary(Of String, List(Of String()))(StringComparer.OrdinalIgnoreCase)
            Public Medidas As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)
            Public Raices As New List(Of String)
            Public IDTipoObra As Object
            Public Secuencia As Integer
            Public Trabajos As DataTable
            Public Materiales As DataTable
            Public ManoObra As DataTable
            Public Centros As DataTable
            Public Medicion As DataTable
        End Class

        ''' <summary>A concept's code without its chapter marks ("#", "##").</summary>
        Private Shared Function Codigo(ByVal valor As String) As String
            Return valor.Trim.TrimEnd("#"c)
        End Function

        Private Shared Function Numero(ByVal valor As String) As Double
            Dim d As Double
            If Double.TryParse(valor.Trim, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then Return d
            Return 0
        End Function

        Private Shared Function Campo(ByVal campos As String(), ByVal i As Integer) As String
            If i < campos.Length Then Return campos(i)
            Return String.Empty
        End Function

        <Task()> Public Shared Sub LecturaFichero(ByVal data As DataLecturaFichero, ByVal services As ServiceProvider)
            Dim l As New Lectura
            l.Data = data
            Dim hijosDe As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each registro As String In data.Registros
                Dim campos As String() = registro.Replace(vbCr, String.Empty).Replace(vbLf, String.Empty).Split("|"c)
                Select Case campos(0).Trim.ToUpperInvariant
                    Case "~C"
                        For Each cod As String In Campo(campos, 1).Split("\"c)
                            If cod.Trim.Length = 0 Then Continue For
                            l.Conceptos(Codigo(cod)) = campos
                            If cod.Trim.EndsWith("##") Then l.Raices.Add(Codigo(cod))
                        Next
                    Case "~T"
                        l.Textos(Codigo(Campo(campos, 1))) = Campo(campos, 2)
                    Case "~D"
                        Dim padre As String = Codigo(Campo(campos, 1))
                        Dim partes As String() = Campo(campos, 2).Split("\"c)
                        Dim lista As New List(Of String())
                        For i As Integer = 0 To partes.Length - 3 Step 3
                            If partes(i).Trim.Length = 0 Then Continue For
                            lista.Add(New String() {Codigo(partes(i)), partes(i + 1), partes(i + 2)})
                            hijosDe.Add(Codigo(partes(i)))
                        Next
                        l.Hijos(padre) = lista
                    Case "~M"
                        Dim par As String() = Campo(campos, 1).Split("\"c)
                        If par.Length >= 2 Then l.Medidas(Codigo(par(0)) & "\" & Codigo(par(1))) = campos
                End Select
            Next
            ' Without a root mark, the roots are the broken-down concepts that no other concept holds.
            If l.Raices.Count = 0 Then
                For Each padre As String In l.Hijos.Keys
                    If Not hijosDe.Contains(padre) Then l.Raices.Add(padre)
                Next
            End If

            Dim cab As DataTable = New Obra.ObraPresupCabecera().SelOnPrimaryKey(data.IDPresup)
            If cab.Rows.Count > 0 Then l.IDTipoObra = cab.Rows(0)("IDTipoObra")
            l.Trabajos = New Obra.ObraTrabajoPresup().AddNew
            l.Materiales = New Obra.ObraPresupMaterial().AddNew
            l.ManoObra = New Obra.ObraPresupMOD().AddNew
            l.Centros = New Obra.ObraPresupCentro().AddNew
            l.Medicion = New Obra.ObraPresupMedicion().AddNew

            For Each raiz As String In l.Raices
                ' The root ("##") is the budget itself: its chapters are the first level.
                If l.Hijos.ContainsKey(raiz) Then
                    For Each hijo As String() In l.Hijos(raiz)
                        NuevoTrabajo(l, raiz, hijo(0), Nothing, 0, Numero(hijo(2)))
                    Next
                End If
            Next

            Dim bo As New Obra.ObraTrabajoPresup
            bo.Update(l.Trabajos)
            If data.Materiales Then
                Dim mat As New Obra.ObraPresupMaterial
                mat.Update(l.Materiales)
            End If
            If data.ManoObra Then
                Dim md As New Obra.ObraPresupMOD
                md.Update(l.ManoObra)
            End If
            If data.Centros Then
                Dim cen As New Obra.ObraPresupCentro
                cen.Update(l.Centros)
            End If
            If data.Mediciones Then
                Dim med As New Obra.ObraPresupMedicion
                med.Update(l.Medicion)
            End If
            ' The works' amounts are accumulated from their lines.
            ProcessServer.ExecuteTask(Of Integer)(AddressOf Obra.ObraPresupCabecera.RecalcularPresupuesto, data.IDPresup, services)
        End Sub

        ''' <summary>
        ''' A work of the budget for concept "codigo" below "padre" (a work row, Nothing at the first
        ''' level), with its quantity: its measurement's total, else the breakdown's yield (1 if none).
        ''' </summary>
        Private Shared Sub NuevoTrabajo(ByVal l As Lectura, ByVal codPadre As String, ByVal codigo As String, ByVal padre As DataRow, ByVal nivel As Integer, ByVal rendimiento As Double)
            Dim c As String() = Nothing
            l.Conceptos.TryGetValue(codigo, c)
            Dim medida As String() = Nothing
            Dim q As Double = If(rendimiento = 0, 1, rendimiento)
            If l.Medidas.TryGetValue(codPadre & "\" & codigo, medida) AndAlso Length(Campo(medida, 3)) > 0 Then q = Numero(Campo(medida, 3))
            Dim precio As Double = If(c Is Nothing, 0, Numero(Campo(c, 4)))

            Dim dr As DataRow = l.Trabajos.NewRow
            l.Secuencia += 1
            dr("IDTrabajoPresup") = AdminData.GetAutoNumeric
            dr("IDPresup") = l.Data.IDPresup
            dr("IDTipoObra") = l.IDTipoObra
            dr("CodTrabajo") = codigo
            dr("DescTrabajo") = If(c Is Nothing, codigo, Left(Campo(c, 3), 300))
            If padre IsNot Nothing Then
                dr("IDTrabajoPresupPadre") = padre("IDTrabajoPresup")
            End If
            dr("Nivel") = nivel
            dr("Secuencia") = l.Secuencia
            dr("TipoLinea") = If(c IsNot Nothing AndAlso Campo(c, 1).Trim.EndsWith("#"), enumTipoLineaTrabajo.tltCapitulo, enumTipoLineaTrabajo.tltTrabajo)
            dr("QPresup") = q
            dr("QUnidad") = 1
            If c IsNot Nothing AndAlso Length(Campo(c, 2)) > 0 Then dr("IDUdMedida") = Left(Campo(c, 2).Trim, 10)
            dr("ImpPresupTrabajoA") = precio
            dr("ImpPresupTrabajoVentaA") = precio
            dr("ImpPresupQTrabajoA") = precio * q
            dr("ImpPresupQTrabajoVentaA") = precio * q
            dr("NoAcumular") = False
            Dim texto As String = Nothing
            If l.Textos.TryGetValue(codigo, texto) Then dr("Texto") = texto
            l.Trabajos.Rows.Add(dr)

            If medida IsNot Nothing Then NuevasMediciones(l, dr, medida)

            If Not l.Hijos.ContainsKey(codigo) Then Exit Sub
            For Each hijo As String() In l.Hijos(codigo)
                Dim ch As String() = Nothing
                l.Conceptos.TryGetValue(hijo(0), ch)
                Dim factor As Double = Numero(hijo(1))
                Dim qUnidad As Double = If(factor = 0, 1, factor) * Numero(hijo(2))
                If l.Hijos.ContainsKey(hijo(0)) OrElse (ch IsNot Nothing AndAlso Campo(ch, 1).Trim.EndsWith("#")) Then
                    NuevoTrabajo(l, codigo, hijo(0), dr, nivel + 1, Numero(hijo(2)))
                Else
                    NuevoConcepto(l, dr, hijo(0), ch, qUnidad)
                End If
            Next
        End Sub

        ''' <summary>A basic concept of a work's breakdown, as a line of the kind its type gives.</summary>
        Private Shared Sub NuevoConcepto(ByVal l As Lectura, ByVal trabajo As DataRow, ByVal codigo As String, ByVal c As String(), ByVal qUnidad As Double)
            Dim desc As String = If(c Is Nothing, codigo, Campo(c, 3))
            Dim precio As Double = If(c Is Nothing, 0, Numero(Campo(c, 4)))
            Dim qTrabajo As Double = CDbl(trabajo("QPresup"))
            Dim q As Double = qUnidad * qTrabajo
            Dim dr As DataRow
            Select Case If(c Is Nothing, String.Empty, Campo(c, 6).Trim)
                Case "1"
                    dr = l.ManoObra.NewRow
                    dr("IDLineaMOD") = AdminData.GetAutoNumeric
                    dr("IDCategoria") = codigo
                    dr("DescCategoria") = desc
                    dr("HorasPresupMod") = q
                    dr("TasaPresupModA") = precio
                    dr("ImpPresupModA") = precio * q
                    dr("ImpPresupModVentaA") = precio * q
                Case "2"
                    dr = l.Centros.NewRow
                    dr("IDLineaCentro") = AdminData.GetAutoNumeric
                    dr("IDCentro") = codigo
                    dr("DescCentro") = desc
                    dr("HorasPresupCentro") = q
                    dr("TasaPresupCentroA") = precio
                    dr("ImpPresupCentroA") = precio * q
                    dr("ImpPresupCentroVentaA") = precio * q
                Case Else
                    dr = l.Materiales.NewRow
                    dr("IDLineaMaterial") = AdminData.GetAutoNumeric
                    dr("IDMaterial") = codigo
                    dr("DescMaterial") = desc
                    dr("QUnidad") = qUnidad
                    dr("QPresup") = q
                    dr("PrecioPresupMatA") = precio
                    dr("ImpPresupMatA") = precio * q
                    dr("ImpPresupMatVentaA") = precio * q
            End Select
            dr("IDPresup") = l.Data.IDPresup
            dr("IDTrabajoPresup") = trabajo("IDTrabajoPresup")
            dr("CodTrabajo") = trabajo("CodTrabajo")
            dr("QPresupTrabajo") = qTrabajo
            dr("PrecioVentaA") = precio
            If dr.Table Is l.ManoObra OrElse dr.Table Is l.Centros Then dr("HorasUnidad") = qUnidad
            dr("TipoIncremento") = 0
            dr.Table.Rows.Add(dr)
        End Sub

        ''' <summary>The lines of a work's measurement (type\comment\units\length\width\height, six a line).</summary>
        Private Shared Sub NuevasMediciones(ByVal l As Lectura, ByVal trabajo As DataRow, ByVal medida As String())
            Dim partes As String() = Campo(medida, 4).Split("\"c)
            For i As Integer = 0 To partes.Length - 6 Step 6
                Dim unidades As Double = Numero(partes(i + 2)), largo As Double = Numero(partes(i + 3))
                Dim ancho As Double = Numero(partes(i + 4)), alto As Double = Numero(partes(i + 5))
                Dim dr As DataRow = l.Medicion.NewRow
                dr("IDMedicion") = AdminData.GetAutoNumeric
                dr("IDPresup") = l.Data.IDPresup
                dr("IDTrabajoPresup") = trabajo("IDTrabajoPresup")
                dr("Descripcion") = partes(i + 1)
                dr("QPI") = unidades
                dr("Largo") = largo
                dr("Ancho") = ancho
                dr("Alto") = alto
                ' A blank dimension counts as 1, as the format's partial product does.
                dr("Total") = If(unidades = 0, 1, unidades) * If(largo = 0, 1, largo) * If(ancho = 0, 1, ancho) * If(alto = 0, 1, alto)
                l.Medicion.Rows.Add(dr)
            Next
        End Sub

    End Class

End Namespace
