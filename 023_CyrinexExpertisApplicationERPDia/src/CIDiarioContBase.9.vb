Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Engine.BE

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class CIDiarioContBase
        Inherits CIMnto

        'si queremos poder entrar en BusinesRules no grabamos son interfaz

        ''' <summary>
        ''' Flags every other line of the same entry in the same fiscal year as modified, so they
        ''' are saved together with the line IDApunte.
        ''' </summary>
        Protected Overridable Sub MarcarComoModificados(ByVal IDEjercicio As String, ByVal NAsiento As Integer, ByVal IDApunte As Integer)

            ''seleccionamos los apuntes del asiento
            Dim f As New Janus.Windows.GridEX.GridEXFilterCondition
            Dim i As Integer
            f.AddCondition()
            f.Conditions(0).Column = Grid.Columns("IDEjercicio")
            f.Conditions(0).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
            f.Conditions(0).Value1 = IDEjercicio
            f.AddCondition()
            f.Conditions(1).Column = Grid.Columns("NAsiento")
            f.Conditions(1).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
            f.Conditions(1).Value1 = NAsiento
            f.AddCondition()
            f.Conditions(2).Column = Grid.Columns("IDApunte")
            f.Conditions(2).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.NotEqual
            f.Conditions(2).Value1 = IDApunte

            Grid.FindAll(f)

            For i = 0 To Grid.SelectedItems.Count - 1
                ' cambio ya que cambair el concepto simula que lo modifico el usuario
                Grid.SelectedItems(i).GetRow.BeginEdit()
                ' Appending a space and trimming marks the row changed with the same text, but
                ' Trim also drops any leading or trailing spaces the description already had.
                Grid.SelectedItems(i).GetRow.DataRow("DescApunte") = Grid.SelectedItems(i).GetRow.DataRow("DescApunte") & Space(1)
                Grid.SelectedItems(i).GetRow.DataRow("DescApunte") = Trim(Grid.SelectedItems(i).GetRow.DataRow("DescApunte"))
                Grid.SelectedItems(i).GetRow.EndEdit()
            Next

            ' Leaves the grid with no selection once the rows have been flagged.
            Grid.SelectedItems.Clear()

        End Sub


        Protected Overridable Sub CIDiarioContBase_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordStateChanged
            If DirectCast(sender, CIDiarioContBase).Toolbar.Commands("Cancel").Enabled = Janus.Windows.UI.InheritableBoolean.True Then
                ' Rows.Clear removes the rows without marking them deleted, so the pending
                ' breakdown changes are discarded rather than merged.
                If Not (mdtAnalitica Is Nothing) Then mdtAnalitica.Rows.Clear()
            End If
        End Sub


        Protected Overridable Sub CIDiarioContBase_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
            ' Merges the whole breakdown cache before the record is saved, so mndAnalitica and
            ' mdtAnalitica must already be set.
            mndAnalitica.SetData(DataProviderActions.actMerge, mdtAnalitica)
        End Sub

        Protected Overridable Sub SettingNeededData()
        End Sub


        Protected Overridable Sub LoadNeededDataAnalitica()
            ' Must run before RecuperarAnalitica, which clones this table and fails while it is
            ' Nothing.
            mdtAnalitica = Me.LastRetriveData.Tables("Analitica")
        End Sub

#Region "Funciones relativas al control de la analítica"

        Protected Overridable Sub TratarAnaliticaApunte(ByVal strIDEjercicio As String, ByVal intIDApunte As Integer, ByVal strDescApunte As String, ByVal strIDCContable As String, ByVal dblImporteApunte As Double, ByVal strDH As String, ByVal dFechaApunte As Date, ByRef intExisteDesglose As Integer, Optional ByVal blnEjercicioCerrado As Boolean = False)
            Dim strDescCContable As String
            Dim blnCContableAnalitica As Boolean
            Dim blnAbrirFormularioModal As Boolean
            Dim dtAnalitica As DataTable

            InformacionCContable(strIDEjercicio, strIDCContable, strDescCContable, blnCContableAnalitica)

            ' An ID of -1 does nothing and shows no message.
            If intIDApunte <> -1 Then
                ' AndAlso binds tighter than OrElse, so with caConDesglose the window opens
                ' whatever Analitica or the account's flag is.
                If Me.Analitica AndAlso blnCContableAnalitica AndAlso Me.AnaliticaTipo = enumcaAnaliticaCab.caSinDesglose OrElse _
                     Me.AnaliticaTipo = enumcaAnaliticaCab.caConDesglose Then
                    'Determinamos si el Asiento es definitivo o no
                    If blnEjercicioCerrado OrElse TipoDiario = enumdTipoDiario.enumBloqueados OrElse TipoDiario = enumdTipoDiario.enumPrevias OrElse TipoDiario = enumdTipoDiario.enumVarias Then
                        blnAbrirFormularioModal = True
                    Else
                        blnAbrirFormularioModal = False
                    End If

                    dtAnalitica = RecuperarAnalitica(intIDApunte)

                    CommonMembers.AbrirFormularioDiarioAnalitica(enumtaTipoAnalitica.tacPPIngreso, blnCContableAnalitica, _
                       strIDCContable, strDescApunte, dblImporteApunte, strDH, dtAnalitica, dFechaApunte, _
                       intIDApunte, True, blnAbrirFormularioModal)
                    ' Only the non-modal window's changes are merged here; the modal path leaves
                    ' the cache untouched.
                    If Not blnAbrirFormularioModal Then
                        ActualizarNDAnalitica(intIDApunte, dtAnalitica)
                    End If
                    ' Only current rows are counted, so a breakdown whose lines were all
                    ' removed reports 0.
                    If dtAnalitica IsNot Nothing AndAlso dtAnalitica.Select(Nothing, Nothing, DataViewRowState.CurrentRows).Length > 0 Then
                        If intExisteDesglose <> 1 Then intExisteDesglose = 1
                    Else
                        If intExisteDesglose <> 0 Then intExisteDesglose = 0
                    End If
                Else
                    'en caso de que el tipo de gestion analitica este desprotegido y la cuenta no sea analitica 
                    If blnCContableAnalitica = False Then
                        ' With no breakdown to open, the user is told only when the account itself
                        ' is not analytic; otherwise nothing is shown.
                        ExpertisApp.GenerateMessage("La Cuenta Contable, no es analítica.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If

        End Sub

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Recupera la información de la cuenta contable
        ''' </summary>
        ''' <param name="strIDEjercicio">Identificador del ejercicio</param>
        ''' <param name="strIDCContable">Identificador de la cuenta contable</param>
        ''' <param name="strDescCContable">Referencia a la descripción de la cuenta contable</param>
        ''' <param name="blnCContableAnalitica">Referencia a si la cuenta contable es analítica o no</param>
        ''' -----------------------------------------------------------------------------
        Protected Overridable Sub InformacionCContable(ByVal strIDEjercicio As String, ByVal strIDCContable As String, ByRef strDescCContable As String, ByRef blnCContableAnalitica As Boolean)
            Dim objPlanContable As New PlanContable
            Dim dtCCNDCContable As DataTable

            dtCCNDCContable = objPlanContable.SelOnPrimaryKey(strIDEjercicio, strIDCContable)
            ' When the account is not found, the ByRef outputs keep the caller's values.
            If dtCCNDCContable.Rows.Count > 0 Then
                blnCContableAnalitica = CType(dtCCNDCContable.Rows(0).Item("Analitica"), Boolean)
                ' A null description becomes an empty string.
                strDescCContable = CStr(Nz(dtCCNDCContable.Rows(0).Item("DescCContable"), String.Empty))
            End If
        End Sub

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Devuelve las líneas de apuntes analíticos asociados al apunte contable
        ''' </summary>
        ''' <param name="intIDApunte">Identificador del apunte</param>
        ''' -----------------------------------------------------------------------------
        Protected Overridable Function RecuperarAnalitica(ByVal intIDApunte As Integer) As DataTable
            mblnCancelarBusinessRules = True
            Dim dtAnalitica As DataTable

            '' Compamos el datatable definitivo con las líneas de la tabla virtual
            Dim ftrApunte As New Filter
            ftrApunte.Add(New NumberFilterItem("IDApunte", intIDApunte))

            ' Cargamos la Estructura Correcta
            dtAnalitica = mdtAnalitica.Clone
            Dim drwTablaVirtualAnalitica As DataRow
            Dim drwEliminados() As DataRow
            Dim drwTablaFisicaAnalitica As DataRow
            Dim i As Integer
            Dim drwSelecion() As DataRow
            Dim j As Integer
            Dim drwSelecionFisica() As DataRow
            If Not (dtAnalitica Is Nothing) Then
                dtAnalitica.Rows.Clear()
            End If

            ' Select without a row state returns current rows only, so rows marked Deleted are not
            ' copied.
            drwSelecion = mdtAnalitica.Select(ftrApunte.Compose(New AdoFilterComposer))

            For i = 0 To drwSelecion.Length - 1
                drwTablaVirtualAnalitica = drwSelecion(i)
                dtAnalitica.ImportRow(drwTablaVirtualAnalitica)
            Next

            ' Si no hemos obtenido nada, lo recuperamos de la tabla fisica
            If (dtAnalitica Is Nothing OrElse dtAnalitica.Rows.Count = 0) Then
                drwEliminados = mdtAnalitica.Select(ftrApunte.Compose(New AdoFilterComposer), Nothing, DataViewRowState.Deleted)
                If drwEliminados Is Nothing OrElse drwEliminados.Length = 0 Then
                    dtAnalitica = New DiarioContableCentro().Filter(ftrApunte, Nothing, Nothing)
                    If dtAnalitica.Rows.Count > 0 Then
                        drwSelecionFisica = dtAnalitica.Select(ftrApunte.Compose(New AdoFilterComposer))
                        For j = 0 To drwSelecionFisica.Length - 1
                            drwTablaFisicaAnalitica = drwSelecionFisica(j)
                            ' Imported into the cache so the next call finds the rows there and
                            ' does not read the database again.
                            mdtAnalitica.ImportRow(drwTablaFisicaAnalitica)
                        Next
                    End If
                End If
            End If

            ftrApunte = Nothing
            mblnCancelarBusinessRules = False

            ' Returns a separate table, so the window's edits reach the cache only through
            ' ActualizarNDAnalitica.
            Return dtAnalitica

        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Actualiza los datos del desglose analítico de un apunte contable
        ''' </summary>
        ''' <param name="intIDApunte">Identificador del apunte</param>
        ''' <param name="dtAnaliticaApunte">Datatable con los datos a actualizar</param>
        ''' -----------------------------------------------------------------------------
        Protected Overridable Sub ActualizarNDAnalitica(ByVal intIDApunte As Integer, ByVal dtAnaliticaApunte As DataTable)
            mblnCancelarBusinessRules = True

            Dim drwNew As DataRow
            Dim ftrApunte As Filter
            Dim ftrOriginal As Filter
            Dim drwAux As DataRow
            Dim drwAdd_Modif_Aux As DataRow
            Dim drwTablaAux As DataRow
            Dim drwAdd_Delete_Aux As DataRow
            Dim i As Integer
            Dim drwOriginal() As DataRow
            Dim j As Integer
            Dim drwModif() As DataRow
            Dim k As Integer
            Dim drwDelete() As DataRow
            Dim l As Integer
            Dim drwDelete_Aux() As DataRow

            ' dtAnaliticaApunte puede ser nothing si le has dado a cancelar estando en la pantalla ppal del dario contable
            ' No llegará a Nothing en cualquier otro caso
            If Not dtAnaliticaApunte Is Nothing Then
                ' Se ha rehecho el código para que actualice los campos de la tabla indicada
                ' Compamos el datatable definitivo con las líneas de la tabla virtual
                ftrApunte = New Filter
                ftrApunte.Add(New NumberFilterItem("IDApunte", intIDApunte))

                ftrOriginal = New Filter
                ' All states except the original view of modified rows, so each changed line is
                ' seen once.
                drwOriginal = dtAnaliticaApunte.Select(ftrApunte.Compose(New AdoFilterComposer), Nothing, DataViewRowState.Unchanged Or DataViewRowState.Added Or DataViewRowState.Deleted Or DataViewRowState.ModifiedCurrent)
                For i = 0 To drwOriginal.Length - 1
                    drwAux = drwOriginal(i)
                    If drwAux.RowState <> DataRowState.Unchanged Then
                        Select Case drwAux.RowState
                            ' The key is IDApunte, IDCentroCoste and IDCentroGestion. The cache
                            ' rows under the original key are deleted, and the current values are
                            ' added below as a new row.
                            Case DataRowState.Modified ' Necesito comprobar si sus claves han sido modificadas ( realmente ha sido eliminada). Si es el caso, eliminaré la fila (vista como modifica'd) y añadiré una nueva.
                                ftrOriginal.Clear()
                                ftrOriginal.Add(ftrApunte)
                                ftrOriginal.Add(New StringFilterItem("IDCentroCoste", drwAux("IDCentroCoste", DataRowVersion.Original)))
                                ftrOriginal.Add(New StringFilterItem("IDCentroGestion", drwAux("IDCentroGestion", DataRowVersion.Original)))
                                drwModif = mdtAnalitica.Select(ftrOriginal.Compose(New AdoFilterComposer))
                                For j = 0 To drwModif.Length - 1
                                    drwAdd_Modif_Aux = drwModif(j)
                                    If drwAdd_Modif_Aux.RowState <> DataRowState.Deleted Then
                                        ' AcceptChanges before Delete makes even a row still in
                                        ' the Added state end up Deleted rather than detached, so
                                        ' it stays in mdtAnalitica and the merge sends its
                                        ' removal.
                                        drwAdd_Modif_Aux.AcceptChanges()
                                        drwAdd_Modif_Aux.Delete()
                                    End If
                                Next

                        End Select
                        ' Deleted rows have no current values to copy, so only added and modified
                        ' rows are appended to the cache.
                        If drwAux.RowState <> DataRowState.Deleted Then
                            drwNew = mdtAnalitica.NewRow()
                            drwNew.ItemArray = drwAux.ItemArray
                            mdtAnalitica.Rows.Add(drwNew)
                        End If
                    End If
                Next

                ' Necesito borrar las filas borradas en la ventana secundaria: He de dar prioridad al condicionamiento por los valores nuevos (vista como Added_Deleted)
                ' Si no hubiera inserciones entonces he de condicionar por los valores originales (vista como unchanged)
                drwDelete = mdtAnalitica.Select(ftrApunte.Compose(New AdoFilterComposer)) ' de este recorreré las filas unchanged
                For k = 0 To drwDelete.Length - 1
                    drwTablaAux = drwDelete(k)
                    ' Only rows unchanged in the cache are checked, so the rows just added above,
                    ' which are in the Added state, are never removed here.
                    If drwTablaAux.RowState = DataRowState.Unchanged Then
                        ftrOriginal.Clear()
                        ftrOriginal.Add(ftrApunte)
                        ftrOriginal.Add(New StringFilterItem("IDCentroCoste", drwTablaAux("IDCentroCoste")))
                        ftrOriginal.Add(New StringFilterItem("IDCentroGestion", drwTablaAux("IDCentroGestion")))
                        ' Filtering Deleted rows matches on their original values, so this finds
                        ' the lines the breakdown window removed under this key.
                        drwDelete_Aux = dtAnaliticaApunte.Select(ftrOriginal.Compose(New AdoFilterComposer), Nothing, DataViewRowState.Deleted)
                        For l = 0 To drwDelete_Aux.Length - 1
                            drwAdd_Delete_Aux = drwDelete_Aux(l)
                            drwTablaAux.AcceptChanges()
                            drwTablaAux.Delete()

                        Next
                    End If

                Next

            End If

            mblnCancelarBusinessRules = False

        End Sub

        Protected Overridable Sub CIDiarioContBase_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles Me.BusinessCalling
            Select Case e.EntityName
                Case Grid.EntityName
                    ' Clearing the context leaves the current fiscal year as its only entry for
                    ' grid calls.
                    e.Data.Context.Clear()
                    e.Data.Context.Add("EjercicioActual", DiarioContableGeneral.mstrEjercicioActual)

                Case GetType(DiarioContableCentro).Name
                    e.Cancel = mblnCancelarBusinessRules
            End Select
        End Sub

#End Region

    End Class
End Namespace
