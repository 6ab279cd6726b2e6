' Shows one rule or relation of a questionnaire in a dialog, with its help text, its expression
' and a grid of the numbered fields it uses and their current values, and lets the user edit those
' values, re-run the rules and accept or undo the changes. The caller must set NetTramitNet and
' then call CargarRegla before the form loads, and Load throws if CargarRegla was skipped.
' CargarRegla resolves the rule and its value set through the shared GestorDepuracion instance and
' fills the grid. Grid edits are written back into the value set field by field through
' ActualizaValorRow, and each run through PasoReglas refreshes the status label. The NetTramitNet
' active-field validation flag is switched off while the dialog is open and restored when it
' closes.
Imports Galvelor.ETramit
Imports Galvelor.ETramit.NetTramitNet
Imports Galvelor.EDN.Controles.GestorMensajes

Imports BradeTo.D2.Depuracion.Interfaz
Imports BradeTo.D2.Comunes
Imports BradeTo.D2.DataSetsCDRom
Imports BradeTo.D2.Depuracion.Formularios

Friend NotInheritable Class frmDetalleRegRel
    Inherits Galvelor.EDN.Controles.Formulario.Formulario

#Region "Propiedades"

    ''' <summary>
    ''' Host that owns the form's value sets and the active field; it is needed by CargarRegla, the
    ''' grid loading, field placement and the Closed handler.
    ''' </summary>
    Private netTramit As Galvelor.ETramit.NetTramitNet.NetTramitNet
    ''' <summary>
    ''' Value set of the rule; grid values are read from and written to it, and it carries the value
    ''' transaction begun in CargarRegla and rolled back on cancel.
    ''' </summary>
    Private fvCuestionario As FormulValor
    Private reg As BradeTo.D2.Depuracion.Formularios.ReglasFormulas.ReglaRelacion

    Private bAyudasDefecto As Boolean
    ''' <summary>
    ''' Grid row that was current before the last row change; its edits are committed when the user
    ''' leaves it.
    ''' </summary>
    Private filaAnt As DSTClavesImplicadas.CAMPOSRow

    Private bSoloLectura As Boolean
    Private bExplicarRelaciones As Boolean
    Private idCuestAux As BradeTo.D2.Depuracion.Interfaz.InfoCuest
    Private aConjuntosAux As System.Collections.Generic.List(Of String)
    Private bCjtEsDeReglas As Boolean
    ''' <summary>
    ''' Value of netTramit.validarCampoActivo saved by CargarRegla so that the Closed handler can
    ''' restore it.
    ''' </summary>
    Private bValidarCampoActivo As Boolean

    Private configDepuracion As clsConfiguracionDepuracion

#End Region

#Region "Eventos de los controles"

    Public Sub New()
        InitializeComponent()
        Inicializar()
    End Sub

    Friend WriteOnly Property NetTramitNet() As Galvelor.ETramit.NetTramitNet.NetTramitNet
        Set(ByVal value As Galvelor.ETramit.NetTramitNet.NetTramitNet)
            netTramit = value
        End Set
    End Property

    Public Property SoloLectura() As Boolean
        Get
            Return bSoloLectura
        End Get
        Set(ByVal value As Boolean)
            bSoloLectura = value
            ModificarSoloLecturaControles()
        End Set
    End Property

    Public Property ExplicarRelaciones() As Boolean
        Get
            Return bExplicarRelaciones
        End Get
        Set(ByVal value As Boolean)
            bExplicarRelaciones = value
            ModificarSoloLecturaControles()
        End Set
    End Property

    ''' <summary>
    ''' Fails with an ApplicationException if NetTramitNet was not set or no rule matches CodRegla
    ''' in CodConjunto. Because BeginTransValor runs only when the form is not read-only at this
    ''' point, SoloLectura must be set before this call for Cancel to have a transaction to roll
    ''' back.
    ''' </summary>
    Public Sub CargarRegla(ByVal idCuest As BradeTo.D2.Depuracion.Interfaz.InfoCuest, ByVal CodConjunto As String, ByVal EsDeReglas As Boolean, ByVal CodRegla As String, ByVal Conjuntos As System.Collections.Generic.List(Of String), ByVal configuracion As clsConfiguracionDepuracion)

        Dim rgAux As BradeTo.D2.Depuracion.Formularios.ReglasFormulas.ConjuntoReglas

        If netTramit Is Nothing Then
            Throw New ApplicationException("La propiedad NetTramitNet no puede ser nothing.")
        End If

        reg = CType(GestorDepuracion.singletonGestorDepuracion.Instancia.ObtenerReglaCuestionario(idCuest, CodConjunto, EsDeReglas, CodRegla), BradeTo.D2.Depuracion.Formularios.ReglasFormulas.ReglaRelacion)
        If reg Is Nothing Then
            Throw New ApplicationException("No es posible encontrar la regla con código " + CodRegla + " para el conjunto " + CodConjunto + ".")
        End If

        Me.idCuestAux = idCuest
        Me.aConjuntosAux = Conjuntos
        Me.configDepuracion = configuracion

        fvCuestionario = CType(reg, BradeTo.D2.Depuracion.Formularios.ReglasFormulas.ExpresionEvaluable).FormulValor

        rgAux = GestorDepuracion.singletonGestorDepuracion.Instancia.ObtenerConjuntoCuestionario(idCuest, CodConjunto, EsDeReglas)

        ' With no set found, the defaults treat it as a set of relations, so the title says
        ' "relación" and an incorrect result reads as a failed validation.
        If rgAux IsNot Nothing Then
            bAyudasDefecto = rgAux.datos.bAyudasDefecto
            bCjtEsDeReglas = rgAux.datos.bEsDeReglas
        Else
            bAyudasDefecto = True
            bCjtEsDeReglas = False
        End If

        txtError.Text = reg.datos.sAyudaDepuracion
        txtFormula.Text = reg.datos.sExpresion

        If bCjtEsDeReglas Then
            Me.Text = "Código de regla: " + reg.datos.sCodigoReglaRel
        Else
            Me.Text = "Código de relación: " + reg.datos.sCodigoReglaRel
        End If

        'Situa el campo activo del principal, si lo hubiera
        netTramit.GuardaValorCampoActivo(True)
        ' The active-field validation is suspended while the dialog edits values, so that moving
        ' between fields does not trigger the host's checks.
        bValidarCampoActivo = netTramit.validarCampoActivo
        netTramit.validarCampoActivo = False

        ' Runs the rules once and fills in the rule's variable dependencies before the grid is
        ' built. The dependencies are only completed on this first run.
        PasoReglas(True, False)
        CargarRejillaClaves()

        If Not bSoloLectura Then
            fvCuestionario.BeginTransValor()
        End If

    End Sub

    ''' <summary>
    ''' Defaults: editable, no relation explanation, and the saved validation flag set to true in
    ''' case the form closes before CargarRegla. The grid loses every permission except sorting.
    ''' </summary>
    Private Sub Inicializar()

        bSoloLectura = False
        bValidarCampoActivo = True
        bExplicarRelaciones = False

        rejClaves.Propiedades.VisibleBarraEstado = False
        btProbar.Imagen = My.Resources.EjecutarTest.ToBitmap()

        rejClaves.QuitarTodosPermisos()
        rejClaves.Propiedades.Permisos.Permiso(Galvelor.EDN.Controles.Rejilla.Permisos.EnumPermisos.PermisoOrdenar) = True

    End Sub

    ''' <summary>
    ''' When read-only, Probar is hidden and Aceptar stays visible only while explaining relations.
    ''' Cancelar turns into a plain Close button only when the form is read-only and not explaining.
    ''' </summary>
    Private Sub ModificarSoloLecturaControles()

        rejClaves.ReadOnly = bSoloLectura
        btProbar.Visible = Not bSoloLectura
        btAceptar.Visible = Not bSoloLectura Or bExplicarRelaciones

        If bSoloLectura And Not bExplicarRelaciones Then
            btCancelar.TipoBoton = Galvelor.EDN.Controles.Botones.Boton.TipologiaBoton.Cerrar
        Else
            btCancelar.TipoBoton = Galvelor.EDN.Controles.Botones.Boton.TipologiaBoton.cancelar
        End If

    End Sub

    ''' <summary>
    ''' On the first call this builds a new dataset with one row per usable key. On later calls it
    ''' reuses the bound dataset, finds each row by its key and refreshes only Valor. Because the
    ''' grid is bound by reference, no rebinding is needed.
    ''' </summary>
    Private Sub CargarRejillaClaves()

        Dim dstRejillaClaves As DSTClavesImplicadas
        Dim filaRclaves As DSTClavesImplicadas.CAMPOSRow
        Dim vcActF As Galvelor.ETramit.IValorCampExpr
        Dim orden As Integer
        Dim esTxtLibre As Boolean
        Dim campoFormul As Galvelor.ETramit.AdhForm.Camp
        Dim bDefinicionNueva As Boolean

        bDefinicionNueva = rejClaves.DataSource Is Nothing
        If bDefinicionNueva Then
            dstRejillaClaves = New DSTClavesImplicadas
        Else
            dstRejillaClaves = CType(rejClaves.DataSource, DSTClavesImplicadas)
        End If

        'Inicializaciones
        orden = 1

        'Carga de la rejilla de claves implicadas en la regla
        For Each Clave As String In CType(reg, BradeTo.D2.Depuracion.Formularios.ReglasFormulas.ExpresionEvaluable).ClavesUtilizadas


            vcActF = fvCuestionario.GetCamp(Clave)
            ' Keys have the form "C" plus a number. For example, "C123" becomes "123", which
            ' passes IsNumeric, while keys whose remainder is not numeric, or that have no field
            ' in the value set, are skipped. Orden advances only for the rows that are added.
            Clave = Clave.Substring(1)

            If IsNumeric(Clave) Then

                If vcActF IsNot Nothing Then

                    'Añadimos a la rejilla
                    If bDefinicionNueva Then
                        filaRclaves = dstRejillaClaves.CAMPOS.NewCAMPOSRow
                        filaRclaves.Orden = orden
                        filaRclaves.Clave = CInt(Clave)
                        filaRclaves.Concepto = GestorDepuracion.singletonGestorDepuracion.Instancia.SubstituirMacrosDescripcion(vcActF.Descripcion, idCuestAux.COD_EJERCICIO_METADATOS)
                        filaRclaves.Descripcion = "C" + filaRclaves.Clave.ToString + ": " + filaRclaves.Concepto
                    Else
                        filaRclaves = dstRejillaClaves.CAMPOS.FindByClave(CInt(Clave))
                    End If

                    campoFormul = netTramit.Formulario.GetCamp(netTramit.Formulario.GetIndexFV(fvCuestionario.IdFormul), "C" + Clave)
                    ' A form field with dictionary entries is treated as free text chosen from a
                    ' list, so its value is shown unformatted even if the field is numeric.
                    esTxtLibre = campoFormul IsNot Nothing AndAlso campoFormul.DiccioCount <> 0

                    If vcActF.VCTipus = EVCTipus.Numero AndAlso Not esTxtLibre AndAlso vcActF.ValStr <> String.Empty Then
                        ' Non-empty numeric values are formatted for display, and the null-if-zero
                        ' setting comes from the form field when one exists, otherwise from the
                        ' value itself.
                        filaRclaves.Valor = Importes.Importes.Importe2StringVisualizacion(vcActF.Valor, If(campoFormul IsNot Nothing, campoFormul.VCampExprProp.NulSiZero, vcActF.NulSiZero))
                    Else
                        filaRclaves.Valor = vcActF.ValStr
                    End If

                    If bDefinicionNueva Then
                        dstRejillaClaves.CAMPOS.AddCAMPOSRow(filaRclaves)
                    End If
                    orden += 1

                End If

            End If

        Next

        'Volcamos a la rejilla
        If bDefinicionNueva Then
            rejClaves.DataSource = dstRejillaClaves
            rejClaves.DataMember = dstRejillaClaves.CAMPOS.TableName
        Else
            'El Listado no hace falta porque está enlazada por referencia
        End If

    End Sub

    ''' <summary>
    ''' Writes the grid value of one row back into the value set and normalises the cell text. The
    ''' result is False when a check fails, after an error message has been shown. The remaining
    ''' steps still run, so the row and value set may be partly updated.
    ''' </summary>
    Private Function ActualizaValorRow(ByVal fila As DSTClavesImplicadas.CAMPOSRow) As Boolean

        Dim valorOr As String
        Dim valorFinal As String
        Dim IdClave As String
        Dim vcActF As Galvelor.ETramit.IValorCampExpr
        Dim campoFormul As Galvelor.ETramit.AdhForm.Camp
        Dim esTxtLibre As Boolean
        Dim bOk As Boolean

        bOk = True

        valorOr = ""
        IdClave = "C" + CStr(fila.Clave)
        If Not fila.IsValorNull Then
            valorOr = fila.Valor
        End If

        campoFormul = netTramit.Formulario.GetCamp(netTramit.Formulario.GetIndexFV(fvCuestionario.IdFormul), IdClave)
        vcActF = fvCuestionario.GetCamp(IdClave)
        If vcActF.VCTipus = EVCTipus.Numero Then
            ' The length limit ignores dots in numbers. For example, "1.234" counts as 4
            ' characters against Longi.
            valorFinal = valorOr.Replace(".", "")
        Else
            valorFinal = valorOr
        End If

        If campoFormul IsNot Nothing Then
            If campoFormul.Longi > 0 Then
                If valorFinal.Length > campoFormul.Longi Then
                    Mensaje.MostrarError("Se ha sobrepasado la longitud máxima admitida por la clave " + IdClave, Nothing, "Error validación", Me)
                    valorOr = ""
                    bOk = False
                End If
            End If
        End If

        esTxtLibre = campoFormul IsNot Nothing AndAlso campoFormul.DiccioCount <> 0
        If vcActF.VCTipus = EVCTipus.Numero AndAlso Not esTxtLibre Then
            ' Normalises the separators before parsing with the field's number of decimals. For
            ' example, "1.234,5" becomes "1234,5".
            valorOr = trataDecimales(valorOr)            'revisamos que el formato sea el correcto, aunque no hay separador de miles y si hay tres decimales los desprecia
            If Not Importes.Importes.StringVisualizacion2Importe(valorOr, vcActF.Decimals, vcActF.Valor) Then
                Mensaje.MostrarError("Formato de número incorrecto para la clave " + IdClave, Nothing, "Error validación", Me)
                bOk = False
            End If
            If fila.IsValorNull Then
                fila.Valor = String.Empty
            End If

            'Apariencia versiones anteriores para control estado "0"
            If fila.Valor = "0" OrElse fila.Valor = String.Empty Then
                vcActF.ValStr = fila.Valor
            End If


            ' Unless both the cell and ValStr are empty, the cell is rewritten from the parsed
            ' amount, so the display always matches what was stored.
            If Not (fila.Valor = String.Empty AndAlso vcActF.ValStr = String.Empty) Then
                'Para que deje los cero en la explicación, siempre y cuando no se vuelva del string.empty
                'parar atras. Los cero se pierden en el cambio de modificado a null y vceversa que pasa automaticamente a cero
                fila.Valor = Importes.Importes.Importe2StringVisualizacion(vcActF.Valor, vcActF.NulSiZero)
            Else
                fila.Valor = String.Empty
            End If
        Else
            ' For list fields, the value must be one of the dictionary entries. Otherwise the
            ' value is cleared and the row fails.
            If esTxtLibre AndAlso Not campoFormul.EstaDiccio(valorOr, True) Then
                Mensaje.MostrarError("El valor introducido no está definido en la lista para la clave " + IdClave, Nothing, "Error validación", Me)
                valorOr = ""
                bOk = False
            End If

            ' Text and list values are stored as typed. The cell is only touched when it differs,
            ' and a null cell stays null when the value is empty.
            vcActF.ValStr = valorOr
            If fila.IsValorNull Then
                If "" <> vcActF.ValStr Then
                    fila.Valor = vcActF.ValStr 'apariencia versiones anteriores
                End If
            Else
                If fila.Valor <> vcActF.ValStr Then
                    fila.Valor = vcActF.ValStr
                End If
            End If
        End If

        Return bOk
    End Function

    ''' <summary>
    ''' Takes the last "." or "," found in the final one to three characters as the decimal mark,
    ''' strips every other separator and rebuilds the number with ",". Examples: "1,50" becomes
    ''' "1,50"; "1.234,5" becomes "1234,5"; "5." becomes "5"; "12,345" has no mark in those
    ''' positions and becomes "12345"; "," becomes "0"; "" stays "".
    ''' </summary>
    Private Shared Function trataDecimales(ByVal numero As String) As String
        Dim NumeroFinal As String
        Dim sDecimal As String = ""
        Dim sEntero As String = ""

        'apariencia versiones anteriores
        If numero.Length = 0 Then
            Return String.Empty
        End If

        If numero.Length >= 1 Then
            If numero.Chars(numero.Length - 1) = "." OrElse numero.Chars(numero.Length - 1) = "," Then
                'error" ya no se permite el ultimo punto
                sEntero = numero
                ' A trailing separator has no decimals after it, so the whole text is treated as
                ' the integer part.
                GoTo Calcular
            End If
        End If

        If numero.Length >= 2 Then
            If numero.Chars(numero.Length - 2) = "." OrElse numero.Chars(numero.Length - 2) = "," Then
                sDecimal = numero.Substring(numero.Length - 1)
                sEntero = numero.Substring(0, numero.Length - 1)
                GoTo Calcular
            End If
        End If

        If numero.Length >= 3 Then
            If numero.Chars(numero.Length - 3) = "." OrElse numero.Chars(numero.Length - 3) = "," Then
                sDecimal = numero.Substring(numero.Length - 2)
                sEntero = numero.Substring(0, numero.Length - 2)
                GoTo Calcular
            End If
        End If

        'error
        sEntero = numero

' All the branches meet here with sEntero and, possibly, sDecimal set. An integer part that is
' empty after stripping becomes "0".
Calcular:
        sEntero = sEntero.Replace(".", "")
        sEntero = sEntero.Replace(",", "")
        If sEntero = "" Then
            sEntero = "0"
        End If

        If sDecimal = "" Then
            NumeroFinal = sEntero
        Else
            NumeroFinal = sEntero + "," + sDecimal
        End If

        Return NumeroFinal
    End Function

    ''' <summary>
    ''' Commits the row being left into the value set, with its validation result ignored. It then
    ''' moves the host's active field to the new row's field, unless that field is already active,
    ''' and records the new row for the next change.
    ''' </summary>
    Private Sub ActualizarSituarCampo()
        Dim info As String = ""
        Dim validadorAux As Galvelor.ETramit.IIdFormul = Nothing
        Dim row As DSTClavesImplicadas.CAMPOSRow
        Dim campoFormul As String
        Dim campoForm As String

        row = CType(rejClaves.FilaActual, DSTClavesImplicadas.CAMPOSRow)

        'Actualizar el row actual con el del principal
        If filaAnt IsNot Nothing Then
            ActualizaValorRow(filaAnt)
        End If

        'Pasamos a secundario
        If row IsNot Nothing Then
            campoFormul = "C" + row.Clave.ToString

            'situamos el campo activo en el secundario
            netTramit.ObtenerCampoActivo(validadorAux, info)
            campoForm = info
            If campoForm <> campoFormul Then
                netTramit.SituarCampo(fvCuestionario.IdFormul, campoFormul)
            End If

        End If
        filaAnt = row
    End Sub

    ''' <summary>
    ''' Re-evaluates the questionnaire's rules over the sets saved in CargarRegla and then updates
    ''' the status label. bCompletarResultadosTest is passed on only when the user accepts.
    ''' </summary>
    Private Sub PasoReglas(ByVal bCrearDetalleConjuntos As Boolean, ByVal bCompletarResultadosTest As Boolean)
        Dim bProvisional As Boolean

        bProvisional = False

        GestorDepuracion.singletonGestorDepuracion.Instancia.PasarReglasCuestionario(idCuestAux, bCompletarResultadosTest, aConjuntosAux, bProvisional)
        If bCrearDetalleConjuntos Then
            CType(reg, ReglasFormulas.ExpresionEvaluable).CompletarDependenciasVarsExpresion()
        End If

        ActualizarEtiquetaSituacion()
    End Sub

    ''' <summary>
    ''' For sets of rules, a generator rule has no pass or fail, so an incorrect result is shown the
    ''' same as a correct one. Only sets of relations report "Validación incumplida".
    ''' </summary>
    Private Sub ActualizarEtiquetaSituacion()

        Dim estado As CompiladorExpresiones.eRESULTADO_EVALUACION

        'La situación depende del estado de la regla
        estado = CType(reg, BradeTo.D2.Depuracion.Formularios.ReglasFormulas.ExpresionEvaluable).ResultadoEvaluacion

        Select Case estado

            Case CompiladorExpresiones.eRESULTADO_EVALUACION.correcta
                lblIcono.Image = My.Resources.Ok.ToBitmap()
                If bCjtEsDeReglas Then
                    lblInfo.Text = "Generadora evaluada"
                Else
                    lblInfo.Text = "Validación cumplida"
                End If
                lblInfo.ForeColor = System.Drawing.Color.Green

            Case CompiladorExpresiones.eRESULTADO_EVALUACION.incorrecta
                If bCjtEsDeReglas Then
                    lblIcono.Image = My.Resources.Ok.ToBitmap()
                    lblInfo.Text = "Generadora evaluada"
                    lblInfo.ForeColor = System.Drawing.Color.Green
                Else
                    lblIcono.Image = System.Drawing.SystemIcons.Error.ToBitmap()
                    lblInfo.Text = "Validación incumplida"
                    lblInfo.ForeColor = System.Drawing.Color.Red
                End If

            Case CompiladorExpresiones.eRESULTADO_EVALUACION.sinCompilar
                lblIcono.Image = System.Drawing.SystemIcons.Error.ToBitmap()
                lblInfo.Text = "No compilada"
                lblInfo.ForeColor = System.Drawing.Color.Red

            Case CompiladorExpresiones.eRESULTADO_EVALUACION.noEvaluada
                lblIcono.Image = System.Drawing.SystemIcons.Error.ToBitmap()
                lblInfo.Text = "No evaluable"
                lblInfo.Text += " (" & CType(reg, BradeTo.D2.Depuracion.Formularios.ReglasFormulas.ExpresionEvaluable).MotivoNoEvaluacion & ")"
                lblInfo.ForeColor = System.Drawing.Color.Red

        End Select

    End Sub


    ''' <summary>
    ''' The limit is on UTF-8 bytes, not characters, so accented letters count twice. For example, a
    ''' text of 4010 bytes fails and the message reports 10 over the limit.
    ''' </summary>
    Private Function ValidaExplicaciones(ByVal explicacion As String) As Boolean
        Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
        Dim bNumCaracteresOk As Boolean
        bNumCaracteresOk = True

        Dim byteCount As Integer = encoding.GetBytes(explicacion).Length


        If byteCount > 4000 Then
            bNumCaracteresOk = False
            Mensaje.MostrarExclamacion("La explicación supera el limite de caracteres posibles en " & CStr(byteCount - 4000), "Validación de longitud", Me)
        End If


        Return bNumCaracteresOk
    End Function

#End Region

#Region "Eventos de los controles"

    Private Sub btAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAceptar.Click
        Dim dstRejillaClaves As DSTClavesImplicadas
        Dim filaRclaves As DSTClavesImplicadas.CAMPOSRow

        If Not bSoloLectura Then

            'daos pasados a la rejilla
            dstRejillaClaves = CType(rejClaves.DataSource, DSTClavesImplicadas)

            'Carga de la rejilla de claves implicadas en la regla
            For Each filaRclaves In dstRejillaClaves.CAMPOS
                ' Stops at the first row that fails validation and leaves the dialog open, with
                ' the earlier rows already written.
                If Not ActualizaValorRow(filaRclaves) Then Return
            Next

            'pasamos las reglas y listados para actualizar los datos de cara a las reglas generadoras que modifican el detalle con valores
            PasoReglas(False, True)

        End If

        Me.Close()
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click

        If bSoloLectura Then
            Me.Close()
            Me.DialogResult = DialogResult.Cancel
            Exit Sub
        End If

        'valor de claves
        fvCuestionario.RollbackTransValor()
        CargarRejillaClaves()
        PasoReglas(False, False)
        Me.Close()
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btProbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProbar.Click
        ' Commits the current edits before running the rules, then reloads the grid because the
        ' rules may have changed values.
        ActualizarSituarCampo()
        PasoReglas(False, False)
        CargarRejillaClaves()
    End Sub

    Private Sub frmDetalleRegRel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If fvCuestionario Is Nothing Then
            Throw New ApplicationException("Se debe inicializar con CargarRegla")
        End If

        'Posición cursor en primera fila y en "%" del valor secundario
        Dim numerofilas As Integer
        ' The grid shows between 2 and 10 rows. For example, with a header of 20, rows of 22 and 5
        ' visible rows, the grid becomes 130 high and the form grows or shrinks by the difference
        ' plus 4.
        numerofilas = Math.Min(Math.Max(2, rejClaves.NumeroFilasEnVista), 10)

        Dim alturaRejilla As Integer
        alturaRejilla = rejClaves.Propiedades.AlturaCabecera + (rejClaves.Propiedades.AlturaFila * numerofilas)

        Me.Height = Me.Height - rejClaves.Height + alturaRejilla + 4

        rejClaves.PosicionarCelda(0, 4)
    End Sub

    Private Sub frmDetalleRegRel_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed
        ' The row reference is cleared so that a later row change cannot commit a row of this
        ' closed dialog, and the host's validation flag is restored to the value saved in
        ' CargarRegla.
        filaAnt = Nothing
        netTramit.validarCampoActivo = bValidarCampoActivo
    End Sub

#End Region

#Region "Eventos de la rejilla"

    ''' <summary>
    ''' The column settings run only once a dataset is bound. Orden, Clave and Concepto are marked
    ''' Prohibida, and widths are set for the Descripcion and Valor columns.
    ''' </summary>
    Private Sub rejClaves_DataSourceAsignado(ByVal sender As Object, ByVal e As Galvelor.EDN.Controles.Rejilla.Rejilla.DataSourceEventArgs) Handles rejClaves.DataSourceAsignado
        Dim dstRejillaClaves As DSTClavesImplicadas
        If e.DataSource Is Nothing Then
            Exit Sub
        End If

        'daos pasados a la rejilla
        dstRejillaClaves = CType(rejClaves.DataSource, DSTClavesImplicadas)

        'Propiedades de las rejillas
        rejClaves.DameColumna(dstRejillaClaves.CAMPOS.ValorColumn.ColumnName).Alineacion = DataGridViewContentAlignment.MiddleRight
        rejClaves.DameColumna(dstRejillaClaves.CAMPOS.OrdenColumn.ColumnName).Prohibida = True
        rejClaves.DameColumna(dstRejillaClaves.CAMPOS.ClaveColumn.ColumnName).Prohibida = True
        rejClaves.DameColumna(dstRejillaClaves.CAMPOS.ConceptoColumn.ColumnName).Prohibida = True

        rejClaves.DameColumna(dstRejillaClaves.CAMPOS.DescripcionColumn.ColumnName).Ancho = 320
        rejClaves.DameColumna(dstRejillaClaves.CAMPOS.ValorColumn.ColumnName).Ancho = 130
    End Sub

    Private Sub rejClaves_FilaIndiceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rejClaves.FilaIndiceChanged
        'Muy dentro de n estados
        'Actualizar el valor del row anterior
        'solo considera el primario
        ActualizarSituarCampo()
    End Sub

    Private Sub rejClaves_PintarCeldaEvent(ByVal sender As Object, ByVal e As Galvelor.EDN.Controles.Rejilla.Rejilla.PintarCeldaEventArgs) Handles rejClaves.PintarCeldaEvent
        Dim dstRejillaClaves As DSTClavesImplicadas
        'daos pasados a la rejilla
        dstRejillaClaves = CType(rejClaves.DataSource, DSTClavesImplicadas)

        ' Only the Valor column is painted like an input box. The other columns keep the control
        ' colour even when selected.
        If e.Columna.Nombre = dstRejillaClaves.CAMPOS.ValorColumn.ColumnName Then
            e.CellStyle.BackColor = System.Drawing.Color.White
            e.CellStyle.SelectionBackColor = System.Drawing.Color.LightYellow
        Else
            e.CellStyle.BackColor = System.Drawing.Color.FromKnownColor(KnownColor.Control)
            e.CellStyle.SelectionBackColor = System.Drawing.Color.FromKnownColor(KnownColor.Control)
        End If
    End Sub

#End Region

End Class
