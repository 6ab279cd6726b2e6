Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.ReportDesignObjects

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class clsReports

    Public Overridable Sub EstablecerFormulas_BalGeneral(ByRef objcFormulas As Formulas, ByVal htParameters As Hashtable)

        ' With Option Compare Text, "a" also selects currency A. Any other value, or a missing
        ' key, falls to currency B.
        If htParameters("Moneda") = "A" Then
            objcFormulas("Decimales").Text = DiarioContableGeneral.plngDecimales_A
            objcFormulas("Abrev_Moneda").Text = DiarioContableGeneral.pstrAbv_A
        Else
            objcFormulas("Decimales").Text = DiarioContableGeneral.plngDecimales_B
            objcFormulas("Abrev_Moneda").Text = DiarioContableGeneral.pstrAbv_B
        End If
        ' Len of a missing month is 0, which is False, so the Mes formula keeps its design value.
        If Len(htParameters("Mes")) Then objcFormulas("Mes").Text = htParameters("Mes") & " - " & htParameters("MesNombre")

        Dim dtEjercicio As DataTable
        ' If the fiscal year is not found, DescEjercicio keeps its previous text while IdEjercicio
        ' is still set.
        dtEjercicio = CType(New EjercicioContable, BusinessHelper).SelOnPrimaryKey(htParameters("EjercicioActual"))
        If dtEjercicio.Rows.Count > 0 Then objcFormulas("DescEjercicio").Text = dtEjercicio.Rows(0)("DescEjercicio")
        objcFormulas("IdEjercicio").Text = htParameters("EjercicioActual")

        ' The later checks override the earlier ones, so the smallest checked level wins: with
        ' Mayor5 and Mayor3 both checked, Digitos is 3. With none checked it stays 7.
        Dim intDigitos As Integer = 7
        If htParameters("Mayor6Checked") Then intDigitos = 6
        If htParameters("Mayor5Checked") Then intDigitos = 5
        If htParameters("Mayor4Checked") Then intDigitos = 4
        If htParameters("Mayor3Checked") Then intDigitos = 3
        If htParameters("Mayor2Checked") Then intDigitos = 2
        If htParameters("Mayor1Checked") Then intDigitos = 1

        ' The flag is passed as stored in the parameters, not converted to -1 or 0.
        objcFormulas("Ctas_Auxiliares").Text = htParameters("DigitosAuxiliarChecked")
        objcFormulas("Digitos").Text = intDigitos
    End Sub

    Public Overridable Sub EstablecerFormulas_BalSumasSaldos(ByRef objcFormulas As Formulas, ByVal htParameters As Hashtable)
        Dim dtEjercicio As DataTable

        If htParameters("Moneda") = "A" Then
            objcFormulas("Decimales").Text = DiarioContableGeneral.plngDecimales_A
            objcFormulas("DebeCabecera").Text = "Debe " & DiarioContableGeneral.pstrAbv_A
            objcFormulas("HaberCabecera").Text = "Haber " & DiarioContableGeneral.pstrAbv_A
        Else
            objcFormulas("Decimales").Text = DiarioContableGeneral.plngDecimales_B
            objcFormulas("DebeCabecera").Text = "Debe " & DiarioContableGeneral.pstrAbv_B
            objcFormulas("HaberCabecera").Text = "Haber " & DiarioContableGeneral.pstrAbv_B
        End If

        ' CType of True gives -1, not 1, so the report formulas receive -1 or 0.
        objcFormulas("AgruparMes").Text = CType(htParameters("BalanceMesChecked"), Integer)
        ' A month range takes precedence over the date range, and each bound falls back to its
        ' date on its own.
        If Length(htParameters("MesDesde")) > 0 Then
            objcFormulas("MesDesde").Text = htParameters("MesDesde") & " - " & htParameters("MesDesdeNombre")
        Else
            objcFormulas("MesDesde").Text = htParameters("FechaDesde")
        End If
        If Length(htParameters("MesHasta")) > 0 Then
            objcFormulas("MesHasta").Text = htParameters("MesHasta") & " - " & htParameters("MesHastaNombre")
        Else
            objcFormulas("MesHasta").Text = htParameters("FechaHasta")
        End If
        objcFormulas("ObraDesde").Text = htParameters("NObraDesde")
        objcFormulas("ObraHasta").Text = htParameters("NObraHasta")

        ' Both grouping flags arrive as -1 when checked and 0 otherwise.
        objcFormulas("AgruparPorEmpresa").Text = CType(htParameters("AgruparPorEmpresaChecked"), Integer)
        objcFormulas("PorCentroCoste").Text = CType(htParameters("PorCentroCosteChecked"), Integer)

        ' Same lookup: with no matching row, the description is left as it was.
        dtEjercicio = CType(New EjercicioContable, BusinessHelper).SelOnPrimaryKey(htParameters("EjercicioActual"))
        If dtEjercicio.Rows.Count > 0 Then objcFormulas("DescEjercicio").Text = dtEjercicio.Rows(0)("DescEjercicio")
        objcFormulas("IdEjercicio").Text = htParameters("EjercicioActual")
        ' Here EjercicioNIIFTrib is the switch and ConEjercicioTributario supplies the value
        ' shown.
        If htParameters.ContainsKey("EjercicioNIIFTrib") AndAlso htParameters("EjercicioNIIFTrib") Then
            Try
                objcFormulas("EjercicioNIIFPrin").Text = htParameters("ConEjercicioTributario")
            Catch ex As Exception

            End Try

        End If

        ' Same rule as the general balance: the smallest checked level wins, and 7 is used when
        ' none is checked.
        Dim intDigitos As Integer = 7
        If htParameters("Mayor6Checked") Then intDigitos = 6
        If htParameters("Mayor5Checked") Then intDigitos = 5
        If htParameters("Mayor4Checked") Then intDigitos = 4
        If htParameters("Mayor3Checked") Then intDigitos = 3
        If htParameters("Mayor2Checked") Then intDigitos = 2
        If htParameters("Mayor1Checked") Then intDigitos = 1

        objcFormulas("Digitos").Text = intDigitos
        objcFormulas("Ctas_Auxiliares").Text = htParameters("DigitosAuxiliarChecked")

        ' Centre and analytic ranges are copied as given, and empty bounds are passed through
        ' unchanged.
        objcFormulas("CentroGestionDesde").Text = htParameters("CGestionDesde")
        objcFormulas("CentroGestionHasta").Text = htParameters("CGestionHasta")
        objcFormulas("CentroCosteDesde").Text = htParameters("CCosteDesde")
        objcFormulas("CentroCosteHasta").Text = htParameters("CCosteHasta")

        objcFormulas("NivelAnalitica1Desde").Text = htParameters("AnaliticaNivel1Desde")
        objcFormulas("NivelAnalitica1Hasta").Text = htParameters("AnaliticaNivel1Hasta")
        objcFormulas("NivelAnalitica2Desde").Text = htParameters("AnaliticaNivel2Desde")
        objcFormulas("NivelAnalitica2Hasta").Text = htParameters("AnaliticaNivel2Hasta")
        objcFormulas("NivelAnalitica3Desde").Text = htParameters("AnaliticaNivel3Desde")
        objcFormulas("NivelAnalitica3Hasta").Text = htParameters("AnaliticaNivel3Hasta")
        objcFormulas("NivelAnalitica4Desde").Text = htParameters("AnaliticaNivel4Desde")
        objcFormulas("NivelAnalitica4Hasta").Text = htParameters("AnaliticaNivel4Hasta")
        objcFormulas("NivelAnalitica5Desde").Text = htParameters("AnaliticaNivel5Desde")
        objcFormulas("NivelAnalitica5Hasta").Text = htParameters("AnaliticaNivel5Hasta")

    End Sub

    Public Overridable Sub EstablecerFormulas_CtaExplotacion(ByRef objcFormulas As Formulas, ByVal htParameters As Hashtable)
        Dim intHayParametros As Integer
        If htParameters Is Nothing OrElse htParameters.Count <= 0 Then
            intHayParametros = 0
        Else
            intHayParametros = 1
        End If
        Dim blnMonedaA As Boolean

        ' With no parameters, blnMonedaA stays False and currency B is used.
        If 0 <> intHayParametros Then blnMonedaA = (htParameters("Moneda") = "A")

        If blnMonedaA Then
            objcFormulas("Decimales").Text = DiarioContableGeneral.plngDecimales_A
            objcFormulas("Abrev_Moneda").Text = DiarioContableGeneral.pstrAbv_A
        Else
            objcFormulas("Decimales").Text = DiarioContableGeneral.plngDecimales_B
            objcFormulas("Abrev_Moneda").Text = DiarioContableGeneral.pstrAbv_B
        End If

        If 0 <> intHayParametros Then
        ' The month text is written only when a month number is given.
        If Length(htParameters("Mes")) > 0 Then objcFormulas("Mes").Text = htParameters("Mes") & " - " & htParameters("MesNombre")
        objcFormulas("IdEjercicio").Text = htParameters("EjercicioActual")
        ' Same lookup: a missing fiscal year leaves DescEjercicio unchanged.
        Dim dtEjercicio As DataTable = CType(New EjercicioContable, BusinessHelper).SelOnPrimaryKey(htParameters("EjercicioActual"))
        If dtEjercicio.Rows.Count > 0 Then objcFormulas("DescEjercicio").Text = dtEjercicio.Rows(0)("DescEjercicio")
        End If

    End Sub

    Public Overridable Sub EstablecerFormulas_DiarioOficial(ByRef objcFormulas As Formulas, ByVal htParameters As Hashtable)
        Dim blnMonedaA As Boolean = (htParameters("Moneda") = "A")
        ' The formula receives the Boolean text, "True" or "False", unlike the extract, which
        ' sends -1 or 0.
        objcFormulas("MonedaA").Text = blnMonedaA

        If blnMonedaA Then
            objcFormulas("Decimales").Text = DiarioContableGeneral.plngDecimales_A
            objcFormulas("ImpDebeCabecera").Text = "ImpDebe " & DiarioContableGeneral.pstrAbv_A
            objcFormulas("ImpHaberCabecera").Text = "ImpHaber " & DiarioContableGeneral.pstrAbv_A

        Else
            objcFormulas("Decimales").Text = DiarioContableGeneral.plngDecimales_B
            objcFormulas("ImpDebeCabecera").Text = "ImpDebe " & DiarioContableGeneral.pstrAbv_B
            objcFormulas("ImpHaberCabecera").Text = "ImpHaber " & DiarioContableGeneral.pstrAbv_B
        End If

        Dim dtEjercicio As DataTable
        dtEjercicio = CType(New EjercicioContable, BusinessHelper).SelOnPrimaryKey(htParameters("EjercicioActual"))
        If dtEjercicio.Rows.Count > 0 Then objcFormulas("DescEjercicio").Text = dtEjercicio.Rows(0)("DescEjercicio")
        objcFormulas("IdEjercicio").Text = htParameters("EjercicioActual")
        objcFormulas("Fecha").Text = htParameters("FechaDiario")

        ' Both checkbox flags arrive as -1 when checked and 0 otherwise.
        objcFormulas("FechaIntroduccion").Text = CType(htParameters("FechaIntroduccionChecked"), Integer)
        objcFormulas("TotalAsiento").Text = CType(htParameters("TotalAsientoChecked"), Integer)

    End Sub

    Public Overridable Sub EstablecerFormulas_DiarioOficialAnalitico(ByRef objcFormulas As Formulas, ByVal htParameters As Hashtable)
        Dim blnMonedaA As Boolean = (htParameters("Moneda") = "A")
        objcFormulas("MonedaA").Text = blnMonedaA
        If blnMonedaA Then
            objcFormulas("Decimales").Text = DiarioContableGeneral.plngDecimales_A
            objcFormulas("Abrev_Moneda").Text = DiarioContableGeneral.pstrAbv_A

        Else
            objcFormulas("Decimales").Text = DiarioContableGeneral.plngDecimales_B
            objcFormulas("Abrev_Moneda").Text = DiarioContableGeneral.pstrAbv_B
        End If

        Dim dtEjercicio As DataTable
        dtEjercicio = CType(New EjercicioContable, BusinessHelper).SelOnPrimaryKey(htParameters("EjercicioActual"))
        If dtEjercicio.Rows.Count > 0 Then objcFormulas("DescEjercicio").Text = dtEjercicio.Rows(0)("DescEjercicio")
        objcFormulas("IdEjercicio").Text = htParameters("EjercicioActual")
        objcFormulas("Fecha").Text = htParameters("FechaDiario")

        ' A checked entry total reaches the report as -1.
        objcFormulas("TotalAsiento").Text = CType(htParameters("TotalAsientoChecked"), Integer)

    End Sub

    Public Overridable Sub EstablecerFormulas_Extracto(ByRef objcFormulas As Formulas, ByVal htParameters As Hashtable)
        Dim blnMonedaA As Boolean = (htParameters("Moneda") = "A")
        ' Empty dates leave the report's own FechaDesde and FechaHasta untouched.
        If Length(htParameters("FechaDesde")) Then objcFormulas("FechaDesde").Text = htParameters("FechaDesde")
        If Length(htParameters("FechaHasta")) Then objcFormulas("FechaHasta").Text = htParameters("FechaHasta")

        ' CInt(True) is -1, so currency A gives MonedaA = -1 and MonedaB = 0, and currency B the
        ' reverse.
        objcFormulas("MonedaA").Text = CInt(blnMonedaA)
        objcFormulas("MonedaB").Text = CInt(Not blnMonedaA)

        If blnMonedaA Then
            objcFormulas("ImpDebeCabecera").Text = "ImpDebe " & DiarioContableGeneral.pstrAbv_A
            objcFormulas("ImpHaberCabecera").Text = "ImpHaber " & DiarioContableGeneral.pstrAbv_A
            objcFormulas("SaldoCabecera").Text = "Saldo " & DiarioContableGeneral.pstrAbv_A
            Try
                ' In the extract, ConEjercicioNIIFTrib is the switch and EjercicioNIIFTrib
                ' supplies the value shown.
                If CType(htParameters("ConEjercicioNIIFTrib"), Boolean) Then
                    objcFormulas("SaldoCabeceraNIIF").Text = "Saldo NIIF " & DiarioContableGeneral.pstrAbv_A
                    objcFormulas("EjercicioNIIF").Text = htParameters("EjercicioNIIFTrib")
                End If

            Catch ex As Exception

            End Try

        Else
            objcFormulas("ImpDebeCabecera").Text = "ImpDebe " & DiarioContableGeneral.pstrAbv_B
            objcFormulas("ImpHaberCabecera").Text = "ImpHaber " & DiarioContableGeneral.pstrAbv_B
            objcFormulas("SaldoCabecera").Text = "Saldo " & DiarioContableGeneral.pstrAbv_B
            Try
                    If CType(htParameters("ConEjercicioNIIFTrib"), Boolean) Then
                        objcFormulas("SaldoCabeceraNIIF").Text = "Saldo NIIF " & DiarioContableGeneral.pstrAbv_B
                        objcFormulas("EjercicioNIIF").Text = htParameters("EjercicioNIIFTrib")
                    End If
            Catch ex As Exception
            End Try

        End If

        ' A checked page-per-account flag reaches the report as -1.
        objcFormulas("Salto").Text = CType(htParameters("CuentaPaginaChecked"), Integer)

    End Sub
    ''' <summary>
    ''' Función que mostrará un mensaje al usuario en caso de que no se informen los campos obligatorios. 
    ''' Se establecerán las fórmulas en el informe destino, en concreto la del Tipo de Informe. 
    ''' En nuesto caso, dependiendo del campo Tipo de Informe de la plantilla, se generará un informe por meses, 
    ''' un informe acumulativo o un informe de tipo Estado Financiero de patrimonio neto:
    ''' </summary>
    ''' <param name="objBalanceInfoRequest">Tipo de dato BalancePersonalizadoInfoRequest, con las propiedades requeridas para los informe de balance personalizados..</param>
    ''' <param name="intTipoInforme">Tipo de dato Integer, con el Tipo de Informe.</param>
    Public Function EstablecerInformeBalancePersonalizado(ByRef objBalanceInfoRequest As BalancePersonalizadoInfoRequest, ByRef intTipoInforme As Integer) As Boolean

        ' The checks run in order and stop at the first gap, so at most one message is shown per
        ' call. EstablecerTipoInforme runs only when the request, IDBalance and EjercicioActual
        ' are all present.
        Dim blnFaltanCamposObligatorios As Boolean = Not objBalanceInfoRequest Is Nothing

        If Not blnFaltanCamposObligatorios Then
            ExpertisApp.GenerateMessage("Faltan campos obligatorios por informar.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'Mostramos un mensaje de que faltan campos obligatorios y salimos de la función.
        Else
            'Si hemos informado los campos obligatorios, entonces comprobamos el ID del Informe.
            blnFaltanCamposObligatorios = Length(objBalanceInfoRequest.IDBalance) = 0
            If blnFaltanCamposObligatorios Then
                ExpertisApp.GenerateMessage("Falta por informar el Código del Informe.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                'Mostrar mensaje indicando que falta el Código del Informe y salirnos de la función.
            Else
                'Si hemos informamos el ID del Informe, comprobamos que hayamos informado el Ejercicio predeterminado.
                blnFaltanCamposObligatorios = Length(objBalanceInfoRequest.EjercicioActual) = 0
                If blnFaltanCamposObligatorios Then
                    ExpertisApp.GenerateMessage("Falta por informar el ejercicio predeterminado.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    'Mostrar mensaje indicando que falta el ejercicio predeterminado y salirnos de la función.
                Else
                    'Si hemos informado el ejercicio, seteamos el informe destino a ejecutar en la propiedad DataBaseAliasReport a través del 
                    'establecimiento del tipo de informe a generar en el método EstablecerTipoInforme. 
                    'Este método nos almacenará el nombre y ruta del informe a ejecutar en la propiedad DataBaseAliasReport
                    'del objeto BalancePersonalizadoInfoRequest.
                    EstablecerTipoInforme(objBalanceInfoRequest)
                End If

            End If

        End If

        ' True when a required field is missing, so the callers generate the report only on False.
        Return objBalanceInfoRequest Is Nothing OrElse blnFaltanCamposObligatorios
    End Function
    ''' <summary>
    ''' Método que establecerá en la propiedad DataBaseAliasReport del objeto BalancePersonalizadoInfoRequest el nombre y ruta del informe a generar, dependiendo del tipo de informe que elijamos, en el campo TipoInforme. (Por Meses, Acumulado y Detallado y Estado Financiero de Balance de Situación y Patrimonio Neto)
    ''' </summary><param name="objBalanceInfoRequest">Tipo de dato BalancePersonalizadoInfoRequest, con las propiedades requeridas para los informe de balance personalizados.</param>
    ''' <remarks>Se llama desde la función EstablecerInformeBalancePersonalizado.</remarks>
    Public Overridable Sub EstablecerTipoInforme(ByRef objBalanceInfoRequest As BalancePersonalizadoInfoRequest)
        ' Only the Acumulativo case reads the template, and it does so before NColumnas is
        ' counted.
        Dim blnExistePlantillaHaber As Boolean
        If (Not objBalanceInfoRequest Is Nothing) Then
            Select Case objBalanceInfoRequest.TipoInforme
                Case enumbpTipoInforme.Acumulativo
                    blnExistePlantillaHaber = ExistePlantillaHaber(objBalanceInfoRequest.IDBalance)
                    If blnExistePlantillaHaber Then
                        objBalanceInfoRequest.ColumnaNotas = False
                    End If
                    ' The count starts at 1 and only grows, so it is never below 1 and the Select
                    ' below always picks a layout. Example: previous year, budget and variations
                    ' on gives 1 + 1 + 1 + 1 + 1 = 5, so the N-column layout is used.
                    objBalanceInfoRequest.NColumnas = 1
                    ' Credit-side templates drop the notes column before counting, so ColumnaNotas
                    ' is forced off on the request itself and stays off for the caller.
                    If objBalanceInfoRequest.ColumnaAñoAnterior Then objBalanceInfoRequest.NColumnas += 1 ' Se recalcula el número de columnas.
                    If objBalanceInfoRequest.EjercicioNIIF Then objBalanceInfoRequest.NColumnas += 1 ' Se recalcula el número de columnas.
                    If objBalanceInfoRequest.ColumnaAcumulado Then objBalanceInfoRequest.NColumnas += 1 ' Se recalcula el número de columnas.
                    If objBalanceInfoRequest.ColumnaPresupuesto Then objBalanceInfoRequest.NColumnas += 1 ' Se recalcula el número de columnas.
                    If objBalanceInfoRequest.ColumnaPorcentaje Then objBalanceInfoRequest.NColumnas += 1 ' Se recalcula el número de columnas.
                    If objBalanceInfoRequest.ColumnaNotas Then objBalanceInfoRequest.NColumnas += 1 ' Se recalcula el número de columnas.
                    If (objBalanceInfoRequest.MostrarVariaciones AndAlso objBalanceInfoRequest.ColumnaAñoAnterior) Then objBalanceInfoRequest.NColumnas += 1 ' Se recalcula el número de columnas.
                    If (objBalanceInfoRequest.MostrarVariaciones AndAlso objBalanceInfoRequest.EjercicioNIIF) Then objBalanceInfoRequest.NColumnas += 1 ' Se recalcula el número de columnas.
                    If (objBalanceInfoRequest.MostrarVariaciones AndAlso objBalanceInfoRequest.ColumnaAcumulado) Then objBalanceInfoRequest.NColumnas += 1 ' Se recalcula el número de columnas.
                    If (objBalanceInfoRequest.MostrarVariaciones AndAlso objBalanceInfoRequest.ColumnaPresupuesto) Then objBalanceInfoRequest.NColumnas += 1 ' Se recalcula el número de columnas.
                    ' By management centre always uses its own layout whatever the column count,
                    ' though NColumnas is still recalculated above.
                    If (objBalanceInfoRequest.TipoBalance = enumbpTipoBalance.PorCentroGestion) Then
                        objBalanceInfoRequest.DataBaseAliasReport = DATABASEALIAS_TIPO_BALANCE_CGESTION_A
                    Else
                        Select Case objBalanceInfoRequest.NColumnas
                            ' With 1 or 2 columns, the two-column layout is used only when the
                            ' template has at least one credit (H) line. Otherwise the N-column
                            ' layout is used.
                            Case 1, 2                                'Para estos dos casos tenemos que comprobar si el "Informe destino" tiene "Columna de saldo Haber"
                                blnExistePlantillaHaber = ExistePlantillaHaber(objBalanceInfoRequest.IDBalance)
                                If blnExistePlantillaHaber Then
                                    objBalanceInfoRequest.DataBaseAliasReport = DATABASEALIAS_TIPO_BALANCE_CON_2COLUMNAS_A
                                Else
                                    objBalanceInfoRequest.DataBaseAliasReport = DATABASEALIAS_TIPO_BALANCE_CON_NCOLUMNAS_A
                                End If
                            ' Reached for 3 or more columns, whatever the template's credit lines
                            ' are.
                            Case Is > 2
                                objBalanceInfoRequest.DataBaseAliasReport = DATABASEALIAS_TIPO_BALANCE_CON_NCOLUMNAS_A
                        End Select
                    End If
                Case enumbpTipoInforme.PorMeses
                    ' Monthly reports use a fixed 14 columns, and every column flag on the request
                    ' is ignored.
                    objBalanceInfoRequest.NColumnas = 14
                    objBalanceInfoRequest.DataBaseAliasReport = DATABASEALIAS_TIPO_BALANCE_POR_MESES
                ' NColumnas keeps whatever value the request already had. Any other TipoInforme
                ' leaves DataBaseAliasReport unchanged.
                Case enumbpTipoInforme.BalanceSituacion
                    objBalanceInfoRequest.DataBaseAliasReport = DATABASEALIAS_TIPO_BALANCE_PATRIMONIO

            End Select
        End If
    End Sub

    ''' <summary>
    ''' True when the template of this report has at least one line whose DH is "H".
    ''' </summary>
    Protected Overridable Function ExistePlantillaHaber(ByVal IDInforme As String) As Boolean
        Dim dt As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDInforme", IDInforme))
        f.Add(New StringFilterItem("DH", "H"))
        dt = New PlantillaBalanceInforme().Filter(f)
        Return (dt.Rows.Count > 0)
    End Function

End Class
End Namespace
