''' <summary>
''' Helpers the screens share: account codes of the chart (point for zeros, description, generated
''' code, analytics), enum descriptions, marked records of the server checks, year combos, locking
''' of a screen's data, line order of document grids, process logs, files and number formats.
''' </summary>
Public Module CommonMembers

#Region " Cuentas contables "

    ''' <summary>
    ''' Turns an account typed with a point (or comma) into a full-length code: the first point is
    ''' widened into the zeros that bring the code to NDigitos characters ("43.1" with 8 digits gives
    ''' "43000001"); any later point or comma becomes a single zero. A code without a point comes
    ''' back as it is. With no digit count (0 or less), the count is the DigitosAuxiliar of the
    ''' exercise IDEjercicio.
    ''' </summary>
    Public Function PuntoPorCero(ByVal Cuenta As String, ByVal NDigitos As Integer, Optional ByVal IDEjercicio As String = Nothing) As String
        If Cuenta Is Nothing Then Return Cuenta

        Dim Separador As String = String.Empty
        If InStr(Cuenta, ".") > 0 Then
            Separador = "."
        ElseIf InStr(Cuenta, ",") > 0 Then
            Separador = ","
        End If
        If Separador.Length = 0 Then Return Cuenta

        If NDigitos <= 0 AndAlso Engine.Length(IDEjercicio) > 0 Then
            NDigitos = DigitosAuxiliar(IDEjercicio)
        End If

        ' The separator itself counts as one of the characters it replaces.
        Dim Ceros As Integer = Math.Max(0, NDigitos - Len(Cuenta) + 1)
        Cuenta = Replace(Cuenta, Separador, New String("0"c, Ceros), 1, 1)
        Cuenta = Replace(Replace(Cuenta, ".", "0"), ",", "0")
        Return Cuenta
    End Function

    ''' <summary>
    ''' The auxiliary digits (length of the accounts) of an accounting exercise, 0 when the exercise
    ''' is unknown.
    ''' </summary>
    Private Function DigitosAuxiliar(ByVal IDEjercicio As String) As Integer
        Dim dt As DataTable = New Engine.BE.DataEngine().Filter("tbMaestroEjercicio", New Engine.StringFilterItem("IDEjercicio", IDEjercicio))
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0
        Return CInt(Engine.Nz(dt.Rows(0)("DigitosAuxiliar"), 0))
    End Function

    ''' <summary>
    ''' The row of an account in the chart of an exercise, Nothing when it is not there.
    ''' </summary>
    Private Function CuentaPlanContable(ByVal IDEjercicio As String, ByVal IDCContable As String) As DataRow
        If Engine.Length(IDEjercicio) = 0 OrElse Engine.Length(IDCContable) = 0 Then Return Nothing
        Dim f As New Engine.Filter
        f.Add(New Engine.StringFilterItem("IDEjercicio", IDEjercicio))
        f.Add(New Engine.StringFilterItem("IDCContable", IDCContable))
        Dim dt As DataTable = New Engine.BE.DataEngine().Filter("tbPlanContable", f)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' The description of an account in the chart of an exercise; an empty string when the
    ''' account is not in that chart.
    ''' </summary>
    Public Function DescripcionCContable(ByVal IDEjercicio As String, ByVal IDCContable As String) As String
        Dim dr As DataRow = CuentaPlanContable(IDEjercicio, IDCContable)
        If dr Is Nothing Then Return String.Empty
        Return dr("DescCContable") & String.Empty
    End Function

    ''' <summary>
    ''' Builds the account of an entity (bank, customer, supplier, article...) from the prefix that
    ''' the parameters give for its kind of code, padding the entity's numeric code with zeros to
    ''' the auxiliary digits of the exercise: prefix "572" and code "3" with 8 digits give
    ''' "57200003"; a code longer than the room left keeps its rightmost digits. A code that is not
    ''' a number is refused with a message. No prefix, or an unknown exercise, gives an empty string.
    ''' </summary>
    Public Function GeneraCContable(ByVal Codigo As String, ByVal IDEjercicio As String, ByVal TipoCodigo As Business.BusinessEnum.enumTipoCodigo) As String
        Dim p As New Business.General.Parametro
        Dim Prefijo As String = String.Empty
        Dim Entidad As String = String.Empty

        Select Case TipoCodigo
            Case Business.BusinessEnum.enumTipoCodigo.Articulo
                Prefijo = p.CCArticulo() : Entidad = "Artículo"
            Case Business.BusinessEnum.enumTipoCodigo.Cliente
                Prefijo = p.CCCliente() : Entidad = "Cliente"
            Case Business.BusinessEnum.enumTipoCodigo.EfectosCliente
                Prefijo = p.CCEfectosCliente() : Entidad = "Cliente"
            Case Business.BusinessEnum.enumTipoCodigo.EfectosGestionCobros
                Prefijo = p.CCEfectosGestionCobros() : Entidad = "Cliente"
            Case Business.BusinessEnum.enumTipoCodigo.EfectosCartera
                Prefijo = p.CCEfectosCartera() : Entidad = "Cliente"
            Case Business.BusinessEnum.enumTipoCodigo.Anticipos
                Prefijo = p.CCClienteAnticipo() : Entidad = "Cliente"
            Case Business.BusinessEnum.enumTipoCodigo.ClienteGrupo
                Prefijo = p.CCClienteGrupo() : Entidad = "Cliente"
            Case Business.BusinessEnum.enumTipoCodigo.Proveedor
                Prefijo = p.CCProveedor() : Entidad = "Proveedor"
            Case Business.BusinessEnum.enumTipoCodigo.ProveedorGrupo
                Prefijo = p.CCProveedorGrupo() : Entidad = "Proveedor"
            Case Business.BusinessEnum.enumTipoCodigo.EfectosProveedor
                Prefijo = p.CCEfectosProveedor() : Entidad = "Proveedor"
            Case Business.BusinessEnum.enumTipoCodigo.BancoPropio
                Prefijo = p.CCBanco() : Entidad = "Banco"
        End Select

        If Not IsNumeric(Codigo) Then
            Engine.UI.ExpertisApp.GenerateMessage("El código de | no es un número. No se puede crear automáticamente una cuenta contable.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation, Entidad)
            Return String.Empty
        End If
        If Engine.Length(Prefijo) = 0 Then Return String.Empty

        Dim Digitos As Integer = DigitosAuxiliar(IDEjercicio)
        If Digitos = 0 Then Return String.Empty

        Dim Hueco As Integer = Math.Max(0, Digitos - Len(Prefijo))
        If Len(Codigo) > Hueco Then
            Codigo = Right(Codigo, Hueco)
        Else
            Codigo = New String("0"c, Hueco - Len(Codigo)) & Codigo
        End If
        Return Prefijo & Codigo
    End Function

    ''' <summary>
    ''' Whether the analytic breakdown of a line may be opened for an account: true when the
    ''' account is analytic in the chart of the exercise, or when the parameters make every account
    ''' analytic. Otherwise the user is told and false comes back.
    ''' </summary>
    Public Function ComprobarAnaliticaCuentas(ByVal IDCContable As Object, ByVal IDEjercicio As Object) As Boolean
        If New Business.General.Parametro().CAnaliticTipo() Then Return True

        Dim dr As DataRow = CuentaPlanContable(IDEjercicio & String.Empty, IDCContable & String.Empty)
        If Not dr Is Nothing AndAlso CBool(Engine.Nz(dr("Analitica"), False)) Then Return True

        If Engine.Length(IDCContable) = 0 Then
            Engine.UI.ExpertisApp.GenerateMessage("La línea no tiene Cuenta Contable.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        Else
            Engine.UI.ExpertisApp.GenerateMessage("La Cuenta Contable | no es analítica en el ejercicio |.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation, IDCContable & String.Empty, IDEjercicio & String.Empty)
        End If
        Return False
    End Function

    ''' <summary>
    ''' The entry types (tbMaestroTipoApunte: IDTipoApunte, DescTipoApunte) for combos and value
    ''' lists, ordered by type; with SoloSistema only the system types.
    ''' </summary>
    Public Function ConstruirEnumeradoTipoApunte(ByVal SoloSistema As Boolean) As DataView
        Dim f As New Engine.Filter
        If SoloSistema Then f.Add(New Engine.BooleanFilterItem("Sistema", True))
        Dim dt As DataTable = New Engine.BE.DataEngine().Filter("tbMaestroTipoApunte", f, "IDTipoApunte, DescTipoApunte", "IDTipoApunte")
        Return dt.DefaultView
    End Function

    ''' <summary>
    ''' Opens the analytic breakdown of one entry line: the rows of dtAnalitica that belong to the
    ''' line (IDApunte, IDLinea or ID, whichever the table has, equal to IDApunte) are shown and,
    ''' unless SoloLectura, edited in place; a percentage fills the amount out of Importe and an
    ''' amount fills the percentage. With ValidarImporte the breakdown must add up to 100 % before
    ''' it is accepted. Cancel leaves the rows as they were.
    ''' </summary>
    Public Sub AbrirFormularioDiarioAnalitica(ByVal TipoAnalitica As Business.BusinessEnum.enumtaTipoAnalitica, ByVal CuentaAnalitica As Boolean, _
                                                     ByVal IDCContable As String, ByVal Descripcion As String, ByVal Importe As Double, ByVal DH As String, _
                                                     ByVal dtAnalitica As DataTable, ByVal Fecha As Date, ByVal IDApunte As Object, _
                                                     Optional ByVal ValidarImporte As Boolean = True, Optional ByVal SoloLectura As Boolean = False)
        AbrirFormularioDiarioAnalitica(TipoAnalitica, CuentaAnalitica, IDCContable, Descripcion, Importe, DH, dtAnalitica, _
                                       Engine.UI.ExpertisApp.Traslate("Desglose Analítico"), Fecha, IDApunte, ValidarImporte, SoloLectura)
    End Sub

    ''' <summary>
    ''' The same breakdown, under the window title Titulo.
    ''' </summary>
    Public Sub AbrirFormularioDiarioAnalitica(ByVal TipoAnalitica As Business.BusinessEnum.enumtaTipoAnalitica, ByVal CuentaAnalitica As Boolean, _
                                                     ByVal IDCContable As String, ByVal Descripcion As String, ByVal Importe As Double, ByVal DH As String, _
                                                     ByVal dtAnalitica As DataTable, ByVal Titulo As String, ByVal Fecha As Date, ByVal IDApunte As Object, _
                                                     ByVal ValidarImporte As Boolean, ByVal SoloLectura As Boolean)
        If dtAnalitica Is Nothing Then
            Engine.UI.ExpertisApp.GenerateMessage("No hay datos de analítica para la línea.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim ColClave As String = Nothing
        For Each c As String In New String() {"IDApunte", "IDLinea", "ID"}
            If dtAnalitica.Columns.Contains(c) Then ColClave = c : Exit For
        Next
        Dim ColImporte As String = Nothing
        For Each c As String In New String() {"ImporteA", "Importe"}
            If dtAnalitica.Columns.Contains(c) Then ColImporte = c : Exit For
        Next

        Dim Valores As New Dictionary(Of String, Object)
        If Not ColClave Is Nothing Then Valores(ColClave) = IDApunte
        If dtAnalitica.Columns.Contains("IDCContable") Then Valores("IDCContable") = IDCContable
        If dtAnalitica.Columns.Contains("DH") AndAlso Engine.Length(DH) > 0 Then Valores("DH") = DH
        If dtAnalitica.Columns.Contains("FechaApunte") AndAlso Fecha <> Date.MinValue Then Valores("FechaApunte") = Fecha

        Dim Info As String = IDCContable & "  " & Descripcion & "   " & Engine.UI.ExpertisApp.Traslate("Importe") & ": " & _
                             Format(Importe, "#,##0.00") & " " & DH
        If Not CuentaAnalitica Then Info &= "   (" & Engine.UI.ExpertisApp.Traslate("cuenta no analítica") & ")"

        Dim frm As New FrmDetalleLineas(Titulo, Info, dtAnalitica, ColClave, IDApunte, Valores, SoloLectura)
        frm.ColumnasOcultas.AddRange(Valores.Keys)
        If Not ColImporte Is Nothing AndAlso dtAnalitica.Columns.Contains("Porcentaje") Then
            frm.Reparto(ColImporte, "Porcentaje", Importe)
            If ValidarImporte Then frm.ExigirTotalPorcentaje("Porcentaje")
        End If
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the taxes of the current line of a document grid: the rows of dtImpuestos (the
    ''' document's tax lines) of that line, which are edited in place unless Bloqueado. New rows
    ''' take the document key (CampoIDCabecera of Cabecera) and the line key; Cancel leaves the
    ''' rows as they were. The taxes are saved with the document.
    ''' </summary>
    Public Sub Impuestos(ByVal GridLineas As Janus.Windows.GridEX.GridEX, ByVal Cabecera As DataRow, ByVal dtImpuestos As DataTable, _
                                ByVal Circuito As Object, ByVal EntidadImpuestos As String, ByVal VistaImpuestos As String, _
                                ByVal TablaLineas As String, ByVal CampoFecha As String, ByVal CampoIDCabecera As String, ByVal Bloqueado As Boolean)
        If GridLineas.Row < 0 OrElse dtImpuestos Is Nothing Then Exit Sub

        ' The line key is the tax table's IDLinea... column that the line grid also has.
        Dim ColLinea As String = Nothing
        For Each dc As DataColumn In dtImpuestos.Columns
            If dc.ColumnName.StartsWith("IDLinea", StringComparison.OrdinalIgnoreCase) AndAlso GridLineas.RootTable.Columns.Contains(dc.ColumnName) Then
                ColLinea = dc.ColumnName : Exit For
            End If
        Next
        If ColLinea Is Nothing Then Exit Sub
        Dim IDLinea As Object = GridLineas.GetValue(ColLinea)
        If Engine.Length(IDLinea) = 0 Then Exit Sub

        Dim Valores As New Dictionary(Of String, Object)
        Valores(ColLinea) = IDLinea
        If Engine.Length(CampoIDCabecera) > 0 AndAlso dtImpuestos.Columns.Contains(CampoIDCabecera) Then Valores(CampoIDCabecera) = Cabecera(CampoIDCabecera)
        If Engine.Length(CampoFecha) > 0 AndAlso dtImpuestos.Columns.Contains(CampoFecha) Then Valores(CampoFecha) = Cabecera(CampoFecha)

        Dim Info As String = Engine.UI.ExpertisApp.Traslate("Línea") & ": " & GridLineas.GetValue(ColLinea) & String.Empty
        If GridLineas.RootTable.Columns.Contains("IDArticulo") Then Info &= "   " & GridLineas.GetValue("IDArticulo") & String.Empty
        If GridLineas.RootTable.Columns.Contains("DescArticulo") Then Info &= "  " & GridLineas.GetValue("DescArticulo") & String.Empty

        Dim frm As New FrmDetalleLineas(Engine.UI.ExpertisApp.Traslate("Impuestos"), Info, dtImpuestos, ColLinea, IDLinea, Valores, Bloqueado)
        frm.ColumnasOcultas.AddRange(Valores.Keys)
        frm.ShowDialog()
    End Sub

#End Region

#Region " Enumerados "

    ''' <summary>
    ''' The text of a member of an enum of the session (by enum name and value); an empty string
    ''' when the enum has no such value.
    ''' </summary>
    Public Function RecuperarDescripcionEnumerado(ByVal NombreEnumerado As String, ByVal Valor As Object) As String
        If Engine.Length(NombreEnumerado) = 0 OrElse Engine.Length(Valor) = 0 Then Return String.Empty
        Dim dv As DataView = Engine.UI.EnumData.EnumView(NombreEnumerado)
        If dv Is Nothing Then Return String.Empty
        For Each drv As DataRowView In dv
            If Engine.Length(drv(Engine.UI.EnumData.ValueFieldKey)) > 0 AndAlso CStr(drv(Engine.UI.EnumData.ValueFieldKey)) = CStr(Valor) Then
                Return drv(Engine.UI.EnumData.TextFieldKey) & String.Empty
            End If
        Next
        Return String.Empty
    End Function

#End Region

#Region " Marcar registros "

    ''' <summary>
    ''' Marks one record (its key) in the server checks under a new process Guid, which the views
    ''' and processes then filter on (IDProcess).
    ''' </summary>
    Public Function MarcarRegistro(ByVal ID As Object, Optional ByVal Tipo As Engine.FilterType = Engine.FilterType.Numeric) As Guid
        Dim ht As New Hashtable
        ht("IDEnlace0") = ID
        Return MarcarRegistro(ht, Tipo)
    End Function

    ''' <summary>
    ''' Marks the keys held as the values of the table (keys IDEnlace0, IDEnlace1, ... in that order)
    ''' in the server checks under a new process Guid and returns it. With ValoresUnicos a key
    ''' repeated in the table is marked once.
    ''' </summary>
    Public Function MarcarRegistro(ByVal IDs As Hashtable, Optional ByVal Tipo As Engine.FilterType = Engine.FilterType.Numeric, Optional ByVal ValoresUnicos As Boolean = False) As Guid
        Dim IDProceso As Guid = Guid.NewGuid
        If IDs Is Nothing OrElse IDs.Count = 0 Then Return IDProceso

        Dim dt As DataTable = Engine.Global.CreateCheckDataTable(Tipo)
        Dim Marcados As New List(Of String)
        Dim Valores As New List(Of Object)
        Dim i As Integer = 0
        ' The IDEnlace keys come first in their own order; any other key follows.
        Do While IDs.ContainsKey("IDEnlace" & i)
            Valores.Add(IDs("IDEnlace" & i))
            i += 1
        Loop
        For Each k As Object In IDs.Keys
            If Not (TypeOf k Is String AndAlso CStr(k).StartsWith("IDEnlace") AndAlso IsNumeric(CStr(k).Substring(8)) AndAlso CInt(CStr(k).Substring(8)) < i) Then
                Valores.Add(IDs(k))
            End If
        Next

        For Each v As Object In Valores
            If Engine.Length(v) = 0 Then Continue For
            If ValoresUnicos Then
                If Marcados.Contains(CStr(v)) Then Continue For
                Marcados.Add(CStr(v))
            End If
            Dim dr As DataRow = dt.NewRow
            dr("IdProcess") = IDProceso
            dr("IdEnlace") = v
            dt.Rows.Add(dr)
        Next
        If dt.Rows.Count > 0 Then
            Dim de As New Engine.BE.DataEngine
            de.SaveServerChecks(dt)
        End If
        Return IDProceso
    End Function

    ''' <summary>
    ''' Removes the server checks saved under a process Guid.
    ''' </summary>
    Public Sub DesmarcarRegistro(ByVal IDProceso As Guid, Optional ByVal Tipo As Engine.FilterType = Engine.FilterType.Numeric)
        If IDProceso = Guid.Empty Then Exit Sub
        Dim de As New Engine.BE.DataEngine
        de.DeleteServerChecks(IDProceso, Tipo)
    End Sub

#End Region

#Region " Combos de años "

    ''' <summary>
    ''' How RellenarComboAños lays out the years around the current one (N = the number of years):
    ''' Centrado from year + N down to year - N; Ascendente the same years upwards; Anteriores the
    ''' current year and the N before it, newest first; Atras the same years upwards; Historico the
    ''' current year and the N before it, oldest first; yearMenos5De2 from year + 2 down to year - N.
    ''' </summary>
    Public Enum enumTipoGeneracionAños
        Centrado
        Ascendente
        Anteriores
        Atras
        Historico
        yearMenos5De2
    End Enum

    ''' <summary>
    ''' Fills a year combo with a table of one column "Año" (its value and its text) laid out by
    ''' Tipo, and selects the current year when SeleccionarAñoActual.
    ''' </summary>
    Public Sub RellenarComboAños(ByVal Combo As Engine.UI.ComboBox, Optional ByVal NAños As Integer = 5, _
                                        Optional ByVal SeleccionarAñoActual As Boolean = False, _
                                        Optional ByVal Tipo As enumTipoGeneracionAños = enumTipoGeneracionAños.Centrado)
        Dim Actual As Integer = Today.Year
        Dim Desde, Hasta As Integer
        Dim Ascendente As Boolean
        Select Case Tipo
            Case enumTipoGeneracionAños.Ascendente
                Desde = Actual - NAños : Hasta = Actual + NAños : Ascendente = True
            Case enumTipoGeneracionAños.Anteriores
                Desde = Actual - NAños : Hasta = Actual : Ascendente = False
            Case enumTipoGeneracionAños.Atras, enumTipoGeneracionAños.Historico
                Desde = Actual - NAños : Hasta = Actual : Ascendente = True
            Case enumTipoGeneracionAños.yearMenos5De2
                Desde = Actual - NAños : Hasta = Actual + 2 : Ascendente = False
            Case Else
                Desde = Actual - NAños : Hasta = Actual + NAños : Ascendente = False
        End Select

        Dim dt As New DataTable
        dt.Columns.Add("Año", GetType(Integer))
        If Ascendente Then
            For a As Integer = Desde To Hasta
                dt.Rows.Add(a)
            Next
        Else
            For a As Integer = Hasta To Desde Step -1
                dt.Rows.Add(a)
            Next
        End If

        If Engine.Length(Combo.ValueMember) = 0 Then Combo.ValueMember = "Año"
        If Engine.Length(Combo.DisplayMember) = 0 Then Combo.DisplayMember = "Año"
        Combo.DataSource = dt
        If SeleccionarAñoActual Then Combo.Value = Actual
    End Sub

#End Region

#Region " Bloqueo de información "

    ''' <summary>
    ''' Locks (Bloquear) or unlocks the data of a container: every control inside it, through
    ''' panels, group boxes and tabs, is disabled or enabled, and grids stop or go back to
    ''' allowing edits, additions and deletions; labels are left alone, and so are the controls
    ''' named in Excluidos (and what they hold).
    ''' </summary>
    Public Sub BloquearInformacion(ByVal Contenedor As System.Windows.Forms.Control, ByVal Bloquear As Boolean, ByVal ParamArray Excluidos() As System.Windows.Forms.Control)
        If Contenedor Is Nothing Then Exit Sub
        Dim Lista As New List(Of System.Windows.Forms.Control)
        If Not Excluidos Is Nothing Then Lista.AddRange(Excluidos)
        For Each c As System.Windows.Forms.Control In Contenedor.Controls
            BloquearControl(c, Bloquear, Lista)
        Next
    End Sub

    Private ReadOnly EstadoGrids As New System.Runtime.CompilerServices.ConditionalWeakTable(Of Janus.Windows.GridEX.GridEX, Janus.Windows.GridEX.InheritableBoolean())

    Private Sub BloquearControl(ByVal c As System.Windows.Forms.Control, ByVal Bloquear As Boolean, ByVal Excluidos As List(Of System.Windows.Forms.Control))
        If Excluidos.Contains(c) Then Exit Sub
        If TypeOf c Is System.Windows.Forms.Label Then Exit Sub

        If TypeOf c Is Janus.Windows.GridEX.GridEX Then
            Dim g As Janus.Windows.GridEX.GridEX = CType(c, Janus.Windows.GridEX.GridEX)
            Dim Previo() As Janus.Windows.GridEX.InheritableBoolean = Nothing
            If Bloquear Then
                If Not EstadoGrids.TryGetValue(g, Previo) Then
                    EstadoGrids.Add(g, New Janus.Windows.GridEX.InheritableBoolean() {g.AllowEdit, g.AllowAddNew, g.AllowDelete})
                End If
                g.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                g.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                g.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
            ElseIf EstadoGrids.TryGetValue(g, Previo) Then
                g.AllowEdit = Previo(0)
                g.AllowAddNew = Previo(1)
                g.AllowDelete = Previo(2)
                EstadoGrids.Remove(g)
            End If
        ElseIf TypeOf c Is System.Windows.Forms.Panel OrElse TypeOf c Is System.Windows.Forms.GroupBox _
            OrElse TypeOf c Is System.Windows.Forms.TabControl OrElse TypeOf c Is System.Windows.Forms.TabPage _
            OrElse TypeOf c Is System.Windows.Forms.SplitContainer Then
            For Each h As System.Windows.Forms.Control In c.Controls
                BloquearControl(h, Bloquear, Excluidos)
            Next
        Else
            c.Enabled = Not Bloquear
        End If
    End Sub

#End Region

#Region " Orden de las líneas "

    ''' <summary>
    ''' Keeps the line order column (CampoOrden) of a document's lines numbered 1, 2, 3...: after
    ''' a new line (NuevaLinea) the lines with no order go last; after a change the lines are
    ''' sorted by their order, a line whose order was just changed going before the one that held
    ''' it, and renumbered. Only the lines whose number changes are touched. The table comes back.
    ''' </summary>
    Public Function TratarOrdenesLinea(ByVal dt As DataTable, ByVal CampoOrden As String, ByVal NuevaLinea As Boolean) As DataTable
        If dt Is Nothing OrElse Not dt.Columns.Contains(CampoOrden) Then Return dt

        Dim Filas As New List(Of DataRow)
        For Each dr As DataRow In dt.Rows
            If dr.RowState <> DataRowState.Deleted AndAlso dr.RowState <> DataRowState.Detached Then Filas.Add(dr)
        Next

        Dim Indice As New Dictionary(Of DataRow, Integer)
        For i As Integer = 0 To Filas.Count - 1
            Indice(Filas(i)) = i
        Next

        Dim Cambiada = Function(dr As DataRow) As Boolean
                           If dr.RowState <> DataRowState.Modified Then Return False
                           Return Not Object.Equals(dr(CampoOrden, DataRowVersion.Original), dr(CampoOrden, DataRowVersion.Current))
                       End Function

        Filas.Sort(Function(a As DataRow, b As DataRow) As Integer
                       Dim na As Boolean = a.IsNull(CampoOrden), nb As Boolean = b.IsNull(CampoOrden)
                       If na AndAlso nb Then Return Indice(a).CompareTo(Indice(b))
                       If na Then Return If(NuevaLinea, 1, Indice(a).CompareTo(Indice(b)))
                       If nb Then Return If(NuevaLinea, -1, Indice(a).CompareTo(Indice(b)))
                       Dim r As Integer = CDbl(a(CampoOrden)).CompareTo(CDbl(b(CampoOrden)))
                       If r <> 0 Then Return r
                       Dim ca As Boolean = Cambiada(a), cb As Boolean = Cambiada(b)
                       If ca AndAlso Not cb Then Return -1
                       If cb AndAlso Not ca Then Return 1
                       Return Indice(a).CompareTo(Indice(b))
                   End Function)

        For i As Integer = 0 To Filas.Count - 1
            If Filas(i).IsNull(CampoOrden) OrElse CDbl(Filas(i)(CampoOrden)) <> i + 1 Then
                Filas(i)(CampoOrden) = i + 1
            End If
        Next
        Return dt
    End Function

#End Region

#Region " Logs de procesos "

    ''' <summary>
    ''' The table that the process logs are shown in (LogProcesos): ElementsCreated,
    ''' LocationError and Message.
    ''' </summary>
    Public Function CrearLogDataSource() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("ElementsCreated", GetType(String))
        dt.Columns.Add("LocationError", GetType(String))
        dt.Columns.Add("Message", GetType(String))
        Return dt
    End Function

    ''' <summary>
    ''' Tells the user what a process that creates documents did: the documents created and the
    ''' errors, in a log window (MostrarPantallaLog) or a message; then the stock movements, if
    ''' any; and with AbrirMnto it offers to open the first document created.
    ''' </summary>
    Public Sub TratarLog(ByVal log As Business.General.LogProcess, ByVal TipoDocumento As Business.BusinessEnum.enumTipoDocumentoCreado, _
                                Optional ByVal MostrarPantallaLog As Boolean = False, Optional ByVal AbrirMnto As Boolean = False, _
                                Optional ByVal StockLog() As Business.Negocio.StockUpdateData = Nothing)
        If log Is Nothing Then
            Engine.UI.ExpertisApp.GenerateMessage("Ha ocurrido un error al realizar el proceso. No se ha creado el log.")
        End If

        Dim Params() As Object = New Object() {}
        Dim PrimerID As Object = Nothing
        Dim Mensaje As String = String.Empty
        Dim dtLog As DataTable = CrearLogDataSource()

        TratarElementosCreados(TipoDocumento, log, PrimerID, Mensaje, MostrarPantallaLog, dtLog, Params)
        TratarErrores(TipoDocumento, log, Mensaje, MostrarPantallaLog, dtLog)

        If MostrarPantallaLog AndAlso dtLog.Rows.Count > 0 Then
            Dim frm As New LogProcesos
            frm.DataSource = dtLog
            frm.ShowDialog()
            Mensaje = String.Empty
        End If

        If Not StockLog Is Nothing AndAlso StockLog.Length > 0 Then
            Dim frmStock As New DetalleActualizacionStock
            frmStock.DataSource = StockLog
            frmStock.ShowDialog()
        End If

        If AbrirMnto AndAlso Engine.Length(PrimerID) > 0 Then
            AbrirTipoDocumento(TipoDocumento, PrimerID, Mensaje, Params)
        ElseIf Len(Mensaje) > 0 Then
            Engine.UI.ExpertisApp.GenerateMessage(Mensaje, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, Params)
        End If
    End Sub

    ''' <summary>
    ''' The log of a process that makes delivery notes: its documents and errors as above, and its
    ''' stock movements.
    ''' </summary>
    Public Sub TratarLog(ByVal log As Business.Negocio.AlbaranLogProcess, ByVal TipoDocumento As Business.BusinessEnum.enumTipoDocumentoCreado, _
                                Optional ByVal MostrarPantallaLog As Boolean = False, Optional ByVal AbrirMnto As Boolean = False, _
                                Optional ByVal StockLog() As Business.Negocio.StockUpdateData = Nothing)
        If log Is Nothing Then
            Engine.UI.ExpertisApp.GenerateMessage("Ha ocurrido un error al realizar el proceso. No se ha creado el log.")
            Exit Sub
        End If
        If StockLog Is Nothing Then StockLog = log.StockUpdateData
        TratarLog(log.CreateData, TipoDocumento, MostrarPantallaLog, AbrirMnto, StockLog)
    End Sub

    ''' <summary>
    ''' The log of a process whose documents are of no one kind: the elements created and the
    ''' errors are shown in the log window.
    ''' </summary>
    Public Sub TratarLog(ByVal log As Business.General.LogProcess)
        If log Is Nothing Then
            Engine.UI.ExpertisApp.GenerateMessage("Ha ocurrido un error al realizar el proceso. No se ha creado el log.")
            Exit Sub
        End If

        Dim dtLog As DataTable = CrearLogDataSource()
        If Not log.CreatedElements Is Nothing Then
            For Each Elem As Business.General.CreateElement In log.CreatedElements
                Dim dr As DataRow = dtLog.NewRow
                dr("ElementsCreated") = If(Engine.Length(Elem.ExtraInfo) > 0, Elem.ExtraInfo, Engine.UI.ExpertisApp.Traslate("Se ha generado") & ": " & Elem.NElement)
                dtLog.Rows.Add(dr)
            Next
        End If
        TratarErrores(Business.BusinessEnum.enumTipoDocumentoCreado.PedidoCompra, log, String.Empty, True, dtLog)

        If dtLog.Rows.Count = 0 Then
            Engine.UI.ExpertisApp.GenerateMessage("El proceso no ha generado ningún documento.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        Else
            Dim frm As New LogProcesos
            frm.DataSource = dtLog
            frm.ShowDialog()
        End If
    End Sub

    Private Sub NombresDocumento(ByVal TipoDocumento As Business.BusinessEnum.enumTipoDocumentoCreado, ByRef Singular As String, ByRef Plural As String)
        Select Case TipoDocumento
            Case Business.BusinessEnum.enumTipoDocumentoCreado.PedidoCompra, Business.BusinessEnum.enumTipoDocumentoCreado.PedidoVenta
                Singular = "el Pedido" : Plural = "los Pedidos"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.AlbaranCompra, Business.BusinessEnum.enumTipoDocumentoCreado.AlbaranVenta, _
                 Business.BusinessEnum.enumTipoDocumentoCreado.AlbaranVentaAlquiler
                Singular = "el Albarán" : Plural = "los Albaranes"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.FacturaCompra, Business.BusinessEnum.enumTipoDocumentoCreado.FacturaVenta
                Singular = "la Factura" : Plural = "las Facturas"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.OrdenFabricacion
                Singular = "la Orden de Fabricación" : Plural = "las Órdenes de Fabricación"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.OfertaCompra
                Singular = "la Oferta" : Plural = "las Ofertas"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.SolicitudCompra
                Singular = "la Solicitud" : Plural = "las Solicitudes"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.ProgramaVenta
                Singular = "el Programa" : Plural = "los Programas"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.Articulo
                Singular = "el Artículo" : Plural = "los Artículos"
            Case Else
                Singular = "el documento" : Plural = "los documentos"
        End Select
    End Sub

    Private Sub TratarElementosCreados(ByVal TipoDocumento As Business.BusinessEnum.enumTipoDocumentoCreado, ByVal log As Business.General.LogProcess, _
                                              ByRef PrimerID As Object, ByRef Mensaje As String, ByVal MostrarPantallaLog As Boolean, _
                                              ByVal dtLog As DataTable, ByRef Params() As Object)
        If log Is Nothing OrElse log.CreatedElements Is Nothing OrElse log.CreatedElements.Length = 0 Then Exit Sub

        Dim Nombres As New List(Of String)
        For Each Elem As Business.General.CreateElement In log.CreatedElements
            Nombres.Add(Elem.NElement)
            If Engine.Length(PrimerID) = 0 Then PrimerID = Elem.IDElement
        Next

        Dim Singular As String = Nothing, Plural As String = Nothing
        NombresDocumento(TipoDocumento, Singular, Plural)
        If log.CreatedElements.Length = 1 Then
            Mensaje = "Se ha generado " & Singular & " {0}."
        Else
            Mensaje = "Se han generado " & Plural & " {0}."
        End If

        Dim Lista As String = Join(Nombres.ToArray, ", ")
        If MostrarPantallaLog Then
            For Each Elem As Business.General.CreateElement In log.CreatedElements
                Dim dr As DataRow = dtLog.NewRow
                If Engine.Length(Elem.ExtraInfo) > 0 Then
                    dr("ElementsCreated") = Elem.ExtraInfo
                Else
                    dr("ElementsCreated") = Engine.UI.ExpertisApp.Traslate(If(log.CreatedElements.Length = 1, "Se ha generado " & Singular, "Se ha generado")) & ": " & Elem.NElement
                End If
                dtLog.Rows.Add(dr)
            Next
        End If

        ReDim Preserve Params(Params.Length)
        Params(Params.Length - 1) = Lista
    End Sub

    Private Sub TratarErrores(ByVal TipoDocumento As Business.BusinessEnum.enumTipoDocumentoCreado, ByVal log As Business.General.LogProcess, _
                                     ByRef Mensaje As String, ByVal MostrarPantallaLog As Boolean, ByVal dtLog As DataTable)
        If log Is Nothing OrElse log.Errors Is Nothing OrElse log.Errors.Length = 0 Then Exit Sub

        If MostrarPantallaLog Then
            For Each Elem As Business.General.ClassErrors In log.Errors
                Dim dr As DataRow = dtLog.NewRow
                dr("ElementsCreated") = Engine.UI.ExpertisApp.Traslate("Ha ocurrido un error en el proceso.")
                dr("LocationError") = Elem.Elements
                dr("Message") = Engine.UI.ExpertisApp.Traslate(Elem.MessageError)
                dtLog.Rows.Add(dr)
            Next
        Else
            ' In a message only the first error is told, after the summary of what was created.
            Dim Singular As String = Nothing, Plural As String = Nothing
            NombresDocumento(TipoDocumento, Singular, Plural)
            If Len(Mensaje) > 0 Then Mensaje &= ControlChars.NewLine
            If Engine.Length(log.Errors(0).Elements) > 0 Then
                Mensaje &= "No se ha podido generar " & Singular & " de " & log.Errors(0).Elements & "." & ControlChars.NewLine
            End If
            Mensaje &= "Se produjo el siguiente error: " & ControlChars.NewLine & log.Errors(0).MessageError
            If log.Errors.Length > 1 Then
                Mensaje &= ControlChars.NewLine & "(" & log.Errors.Length & " errores)"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks whether to open the first document created and opens its maintenance filtered by it.
    ''' </summary>
    Private Sub AbrirTipoDocumento(ByVal TipoDocumento As Business.BusinessEnum.enumTipoDocumentoCreado, ByVal ID As Object, _
                                          ByVal Mensaje As String, ByVal Params() As Object)
        Dim Alias_ As String = String.Empty
        Dim Campo As String = String.Empty
        Dim Pregunta As String = String.Empty
        Select Case TipoDocumento
            Case Business.BusinessEnum.enumTipoDocumentoCreado.PedidoCompra
                Pregunta = "¿Desea abrir el primer Pedido generado?" : Alias_ = "MPEDC" : Campo = "IDPedido"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.PedidoVenta
                Pregunta = "¿Desea abrir el primer Pedido generado?" : Alias_ = "MPED" : Campo = "IDPedido"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.AlbaranCompra
                Pregunta = "¿Desea abrir el primer Albarán generado?" : Alias_ = "MALBC" : Campo = "IDAlbaran"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.AlbaranVenta, Business.BusinessEnum.enumTipoDocumentoCreado.AlbaranVentaAlquiler
                Pregunta = "¿Desea abrir el primer Albarán generado?" : Alias_ = "MALB" : Campo = "IDAlbaran"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.FacturaCompra
                Pregunta = "¿Desea abrir la primera Factura generada?" : Alias_ = "MFACC" : Campo = "IDFactura"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.FacturaVenta
                Pregunta = "¿Desea abrir la primera Factura generada?" : Alias_ = "MFACTV" : Campo = "IDFactura"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.OrdenFabricacion
                Pregunta = "¿Desea abrir la primera Orden de Fabricación generada?" : Alias_ = "MORDFABR" : Campo = "IDOrden"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.OfertaCompra
                Pregunta = "¿Desea abrir la primera Oferta generada?" : Alias_ = "MOFC" : Campo = "IDOferta"
            Case Business.BusinessEnum.enumTipoDocumentoCreado.SolicitudCompra
                Pregunta = "¿Desea abrir la primera Solicitud generada?" : Alias_ = "MSOLC" : Campo = "IDSolicitud"
        End Select

        If Alias_.Length = 0 Then
            If Len(Mensaje) > 0 Then Engine.UI.ExpertisApp.GenerateMessage(Mensaje, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, Params)
            Exit Sub
        End If

        If Len(Mensaje) > 0 Then Mensaje &= ControlChars.NewLine
        Mensaje &= Pregunta
        If Engine.UI.ExpertisApp.GenerateMessage(Mensaje, System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, Params) = System.Windows.Forms.DialogResult.Yes Then
            Engine.UI.ExpertisApp.OpenForm(Alias_, New Engine.NumberFilterItem(Campo, Engine.FilterOperator.Equal, ID))
        End If
    End Sub

#End Region

#Region " Ficheros y textos "

    ''' <summary>
    ''' Opens a document with the program the system has for it; tells the user when the file is
    ''' not there.
    ''' </summary>
    Public Sub AbrirFicheroDoc(ByVal Fichero As String)
        If Engine.Length(Fichero) = 0 Then
            Engine.UI.ExpertisApp.GenerateMessage("No se ha indicado el fichero.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        ElseIf Not System.IO.File.Exists(Fichero) Then
            Engine.UI.ExpertisApp.GenerateMessage("El fichero | no existe.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation, Fichero)
        Else
            System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(Fichero) With {.UseShellExecute = True})
        End If
    End Sub

    ''' <summary>
    ''' Opens each document of the list (empty entries are skipped).
    ''' </summary>
    Public Sub AbrirFicheroDoc(ByVal Ficheros() As String)
        If Ficheros Is Nothing Then Exit Sub
        For Each f As String In Ficheros
            If Engine.Length(f) > 0 Then AbrirFicheroDoc(f)
        Next
    End Sub

    ''' <summary>
    ''' Makes a text fit to be part of a file name: the characters a file name cannot hold
    ''' (\ / : * ? " &lt; &gt; |) become spaces ("A/12" gives "A 12").
    ''' </summary>
    Public Function TratarSimbolosEspeciales(ByVal Texto As String) As String
        If Texto Is Nothing Then Return Texto
        For Each c As Char In "\/:*?""<>|"
            Texto = Texto.Replace(c, " "c)
        Next
        Return Texto
    End Function

    ''' <summary>
    ''' The number of decimals a value is written with (1.2345 gives 4, 2 gives 0).
    ''' </summary>
    Public Function NumeroDecimales(ByVal Valor As Double) As Integer
        Dim s As String = Valor.ToString("R", Globalization.CultureInfo.InvariantCulture)
        If s.Contains("E") Then
            ' Exponent notation: as many decimals as a double shows after the point.
            s = Valor.ToString("0.###############", Globalization.CultureInfo.InvariantCulture)
        End If
        Dim p As Integer = s.IndexOf("."c)
        If p < 0 Then Return 0
        Return s.Length - p - 1
    End Function

    ''' <summary>
    ''' A whole number in Spanish words ("Dos", "Veintiuno"), with the first letter capital.
    ''' </summary>
    Public Function NumberToText(ByVal Numero As Long) As String
        Dim t As String = NumberToString.NumeroTexto(Numero)
        If t.Length = 0 Then Return t
        Return Char.ToUpper(t(0)) & t.Substring(1).ToLower()
    End Function

#End Region

End Module
