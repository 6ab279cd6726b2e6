' Collects the options for a custom balance report, validates them, and has clsReports prepare and
' generate the report. The results are kept in form fields: the alias, titles, column count,
' column labels and the Debe/Haber tables. A run can instead load those same fields from an XML
' file written earlier, or also save them to one. mblnCerrar and mblnCancelar carry the outcome:
' the Closing handler refuses to close while mblnCerrar is False, and mblnCancelar records whether
' the run was cancelled. GuardarFichero writes the Debe, Haber and DatosInforme tables, and
' CargarFichero reads them back by those same table and column names, so both sides must change
' together. Option Compare Text makes every string comparison here case-insensitive, including the
' report-alias checks.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class FrmBalancePreImpresion
        Inherits FormBase

#Region " Variables miembro "

#End Region

#Region " Constructores "

#End Region

#Region " Métodos "
#Region " Generar Balance / Cancelar "
        ''' <summary>
        ''' Validates the dialog, then either loads a saved report or generates a new one and
        ''' optionally saves it. Every validation failure sets mblnCerrar to False and mblnCancelar
        ''' to True. That way the Closing handler blocks the close, the tail skips Close, and the
        ''' user can correct the inputs.
        ''' </summary>
        Protected Overridable Sub cmbImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbImprimir.Click

            Dim objReport As clsReports = Nothing
            Dim idInforme As Integer
            Dim intNumColumnas As Integer
            Dim dtEjercicio As DataTable
            Dim dtInforme As DataTable
            Dim dtmFechaEntradaDesde, dtmFechaEntradaHasta As Date
            Dim strHDetalle, strDDetalle As String

            Try
                Dim r As Boolean

                ' Assume success first; only the branches below can turn the run into a rejection
                ' or a cancellation.
                mblnCerrar = True
                mblnCancelar = False
                ' File mode skips all validation and generation. mblnCancelar stays False, so
                ' after loading, the tail below still sets mblnVistaPrevia and calls Close again.
                If chkLeerDeFichero.Checked = True Then
                    ' mstrFicheroRead is set by chkLeerDeFichero_CheckedChanged and is empty when
                    ' the open dialog was dismissed. It is also cleared by every Closing event.
                    If mstrFicheroRead <> String.Empty Then
                        CargarFichero(mstrFicheroRead)
                        Me.Close()
                    Else
                        mblnCerrar = False
                        mblnCancelar = True
                        ExpertisApp.GenerateMessage("El fichero introducido no existe.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Else
                    ' An empty report-type search box stops the run before any TipoBalance lookup
                    ' on the selected row.
                    If Length(advIDInforme.Text) = 0 Then
                        mblnCerrar = False
                        mblnCancelar = True
                        ExpertisApp.GenerateMessage("Es necesario seleccionar un tipo de informe.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' Analytic balances are rejected outright. Return skips the common tail,
                        ' but Finally still restores the cursor.
                        If advIDInforme.SelectedRow().Item("TipoBalance") = enumbpTipoBalance.Analitico Then
                            mblnCerrar = False
                            mblnCancelar = True
                            ExpertisApp.GenerateMessage("El Balance Seleccionado es Analítico. Seleccione otro Tipo de Balance.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return
                        Else
                            ' Period checks apply only to non-Patrimonio balances, whose period
                            ' controls stay enabled. For Patrimonio,
                            ' BloquearControlesPorPatrimonio disables them.
                            If advIDInforme.SelectedRow().Item("TipoBalance") <> enumbpTipoBalance.Patrimonio Then
                                ' In accumulated mode, a month range needs both month boxes and a
                                ' date range needs both date boxes. A missing value jumps to emp.
                                If rbtAcumulado.Checked = True AndAlso rbtOptMeses.Checked = True Then
                                    If Length(advPeriodoDesde.Text) = 0 OrElse Length(advPeriodoHasta.Text) = 0 Then
                                        GoTo emp
                                    End If
                                End If
                                If rbtAcumulado.Checked = True AndAlso rbtOptFechas.Checked = True Then
                                    If Length(cbxFechaDesde.Value) = 0 OrElse Length(cbxFechaHasta.Value) = 0 Then
                                        GoTo emp
                                    End If
                                End If
                            End If
                            ' bazar stays 0 on the normal path. The jump to emp skips this
                            ' assignment and sets it to 1, so both missing-period cases reach the
                            ' same check below.
                            Dim bazar As Integer = 0
                            GoTo fin_emp
emp:
                            bazar = 1
fin_emp:
                            ' A non-zero Integer is read as True here. Both the month case and the
                            ' date case therefore show this one message.
                            If bazar Then
                                mblnCerrar = False
                                mblnCancelar = True
                                ExpertisApp.GenerateMessage("Los campos Mes desde y Mes hasta son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ElseIf chkMostrarVariaciones.Checked AndAlso chkAñadirColAcumulados.Checked = False AndAlso _
                                    chkComparaAñoAnterior.Checked = False AndAlso chkComparaPresupuesto.Checked = False AndAlso _
                                    ((New Parametro).ContabilidadMultiple() = False OrElse ChkEjercicioTributario.Checked = False) Then
                                ' Variations need at least one comparison column. This rejection
                                ' applies unless multiple accounting is on and the tax-year box
                                ' is ticked.
                                mblnCerrar = False
                                mblnCancelar = True
                                ' With multiple accounting enabled, the message adds the NIIF
                                ' option to the list of comparison choices, matching the exemption
                                ' in the condition above.
                                If (New Parametro).ContabilidadMultiple Then
                                    ExpertisApp.GenerateMessage("Para mostrar las Variaciones, es necesario que esté marcada al menos 1 de las siguientes opciones:|" & _
                                                                    "Añadir Año Anterior, Añadir Acumulados, Añadir Presupuestos, Añadir Ejercicio NIIF.", MessageBoxButtons.OK, MessageBoxIcon.Information, vbNewLine)
                                Else
                                    ExpertisApp.GenerateMessage("Para mostrar las Variaciones, es necesario que esté marcada al menos 1 de las siguientes opciones:|" & _
                                                                    "Añadir Año Anterior, Añadir Acumulados, Añadir Presupuestos.", MessageBoxButtons.OK, MessageBoxIcon.Information, vbNewLine)
                                End If
                            Else
                                Me.Cursor = Cursors.WaitCursor
                                objReport = New clsReports()
                                'Obtenemos los parámetros del informe
                                Dim oParamRequ As BalancePersonalizadoInfoRequest = PrepararParametros()

                                ' Generation continues only when this call returns False. A True
                                ' result goes straight to the save check and the tail with
                                ' mblnCancelar still False, so the form closes without generating
                                ' data.
                                r = objReport.EstablecerInformeBalancePersonalizado(oParamRequ, idInforme)
                                If Not r Then
                                    ' The alias and column count are kept for CrearDTInforme, so a
                                    ' saved file records which report layout produced it.
                                    mstrDataBaseAliasInforme = oParamRequ.DataBaseAliasReport
                                    mintNumColumnas = oParamRequ.NColumnas
                                    ' Accumulated reports allow at most 8 columns unless the
                                    ' report is by change in equity. For example, 9 columns shows
                                    ' this message. Exit Sub bypasses the tail, so Close is never
                                    ' called and the form stays open.
                                    If rbtAcumulado.Checked AndAlso mintNumColumnas > 8 AndAlso Not oParamRequ.PorCambioPatrimonio Then
                                        ExpertisApp.GenerateMessage("Debe desmarcar alguna opción de visualización de datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        mblnCancelar = True
                                        Exit Sub
                                    Else
                                        Me.Cursor = Cursors.WaitCursor

                                        ' The detail-label array is created on each detail run, with
                                        ' one slot or two when the previous-year column is shown.
                                        If oParamRequ.MostrarDetalle Then 'Informe que muestra detalle
                                            ' Min is the number of detail-label slots: 1 normally,
                                            ' or 2 when the previous-year column is shown.
                                            Dim Min As Integer = 1

                                            ' Si se muestran dos columnas con detalle,
                                            ' el tamaño del array se ampliará a 2.
                                            If oParamRequ.ColumnaAñoAnterior Then
                                                Min = 2
                                            End If

                                            EtiquetasDetalle = Array.CreateInstance(GetType(String), Min)
                                        End If

                                        ' The result decides mblnCancelar and supplies the error
                                        ' text, the titles and the column descriptions read below.
                                        Dim oGenerarBalanceInforme As BalancePersonalizadoInfoResult = objReport.GenerarInformeBalancePersonalizado(idInforme, oParamRequ, mdtDebe, mdtHaber)
                                        mblnCancelar = oGenerarBalanceInforme.CancelarImpresion
                                        mMensajeError = oGenerarBalanceInforme.MensajeError

                                        If Not mblnCancelar Then
                                            If Not oGenerarBalanceInforme.TitulosInforme Is Nothing Then
                                                ' Concatenating String.Empty turns a Nothing title
                                                ' into an empty string, so later writes into DataRow
                                                ' cells never receive Nothing.
                                                mstrTituloInforme = oGenerarBalanceInforme.TitulosInforme.TituloPrincipal & String.Empty
                                                mstrTituloColDcha = oGenerarBalanceInforme.TitulosInforme.TituloDcha & String.Empty
                                                mstrTituloColIzq = oGenerarBalanceInforme.TitulosInforme.TituloIzq & String.Empty
                                            End If

                                            If Not oGenerarBalanceInforme.Columnas Is Nothing AndAlso oGenerarBalanceInforme.Columnas.Length > 0 Then
                                                Dim i, lenMax, j As Integer

                                                ' A value of -1 means no Notas column was found;
                                                ' otherwise it holds that column's Posicion.
                                                mPosColumnaNotas = -1
                                                If maEtiquetasColumnas Is Nothing OrElse maEtiquetasColumnas.Length <> oParamRequ.NColumnas Then
                                                    ' Sized from NColumnas when missing or of another size. Clearing
                                                    ' it on every run stops labels from an earlier run
                                                    ' carrying over.
                                                    ReDim maEtiquetasColumnas(oParamRequ.NColumnas - 1)
                                                End If
                                                Array.Clear(maEtiquetasColumnas, 0, maEtiquetasColumnas.Length)
                                                lenMax = oGenerarBalanceInforme.Columnas.Length - 1

                                                Dim strEtiquetaA_Detalle, strEtiquetaB_Detalle As String

                                                ' Walks every returned column. Each one fills its
                                                ' label slot, may mark the notes column, and may
                                                ' feed the detail labels.
                                                For i = 0 To lenMax
                                                    If Not oGenerarBalanceInforme.Columnas(i) Is Nothing AndAlso oGenerarBalanceInforme.Columnas(i).Columna = enumbpTipoColumna.Notas Then
                                                        mPosColumnaNotas = oGenerarBalanceInforme.Columnas(i).Posicion
                                                    End If
                                                    If Not oGenerarBalanceInforme.Columnas(i) Is Nothing Then
                                                        ' Posicion is 1-based while the array is 0-based: a
                                                        ' column at Posicion 3 writes its label to index 2.
                                                        ' A Nothing entry clears index i instead.
                                                        maEtiquetasColumnas(oGenerarBalanceInforme.Columnas(i).Posicion - 1) = oGenerarBalanceInforme.Columnas(i).Etiqueta & String.Empty
                                                    Else
                                                        'Ponemos a vacío los registros no utilizados.
                                                        maEtiquetasColumnas(i) = String.Empty
                                                    End If

                                                    ' Detail labels come only from balance columns
                                                    ' (Saldo or SaldoTotalAcumulado), and only when the
                                                    ' report shows detail.
                                                    If oParamRequ.MostrarDetalle AndAlso Not oGenerarBalanceInforme.Columnas(i) Is Nothing AndAlso ( _
                                                       oGenerarBalanceInforme.Columnas(i).Columna = enumbpTipoColumna.Saldo OrElse _
                                                       oGenerarBalanceInforme.Columnas(i).Columna = enumbpTipoColumna.SaldoTotalAcumulado) Then
                                                        Dim oEjercicioContable As New EjercicioContable
                                                        Dim dtmFechaEjercicioDesde, dtmFechaEjercicioHasta As Date

                                                        ' The current fiscal year is read again for each
                                                        ' matching column. Its FechaDesde and FechaHasta
                                                        ' decide whether a column belongs to the current
                                                        ' year.
                                                        dtEjercicio = oEjercicioContable.SelOnPrimaryKey(oParamRequ.EjercicioActual)
                                                        If dtEjercicio.Rows.Count > 0 Then


                                                            dtmFechaEjercicioDesde = dtEjercicio.Rows(0).Item("FechaDesde")
                                                            dtmFechaEjercicioHasta = dtEjercicio.Rows(0).Item("FechaHasta")

                                                        Else
                                                            ' When the year is not found, the message is shown
                                                            ' and both dates keep the Date default. The
                                                            ' comparison below still runs with those values.
                                                            ExpertisApp.GenerateMessage("El Ejercicio introducido no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                        End If

                                                        If Not EtiquetasDetalle Is Nothing Then
                                                            ' A Saldo column lying wholly inside the year
                                                            ' becomes label A; any other balance column becomes
                                                            ' label B. For example, a year from 1 January to 31
                                                            ' December with a Saldo column for March gives A.
                                                            If oGenerarBalanceInforme.Columnas(i).Columna = enumbpTipoColumna.Saldo AndAlso _
                                                              oGenerarBalanceInforme.Columnas(i).FechaDesde >= dtmFechaEjercicioDesde AndAlso oGenerarBalanceInforme.Columnas(i).FechaHasta <= dtmFechaEjercicioHasta Then

                                                                strEtiquetaA_Detalle = oGenerarBalanceInforme.Columnas(i).Etiqueta
                                                            Else
                                                                strEtiquetaB_Detalle = oGenerarBalanceInforme.Columnas(i).Etiqueta
                                                            End If

                                                            ' Slot 0 gets A for single-column detail. With the
                                                            ' previous-year column, slot 0 gets B and slot 1
                                                            ' gets A. Each matching column rewrites the slots,
                                                            ' so the last values seen win.
                                                            EtiquetasDetalle(0) = strEtiquetaA_Detalle

                                                            If oParamRequ.ColumnaAñoAnterior Then
                                                                EtiquetasDetalle(1) = strEtiquetaA_Detalle
                                                                EtiquetasDetalle(0) = strEtiquetaB_Detalle
                                                            End If
                                                        End If
                                                    End If
                                                Next
                                            End If

                                            Me.Refresh()
                                        End If
                                    End If
                                End If

                                ' Saving happens only after a successful generation or when the
                                ' setup call returned True. A failed save sets mblnCancelar, so
                                ' the tail keeps the form open.
                                If chkGrabaEnFichero.Checked AndAlso Not mblnCancelar Then
                                    Dim htDataTablesInforme As New Hashtable

                                    ' The table names become the keys CargarFichero looks up.
                                    ' GuardarFichero adds each table under its own TableName, not
                                    ' under the hashtable key.
                                    mdtDebe.TableName = "Debe"
                                    htDataTablesInforme("Debe") = mdtDebe

                                    ' Haber is saved only when it has rows. CargarFichero leaves
                                    ' mdtHaber unchanged when the file has no Haber table.
                                    If Not mdtHaber Is Nothing AndAlso mdtHaber.Rows.Count > 0 Then
                                        mdtHaber.TableName = "Haber"
                                        htDataTablesInforme("Haber") = mdtHaber
                                    End If

                                    Dim dtInfoAdiccional As DataTable = Me.CrearDTInforme
                                    htDataTablesInforme("DatosInforme") = dtInfoAdiccional

                                    mblnCancelar = Not Me.GuardarFichero(mstrFicheroSave, htDataTablesInforme)
                                End If
                            End If
                        End If

                    End If
                End If

                ' This is the common tail for every branch that does not Return or Exit Sub. Close
                ' raises Closing, which checks mblnCerrar, and afterwards mblnCancelar is forced
                ' back to False.
                If Not mblnCancelar Then
                    mblnVistaPrevia = chkPreview.Checked
                    Me.Close()
                    mblnCancelar = False
                Else
                    mblnCancelar = True
                End If

            Catch ex As Exception
                ' Any exception, including a malformed file read by CargarFichero, cancels the
                ' run. mblnCerrar is left as it was, but Close is not called here.
                mblnCancelar = True
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Me.Cursor = Cursors.Default()
                objReport = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' Builds the single-row DatosInforme table from the form fields set by generation.
        ''' Columns.Add with only a name creates String columns, so numbers are stored as text and
        ''' CargarFichero converts them back.
        ''' </summary>
        Protected Overridable Function CrearDTInforme() As DataTable
            Dim dtInforme As DataTable
            Dim drInforme As DataRow
            Dim nombre_campo As String
            Dim i As Integer

            'Obtenemos el esquema de la tabla ahuxiliar
            dtInforme = New DataTable
            dtInforme.TableName = "DatosInforme"
            dtInforme.Columns.Add("DataBaseAliasInforme")
            dtInforme.Columns.Add("TituloInforme")
            dtInforme.Columns.Add("TituloDerecha")
            dtInforme.Columns.Add("TituloIzquierda")
            dtInforme.Columns.Add("Ejercicio")
            dtInforme.Columns.Add("CGestionD")
            dtInforme.Columns.Add("CGestionH")
            dtInforme.Columns.Add("CCosteD")
            dtInforme.Columns.Add("CCosteH")
            dtInforme.Columns.Add("ObraDesde")
            dtInforme.Columns.Add("ObraHasta")

            dtInforme.Columns.Add("Desde")
            dtInforme.Columns.Add("Hasta")
            dtInforme.Columns.Add("Moneda")
            dtInforme.Columns.Add("Decimales")
            dtInforme.Columns.Add("NumColumnas")

            ' One EtiquetaSaldo column is added per label slot, numbered from 1. Three labels give
            ' EtiquetaSaldo1, EtiquetaSaldo2 and EtiquetaSaldo3, matching the names CargarFichero
            ' reads.
            If Not maEtiquetasColumnas Is Nothing Then
                For i = 0 To maEtiquetasColumnas.Length - 1
                    nombre_campo = "EtiquetaSaldo" & (i + 1)
                    dtInforme.Columns.Add(nombre_campo)
                Next
            End If

            drInforme = dtInforme.NewRow

            drInforme.Item("DataBaseAliasInforme") = mstrDataBaseAliasInforme
            drInforme.Item("TituloInforme") = mstrTituloInforme
            drInforme.Item("TituloDerecha") = mstrTituloColDcha
            drInforme.Item("TituloIzquierda") = mstrTituloColIzq
            drInforme.Item("Ejercicio") = mstrEjercicioActual

            ' For the by-month alias, the management-centre range is left null. CargarFichero
            ' applies the same test and skips reading it.
            If drInforme.Item("DataBaseAliasInforme") <> clsReports.DATABASEALIAS_TIPO_BALANCE_POR_MESES Then
                drInforme.Item("CGestionD") = mstrCGestionD
                drInforme.Item("CGestionH") = mstrCGestionH
            End If
            drInforme.Item("CCosteD") = mstrCCosteD
            drInforme.Item("CCosteH") = mstrCCosteH
            drInforme.Item("ObraDesde") = mstrObraDesde
            drInforme.Item("ObraHasta") = mstrObraHasta

            drInforme.Item("Desde") = mstrPeriodoDesde
            drInforme.Item("Hasta") = mstrPeriodoHasta
            drInforme.Item("Moneda") = mstrDescMoneda
            drInforme.Item("Decimales") = mintNumDecimales
            drInforme.Item("NumColumnas") = mintNumColumnas

            If Not maEtiquetasColumnas Is Nothing Then
                For i = 0 To maEtiquetasColumnas.Length - 1
                    nombre_campo = "EtiquetaSaldo" & (i + 1)
                    drInforme.Item(nombre_campo) = maEtiquetasColumnas(i) & String.Empty
                Next
            End If

            dtInforme.Rows.Add(drInforme)

            Return dtInforme
        End Function

        ''' <summary>
        ''' Restores the report fields and the Debe/Haber tables from a file written by
        ''' GuardarFichero, reading the embedded schema. An empty path leaves every field as it was.
        ''' </summary>
        Protected Overridable Sub CargarFichero(ByRef strFichero As String)
            Dim ds As DataSet
            Dim strTbl As String
            Dim i, j As Integer
            'Leemos el informe del fichero especificado
            If strFichero.Length > 0 Then
                ds = New DataSet()
                Dim oSettings As New System.Xml.XmlReaderSettings()
                ' With DTD processing prohibited and no resolver, a file that contains a DTD makes
                ' the reader throw. The exception reaches the caller's Catch.
                oSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
                oSettings.XmlResolver = Nothing
                Using oReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(strFichero, oSettings)
                    ds.ReadXml(oReader, XmlReadMode.ReadSchema)
                End Using

                strTbl = "DatosInforme"
                ' Assumes the DatosInforme table exists and has at least one row; otherwise an
                ' exception reaches the caller's Catch.
                mstrDataBaseAliasInforme = CType(ds.Tables(strTbl).Rows(0).Item("DataBaseAliasInforme"), String)
                mintNumColumnas = CType(ds.Tables(strTbl).Rows(0).Item("NumColumnas"), Integer)
                mstrTituloInforme = CType(ds.Tables(strTbl).Rows(0).Item("TituloInforme"), String)
                mstrTituloColDcha = CType(ds.Tables(strTbl).Rows(0).Item("TituloDerecha"), String)
                mstrTituloColIzq = CType(ds.Tables(strTbl).Rows(0).Item("TituloIzquierda"), String)
                mstrEjercicioActual = CType(ds.Tables(strTbl).Rows(0).Item("Ejercicio"), String)

                ' Mirrors CrearDTInforme: the management-centre range is read only for aliases
                ' other than by-month.
                If mstrDataBaseAliasInforme <> clsReports.DATABASEALIAS_TIPO_BALANCE_POR_MESES Then
                    mstrCGestionD = CType(ds.Tables(strTbl).Rows(0).Item("CGestionD"), String)
                    mstrCGestionH = CType(ds.Tables(strTbl).Rows(0).Item("CGestionH"), String)
                End If

                mstrCCosteD = CType(ds.Tables(strTbl).Rows(0).Item("CCosteD"), String)
                mstrCCosteH = CType(ds.Tables(strTbl).Rows(0).Item("CCosteH"), String)
                mstrObraDesde = CType(ds.Tables(strTbl).Rows(0).Item("ObraDesde"), String)
                mstrObraHasta = CType(ds.Tables(strTbl).Rows(0).Item("ObraHasta"), String)

                mstrPeriodoDesde = CType(ds.Tables(strTbl).Rows(0).Item("Desde"), String)
                mstrPeriodoHasta = CType(ds.Tables(strTbl).Rows(0).Item("Hasta"), String)
                mstrDescMoneda = CType(ds.Tables(strTbl).Rows(0).Item("Moneda"), String)
                mintNumDecimales = CType(ds.Tables(strTbl).Rows(0).Item("Decimales"), Integer)
                mintNumColumnas = CType(ds.Tables(strTbl).Rows(0).Item("NumColumnas"), Integer)

                ' Column labels are restored only for the two-column A and N-column A aliases. For
                ' any other alias, maEtiquetasColumnas keeps whatever the last run left in it.
                If mstrDataBaseAliasInforme = clsReports.DATABASEALIAS_TIPO_BALANCE_CON_2COLUMNAS_A OrElse _
                   mstrDataBaseAliasInforme = clsReports.DATABASEALIAS_TIPO_BALANCE_CON_NCOLUMNAS_A Then
                    ' The array is resized to NumColumnas unless its size already matches, and
                    ' each EtiquetaSaldo column from 1 to NumColumnas is then read. The file must
                    ' hold that many label columns.
                    If maEtiquetasColumnas Is Nothing OrElse maEtiquetasColumnas.Length <> mintNumColumnas Then
                        ' An existing array is reused only when its size already matches
                        ' mintNumColumnas.
                        ReDim maEtiquetasColumnas(mintNumColumnas - 1)
                    End If

                    For j = 0 To mintNumColumnas - 1
                        maEtiquetasColumnas(j) = CType(ds.Tables(strTbl).Rows(0).Item("EtiquetaSaldo" & (j + 1)), String)
                    Next
                End If

                'Traspasar los datos a los datatables
                If Not ds.Tables("Debe") Is Nothing Then
                    ' Copy gives a table that is detached from the temporary DataSet. A file
                    ' without Debe or Haber leaves the matching field as it was.
                    mdtDebe = ds.Tables("Debe").Copy()
                End If

                If Not ds.Tables("Haber") Is Nothing Then
                    mdtHaber = ds.Tables("Haber").Copy()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Writes every DataTable in the hashtable into one new DataSet, then into an XML file with
        ''' its schema. The return value is True when the write succeeds or when there is nothing to
        ''' write. It is False after an exception, which is reported to the user.
        ''' </summary>
        Protected Overridable Function GuardarFichero(ByVal strFichero As String, _
                                            ByVal htDataTables As Hashtable) As Boolean
            Dim bOk As Boolean
            Dim ds As DataSet
            Dim vKeys As System.Collections.IEnumerator

            Try
                ' Array de matrices para guardar varios tipos de datatables.
                ' La clave (key) de la hashtable será el nombre de la tabla.
                bOk = True

                If Not htDataTables Is Nothing AndAlso htDataTables.Count > 0 Then
                    ds = New DataSet()
                    vKeys = htDataTables.Keys.GetEnumerator()
                    ' Para cada objeto DataTable, asignarle el nombre de la tabla
                    vKeys.Reset()
                    ' Hashtable enumeration order is not defined, so the tables can appear in any
                    ' order in the file; readers locate them by name.
                    While vKeys.MoveNext
                        ' Si se introduce el nombre manualmente, el data adapter
                        ' no lo reconoce
                        ds.Tables.Add(htDataTables.Item(vKeys.Current()))
                    End While
                    vKeys = Nothing
                    'Grabamos el fichero con el informe
                    ds.WriteXml(strFichero, XmlWriteMode.WriteSchema)
                End If
            Catch ex As Exception
                bOk = False
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Return bOk
        End Function

        ''' <summary>
        ''' Marks the dialog as closable and cancelled, so the Closing handler lets it close and
        ''' mblnCancelar reports the cancellation.
        ''' </summary>
        Protected Overridable Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
            mblnCerrar = True
            mblnCancelar = True
            Me.Close()
        End Sub
#End Region

#Region " Lectura y Grabación a ficheros "
        ''' <summary>
        ''' Reading and saving are mutually exclusive: ticking this box unticks the save box. The
        ''' save handler then runs but does nothing, because that box is now unchecked.
        ''' </summary>
        Protected Overridable Sub chkLeerDeFichero_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLeerDeFichero.CheckedChanged
            Dim x As Integer

            Try
                If chkLeerDeFichero.Checked = True Then
                    chkGrabaEnFichero.Checked = False

                    OpenFileDialog1.Filter = "Datos XML (*.xml)|*.xml"
                    If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                        mstrFicheroRead = OpenFileDialog1.FileName
                        ' InStr compares case-insensitively and searches the whole path, not just
                        ' its end. The extension is appended only when it appears nowhere in the
                        ' path.
                        x = InStr(1, mstrFicheroRead, Me.cnEXT_FICHERO, CompareMethod.Text)
                        If x = 0 Then
                            mstrFicheroRead = mstrFicheroRead & Me.cnEXT_FICHERO
                        End If
                    Else
                        ' A dismissed dialog clears the path, which the print handler then reports
                        ' as a missing file. Unticking the box does not clear the path.
                        mstrFicheroRead = String.Empty
                    End If
                End If

            Catch ex As Exception
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ''' <summary>
        ''' The same rules apply for the save path: ticking it unticks reading, and a dismissed
        ''' dialog leaves mstrFicheroSave empty.
        ''' </summary>
        Protected Overridable Sub chkGrabaEnFichero_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGrabaEnFichero.CheckedChanged
            Dim x As Integer

            Try
                If chkGrabaEnFichero.Checked = True Then
                    chkLeerDeFichero.Checked = False

                    SaveFileDialog1.Filter = "Datos XML (*.xml)|*.xml"
                    If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                        mstrFicheroSave = SaveFileDialog1.FileName
                        x = InStr(1, mstrFicheroSave, Me.cnEXT_FICHERO, CompareMethod.Text)
                        If x = 0 Then
                            mstrFicheroSave = mstrFicheroSave & Me.cnEXT_FICHERO
                        End If
                    Else
                        mstrFicheroSave = String.Empty
                    End If
                End If

            Catch ex As Exception
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub
#End Region

#End Region

#Region "Eventos de Controles"

        ''' <summary>
        ''' Blocks closing while mblnCerrar is False. Both file paths are cleared on every close
        ''' attempt, including refused ones, so the user must pick the file again after a rejection.
        ''' </summary>
        Protected Overridable Sub FrmBalancePreImpresion_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
            e.Cancel = Not mblnCerrar
            mstrFicheroSave = String.Empty
            mstrFicheroRead = String.Empty
        End Sub

        ''' <summary>
        ''' The lock state changes only when a row is selected; clearing the selection leaves the
        ''' controls as they were. The Patrimonio defaults are applied on every change, but they
        ''' only act for a Patrimonio selection.
        ''' </summary>
        Protected Overridable Sub advIDInforme_SelectionChanged(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIDInforme.SelectionChanged
            If Not e.Selected Is Nothing Then
                BloquearControlesPorPatrimonio(e.Selected.Rows(0).Item("TipoBalance") = enumbpTipoBalance.Patrimonio)
            End If
            AsignarValoresPredeterminadosPatrimonio()
        End Sub

        Protected Overridable Sub BloquearControlesPorPatrimonio(ByVal blnBloquear As Boolean)
            ' Only the form's direct child controls are visited. Nested controls follow their
            ' container's Enabled state. The frame holding the report selector, the selector
            ' itself and the two buttons are always left enabled.
            For Each oControl As Control In Me.Controls
                If oControl.Name <> "FraInforme" AndAlso oControl.Name <> "advIDInforme" AndAlso oControl.Name <> "cmbImprimir" AndAlso oControl.Name <> "cmbCancelar" Then
                    oControl.Enabled = Not (blnBloquear)
                End If
            Next
        End Sub

        ''' <summary>
        ''' For a Patrimonio balance, clears every range and comparison option and selects the fixed
        ''' radio choices, so validation and generation see known values. It does nothing for other
        ''' types.
        ''' </summary>
        Protected Overridable Sub AsignarValoresPredeterminadosPatrimonio()
            If Not advIDInforme.SelectedRow() Is Nothing AndAlso advIDInforme.SelectedRow().Item("TipoBalance") = enumbpTipoBalance.Patrimonio Then
                cboCentroGestionDesde.Value = Nothing
                cboCentroGestionHasta.Value = Nothing
                advIDObraDesde.Value = Nothing
                advIDObraHasta.Value = Nothing
                cboNivel1AnalitD.Value = Nothing
                cboNivel1AnalitH.Value = Nothing
                rbtOptMeses.Checked = True
                cbxFechaDesde.Value = Nothing
                cbxFechaHasta.Value = Nothing
                rbtFApunte.Checked = True
                rbtMonedaA.Checked = True
                rbtAcumulado.Checked = True
                chkMostrarDetalle.Checked = False
                chkOmitirNoOficial.Checked = False
                chkComparaAñoAnterior.Checked = False
                ChkEjercicioTributario.Checked = False
                ChkEjercicioTributario.Checked = False
                chkAñadirColAcumulados.Checked = False
                chkAñadirColumnaPorcentaje.Checked = False
                chkComparaPresupuesto.Checked = False
                chkMostrarVariaciones.Checked = False
                chkMostrarNotasMemoria.Checked = False
                chkMostrarNotasMemoria.Enabled = False
                ' Unticking the file options does not clear a file path that was already chosen,
                ' but Closing clears both paths.
                chkLeerDeFichero.Checked = False
                chkGrabaEnFichero.Checked = False
                chkPreview.Checked = True
            End If
        End Sub

        ''' <summary>
        ''' Both cost-centre boxes run the same refresh of the analytic level controls whenever
        ''' either value changes.
        ''' </summary>
        Protected Overridable Sub cboCCosteD_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCCosteD.ValueChanged
            HabilitarControlesNivelAnalitica()
        End Sub

        Protected Overridable Sub cboCCosteH_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCCosteH.ValueChanged
            HabilitarControlesNivelAnalitica()
        End Sub

        ''' <summary>
        ''' Ticking this box unticks the previous-year comparison; unticking it leaves that
        ''' comparison as it is.
        ''' </summary>
        Protected Overridable Sub ChkEjercicioNIIF_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkEjercicioTributario.CheckedChanged
            If ChkEjercicioTributario.Checked Then
                chkComparaAñoAnterior.Checked = False
            End If
        End Sub
#End Region

    End Class

End Namespace
