' Shared helpers for the journal extract screens. They step through the postable ledger accounts
' of a fiscal year, open the journal form that fits the year, check that an account exists in a
' year, and validate date and amount ranges. Queries are Filter objects built here and run through
' DataEngine or PlanContable. NavegarPlanContable looks up the year's auxiliary digit count
' itself, but the caller must pass it to ExisteCuentaEnEjercicio. A failed check shows a message
' box and returns False or no account, so callers only need to test the result.
Option Compare Text
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Public Module ExtractosGeneral
        ''' <summary>
        ''' Form keys chosen by AbrirDiarioContable: the second is used when the fiscal year is
        ''' flagged as a consolidation year.
        ''' </summary>
        Private Const cnMNTO_DIARIO_CONTABLE As String = "CIDIARIO"
        Private Const cnMNTO_DIARIO_CONTABLE_CONSOLIDADO As String = "CIDI_CON"

        Public Enum enumBarraNavegacion
            Primero
            Anterior
            Siguiente
            Ultimo
        End Enum
        Public Enum enumTipoUsuario
            Cliente
            Proveedor
        End Enum
        ''' <summary>
        ''' Returns the neighbouring postable account of the year by running a TOP 1 query whose
        ''' filter and sort order depend on the button. The result is the lowest account, the
        ''' highest account, or the nearest account below or above IDCContable.
        ''' </summary>
        Public Function NavegarPlanContable(ByVal intBotonNavegacion As enumBarraNavegacion, ByVal IDEjercicio As String, Optional ByVal IDCContable As String = "") As String

            Dim objDataTable As DataTable
            Dim strFiltroCuenta As String = String.Empty
            Dim strOrderBy As String
            Dim intDigitosCuenta As Integer
            Dim intBarraNavegacion As enumBarraNavegacion
            Dim f As Filter
            Dim fCta As Filter

            ' With no year, a message is shown and the function returns Nothing.
            If Length(IDEjercicio) = 0 Then
                ExpertisApp.GenerateMessage("Debe indicar un Ejercicio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            intDigitosCuenta = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, IDEjercicio)
            ' An account counts as postable when it is flagged Auxiliar or its code length equals
            ' the year's auxiliary digit count; the two conditions are joined with OR.
            fCta = New Filter(FilterUnionOperator.Or)
            fCta.Add(New BooleanFilterItem("Auxiliar", FilterOperator.Equal, True))
            fCta.Add(New NumberFilterItem("LEN(IDCContable)", FilterOperator.Equal, intDigitosCuenta))
            f = New Filter()

            f.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
            f.Add(fCta)

            ' The sort direction decides which row TOP 1 keeps. Anterior without a current account
            ' behaves like Primero, and Siguiente without one behaves like Ultimo.
            Select Case intBotonNavegacion
                Case enumBarraNavegacion.Primero
                    strOrderBy = "IDEjercicio, IDCContable"
                Case enumBarraNavegacion.Anterior
                    If Length(IDCContable) > 0 Then
                        ' Preset so that when no account lies beyond the current one, the current
                        ' account is returned. For example, Siguiente from the year's last account
                        ' finds no row and returns that same account.
                        strFiltroCuenta = IDCContable
                        f.Add(New StringFilterItem("IDCContable", FilterOperator.Less, IDCContable))
                        strOrderBy = "IDEjercicio, IDCContable DESC"
                    Else
                        strOrderBy = "IDEjercicio, IDCContable"
                    End If
                Case enumBarraNavegacion.Siguiente
                    If Length(IDCContable) > 0 Then
                        strFiltroCuenta = IDCContable
                        f.Add(New StringFilterItem("IDCContable", FilterOperator.Greater, IDCContable))
                        strOrderBy = "IDEjercicio, IDCContable"
                    Else
                        strOrderBy = "IDEjercicio, IDCContable DESC"
                    End If
                Case enumBarraNavegacion.Ultimo
                    strOrderBy = "IDEjercicio, IDCContable DESC"
            End Select
            objDataTable = New DataEngine().Filter("tbPlanContable", f, "TOP 1 IDCContable", strOrderBy)

            If objDataTable.Rows.Count > 0 Then
                strFiltroCuenta = objDataTable.Rows(0)("IDCContable")
            End If
            Return strFiltroCuenta
        End Function
        ''' <summary>
        ''' Opens the journal form positioned on the given year and entry number. Nothing happens if
        ''' the year is not found.
        ''' </summary>
        Public Sub AbrirDiarioContable(ByVal IDEjercicio As String, ByVal NAsiento As String)
            Dim strUI As String
            Dim dstDatosAbrirUI As Hashtable = New Hashtable
            dstDatosAbrirUI("Ejercicio") = IDEjercicio
            dstDatosAbrirUI("NAsiento") = NAsiento

            Dim objEjercicioContable As New EjercicioContable

            Dim dtTable As DataTable = objEjercicioContable.SelOnPrimaryKey(IDEjercicio)

            If dtTable.Rows.Count > 0 Then

                Dim bConsolidado As Boolean = dtTable.Rows(0).Item("Consolidacion")

                If bConsolidado Then
                    strUI = cnMNTO_DIARIO_CONTABLE_CONSOLIDADO
                Else
                    strUI = cnMNTO_DIARIO_CONTABLE
                End If

                ' An already open journal form is closed first, so the form opens again with these
                ' parameters.
                If ExpertisApp.IsFormOpen(strUI) Then _
                    ExpertisApp.CloseForm(strUI)

                ExpertisApp.OpenForm(strUI, Nothing, dstDatosAbrirUI)

            End If
        End Sub
        ''' <summary>
        ''' Returns True only when the account exists in the year and is postable. That means it has
        ''' the auxiliary digit length, or is flagged Auxiliar, or is a non-auxiliar account at
        ''' least that long. Otherwise it warns the user.
        ''' </summary>
        Public Function ExisteCuentaEnEjercicio(ByVal IDEjercicio As String, _
                                               ByVal IDCContable As String, _
                                               ByVal intDigitosAuxiliar As Integer) As Boolean

            Dim blnRes As Boolean
            Dim dt As DataTable
            Dim f As Filter
            Dim fCta As Filter
            Dim fAux As Filter

            ' If either the year or the account is empty, the function returns False without a
            ' message.
            If Length(IDEjercicio) > 0 AndAlso Length(IDCContable) > 0 Then

                f = New Filter
                fCta = New Filter(FilterUnionOperator.Or)
                fAux = New Filter

                f.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
                f.Add(New StringFilterItem("IDCContable", IDCContable))
                fCta.Add(New NumberFilterItem("LEN(IDCContable)", intDigitosAuxiliar))
                fCta.Add(New BooleanFilterItem("Auxiliar", True))

                fAux.Add("IDCContable", FilterOperator.Equal, IDCContable)
                fAux.Add("Auxiliar", FilterOperator.Equal, False)
                fAux.Add("LEN(IDCContable)", FilterOperator.GreatOrEqualThan, intDigitosAuxiliar)
                fCta.Add(fAux)
                f.Add(fCta)

                dt = New PlanContable().Filter(f)

                blnRes = (dt.Rows.Count > 0)
                If Not blnRes Then _
                    ExpertisApp.GenerateMessage("La Cuenta Contable, no existe en el Ejercicio actual.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If

            Return blnRes
        End Function
        Public Function ValidarFechas(ByVal strFechaDesde As String, _
                                   ByVal strFechaHasta As String) As Boolean
            Dim flValido As Boolean = True
            If Length(strFechaDesde) > 0 AndAlso Length(strFechaHasta) > 0 Then
                ' CDate throws on text that is not a date. A range that starts and ends on the
                ' same day gives 0 and is accepted.
                If DateDiff(DateInterval.Day, CDate(strFechaDesde), CDate(strFechaHasta)) < 0 Then
                    flValido = False
                    ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.",  _
                                 MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
            Return flValido
        End Function
        Public Function ValidarImportes(ByVal dblImpApunteDesde As Double, _
                                  ByVal dblImpApunteHasta As Double) As Boolean
            Dim flValido As Boolean = True
            ' Equal amounts are accepted.
            If dblImpApunteDesde > dblImpApunteHasta Then
                flValido = False
                ExpertisApp.GenerateMessage("El Importe Desde no puede ser mayor que el Importe Hasta.",  _
                             MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Return flValido
        End Function
        Public Function ValidarDatos(ByVal FechaDesde As String, ByVal FechaHasta As String, ByVal ImporteDesde As Object, _
                                     ByVal ImporteHasta As Object) As Boolean

            ' And, not AndAlso, makes both checks run, so both warnings can appear. A null amount
            ' is treated as 0.
            If ValidarFechas(FechaDesde, FechaHasta) And _
                ValidarImportes(Nz(ImporteDesde, 0), Nz(ImporteHasta, 0)) Then

                Return True

            Else
                Return False
            End If

        End Function
    End Module

End Namespace
