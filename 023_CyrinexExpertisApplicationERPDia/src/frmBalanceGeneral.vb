' A dialog that collects the parameters for a general balance report and, on Imprimir, hands them
' to clsReports for the report data. The caller sets EjercicioActual before the form loads,
' because Load and every lookup filter read it. On Load the form reads that fiscal year's record
' to decide which major-digit boxes are enabled and how long account codes may be. After the
' dialog closes, the caller reads Cancelar, DataSourceReport and FormulasReport. With Option
' Compare Text, the account comparison in ValidarCuentas is textual and ignores case.
Option Compare Text

#Region " Imports "
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.ComponentModel

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business
#End Region

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
#Region " Class "
Public Class frmBalanceGeneral
    Inherits Expertis.Engine.UI.FormBase

#Region " Miembros "
    ''' <summary>
    ''' Auxiliary account length read from the fiscal year. It stays 0 when no year row is found,
    ''' and then the account MaxLength is left unchanged.
    ''' </summary>
    Protected mintDigitosAuxiliar As Integer
    Protected mstrEjercicioActual As String
    Protected mblnCancelar As Boolean
    Protected mobjcFormulasReport As Expertis.Engine.ReportDesignObjects.Formulas
    Protected mdtReport As DataTable
#End Region

#Region " Propiedades "
    ''' <summary>
    ''' This must be set before the form loads, since Load looks up this key and the month and
    ''' account lookups filter on it.
    ''' </summary>
    Public WriteOnly Property EjercicioActual() As String
        Set(ByVal value As String)
            mstrEjercicioActual = value
        End Set
    End Property

    Public ReadOnly Property Cancelar() As Boolean
        Get
            Return mblnCancelar
        End Get
    End Property

    Public Property FormulasReport() As Expertis.Engine.ReportDesignObjects.Formulas
        Get
            Return mobjcFormulasReport
        End Get
        Set(ByVal Value As Expertis.Engine.ReportDesignObjects.Formulas)
            mobjcFormulasReport = Value
        End Set
    End Property

    Public ReadOnly Property DataSourceReport() As DataTable
        Get
            Return mdtReport
        End Get
    End Property
#End Region

#Region " Métodos "
    ''' <summary>
    ''' Any predefined filter is discarded, so the month lookup offers only rows of the current
    ''' fiscal year.
    ''' </summary>
    Protected Overridable Sub fwiMes_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles fwiMes.SetPredefinedFilter
        'Filtro adicional con el Ejercicio.
        e.Filter.Clear()
        e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual))
    End Sub

    Protected Overridable Sub fwiCuentaHasta_SetPredefinedFilter(ByVal sender As Object, _
                                                                 ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiCuentaHasta.SetPredefinedFilter
        FiltroCuentas(e.Filter)
    End Sub

    Protected Overridable Sub fwiCuentaDesde_SetPredefinedFilter(ByVal sender As Object, _
                                                                 ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiCuentaDesde.SetPredefinedFilter
        FiltroCuentas(e.Filter)
    End Sub

    ''' <summary>
    ''' The same filter is shared by both account lookups: it is cleared first, then restricted to
    ''' the current fiscal year.
    ''' </summary>
    Protected Overridable Sub FiltroCuentas(ByRef objFilter As Expertis.Engine.Filter)

        objFilter.Clear()
        objFilter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual))
    End Sub

    Protected Overridable Sub fwiCuentaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCuentaDesde.Validated
        'Se hace un Replace "."(punto) por "0".
        fwiCuentaDesde.Text = PuntoPorCero(fwiCuentaDesde.Text, fwiCuentaDesde.MaxLength, mstrEjercicioActual)
        ' Each time Desde is validated with a value, Hasta is overwritten with it, so the range
        ' defaults to a single account and Hasta must be re-entered afterwards to widen it.
        If Len(fwiCuentaDesde.Text) > 0 Then
            fwiCuentaHasta.Text = fwiCuentaDesde.Text
        End If
    End Sub

    ''' <summary>
    ''' Validating fires before Validated, so this check sees Hasta's text before PuntoPorCero
    ''' rewrites it. Only Hasta is checked here, not Desde.
    ''' </summary>
    Protected Overridable Sub fwiCuentaHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiCuentaHasta.Validating
        e.Cancel = Not ValidarCuentas(fwiCuentaDesde.Text, fwiCuentaHasta.Text)
    End Sub

    ''' <summary>
    ''' If either account is empty, the range counts as valid. The comparison is by characters, not
    ''' by number: Desde "5" against Hasta "43" is rejected because '5' &gt; '4', while "43" against
    ''' "4300" passes because the shorter prefix sorts first.
    ''' </summary>
    Protected Overridable Function ValidarCuentas(ByVal strCuentaDesde As String, ByVal strCuentaHasta As String) As Boolean
        Dim blnOK As Boolean = True

        'Comprobamos que las cuentas estén informadas.
        If Len(strCuentaDesde) > 0 AndAlso Len(strCuentaHasta) > 0 Then
            'Comprobamos que la CuentaDesde sea menor que la CuentaHasta.
            If strCuentaDesde > strCuentaHasta Then
                blnOK = False
                ExpertisApp.GenerateMessage("La Cuenta Desde debe ser menor que la Cuenta Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

        Return blnOK
    End Function

    Protected Overridable Sub fwiCuentaHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCuentaHasta.Validated
        'Se hace un Replace "."(punto) por "0".
        fwiCuentaHasta.Text = PuntoPorCero(fwiCuentaHasta.Text, fwiCuentaHasta.MaxLength, mstrEjercicioActual)
    End Sub

    Protected Overridable Sub frmBalanceGeneral_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The DesignMode guard keeps the designer from reaching the database when it opens the
        ' form.
        If Not Me.DesignMode Then
            Try
                'Campos por defecto.
                fwiMayor1.Enabled = False
                fwiMayor2.Enabled = False
                fwiMayor3.Enabled = False
                fwiMayor4.Enabled = False
                fwiMayor5.Enabled = False
                fwiMayor6.Enabled = False

                fwiAuxiliares.Checked = True

                fwiMonedaA.Checked = True
                fwiMonedaB.Checked = False

                'Recuperamos los datos del Ejercicio Actual.
                Dim objEC As New EjercicioContable
                Dim dtEjercicio As DataTable = objEC.SelOnPrimaryKey(mstrEjercicioActual)
                If dtEjercicio.Rows.Count > 0 Then
                    Dim drEjercicio As DataRow = dtEjercicio.Rows(0)
                    'Leemos los digitos mayor.
                    mintDigitosAuxiliar = CInt(drEjercicio("DigitosAuxiliar"))
                    If CBool(drEjercicio("DigitosMayor1")) Then fwiMayor1.Enabled = True
                    If CBool(drEjercicio("DigitosMayor2")) Then fwiMayor2.Enabled = True
                    If CBool(drEjercicio("DigitosMayor3")) Then fwiMayor3.Enabled = True
                    If CBool(drEjercicio("DigitosMayor4")) Then fwiMayor4.Enabled = True
                    If CBool(drEjercicio("DigitosMayor5")) Then fwiMayor5.Enabled = True
                    If CBool(drEjercicio("DigitosMayor6")) Then fwiMayor6.Enabled = True
                End If

                'Dígitos auxiliar.
                If mintDigitosAuxiliar <> 0 Then
                    fwiCuentaDesde.MaxLength = mintDigitosAuxiliar
                    fwiCuentaHasta.MaxLength = mintDigitosAuxiliar
                End If
            Catch ex As Exception
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Protected Overridable Sub cmbImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbImprimir.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            'Comprobamos si el campo Mes esta informado.
            If Length(fwiMes.Text) = 0 Then
                Cursor.Current = Cursors.Default
                ExpertisApp.GenerateMessage("El campo Mes es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mblnCancelar = True
                mdtReport = Nothing
                Exit Sub
            End If

            'Comprobamos si se ha informado al menos un Dígito.
            If Not (fwiMayor1.Checked OrElse fwiMayor2.Checked OrElse fwiMayor3.Checked OrElse _
                    fwiMayor4.Checked OrElse fwiMayor5.Checked OrElse fwiMayor6.Checked OrElse _
                    fwiAuxiliares.Checked) Then
                Cursor.Current = Cursors.Default
                ExpertisApp.GenerateMessage("Los campos Dígitos son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mblnCancelar = True
                mdtReport = Nothing
                Exit Sub
            End If

            'Formulas.
            Dim hstFormulas As New Hashtable
            hstFormulas.Clear()
            hstFormulas("EjercicioActual") = mstrEjercicioActual
            ' Concatenating String.Empty turns a Nothing text into "", so the report always
            ' receives a string.
            hstFormulas("CuentaDesde") = fwiCuentaDesde.Text & String.Empty
            hstFormulas("CuentaHasta") = fwiCuentaHasta.Text & String.Empty
            hstFormulas("Mayor1Checked") = fwiMayor1.Checked
            hstFormulas("Mayor2Checked") = fwiMayor2.Checked
            hstFormulas("Mayor3Checked") = fwiMayor3.Checked
            hstFormulas("Mayor4Checked") = fwiMayor4.Checked
            hstFormulas("Mayor5Checked") = fwiMayor5.Checked
            hstFormulas("Mayor6Checked") = fwiMayor6.Checked
            hstFormulas("DigitosAuxiliarChecked") = fwiAuxiliares.Checked
            hstFormulas("DigitosAuxiliar") = mintDigitosAuxiliar
            hstFormulas("Mes") = fwiMes.Text & String.Empty
            hstFormulas("MesNombre") = lblcfwiMes.Text & String.Empty
            hstFormulas("OmitirAsientosNoOficialesChecked") = fwiOmitirNoOficial.Checked
            ' The two currency options map to the codes "A" and "B". Any state with A unchecked is
            ' sent as "B".
            If fwiMonedaA.Checked Then
                hstFormulas("Moneda") = "A"
            Else
                hstFormulas("Moneda") = "B"
            End If
            hstFormulas("Formulas") = mobjcFormulasReport

            'Recuperamos la informacion del Report.
            Dim objReports As New clsReports
            Dim def As Expertis.Engine.Filter

            ' Cancelar is the negation of the retrieval result, so a failed retrieval still closes
            ' the form but reports as cancelled.
            mblnCancelar = Not objReports.RecuperarInformacionReport(clsReports.ALIAS_BALANCE_GENERAL, mdtReport, def, mobjcFormulasReport, hstFormulas)
            objReports = Nothing
            Me.Close()
        Catch ex As Exception
            ' An exception leaves the form open and marks the run cancelled with no data. The
            ' Finally block restores the cursor on every path, including the early Exit Sub paths.
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            mblnCancelar = True
            mdtReport = Nothing
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the error paths, Cancelar also drops the formulas, so the caller gets Nothing from
    ''' both FormulasReport and DataSourceReport.
    ''' </summary>
    Protected Overridable Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        mblnCancelar = True
        mdtReport = Nothing
        mobjcFormulasReport = Nothing
        Me.Close()
    End Sub
#End Region

End Class
#End Region

End Namespace
