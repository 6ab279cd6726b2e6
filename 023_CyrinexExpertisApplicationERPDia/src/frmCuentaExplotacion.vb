' Shows a dialog that gathers a month, a currency choice and an option to omit non-official
' entries, then fetches report data through clsReports under the ALIAS_CUENTA_EXPLOTACION alias.
' The caller sets EjercicioActual before showing the form; that value limits which months can be
' picked and is sent as a report parameter. After the form closes, the caller reads Cancelar,
' DataSourceReport and FormulasReport to decide whether to print and with what data.
Option Compare Text

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmCuentaExplotacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Declaraciones"

    ''' <summary>
    ''' Year identifier set by the caller. It drives the month lookup filter and the EjercicioActual
    ''' report parameter, so it must be set before the user picks a month.
    ''' </summary>
    Private mstrEjercicioActual As String
    ''' <summary>
    ''' Set to True on user cancel, a missing month, any exception, or a False result from the
    ''' report retrieval.
    ''' </summary>
    Private mblnCancelar As Boolean
    Private mdtReport As DataTable
    Private mobjcFormulasReport As Cyrinex.Expertis.Engine.ReportDesignObjects.Formulas

#End Region

#Region "Códido generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region "Propiedades"


    Public WriteOnly Property EjercicioActual() As String
        Set(ByVal Value As String)
            mstrEjercicioActual = Value
        End Set
    End Property

    Public ReadOnly Property Cancelar() As Boolean
        Get
            Return mblnCancelar
        End Get
    End Property

    Public ReadOnly Property DataSourceReport() As DataTable
        Get
            Return mdtReport
        End Get
    End Property

    Public Property FormulasReport() As Cyrinex.Expertis.Engine.ReportDesignObjects.Formulas
        Get
            Return mobjcFormulasReport
        End Get
        Set(ByVal value As Cyrinex.Expertis.Engine.ReportDesignObjects.Formulas)
            mobjcFormulasReport = value
        End Set
    End Property

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Replaces any existing filter on the month lookup with one matching IDEjercicio to the
    ''' current year, so only that year's months are offered.
    ''' </summary>
    Private Sub fwiMes_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiMes.SetPredefinedFilter

        e.Filter.Clear()

        e.Filter.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDEjercicio", Cyrinex.Expertis.Engine.FilterOperator.Equal, mstrEjercicioActual))

    End Sub

#End Region

#Region "Form"

    Private Sub fwiCuentaDesde_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Currency A is the default choice each time the form loads.
        Me.fwiMonedaA.Checked = True
    End Sub

    Private Sub cmbImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbImprimir.Click
        Dim Report As clsReports
        Dim oFilter As Cyrinex.Expertis.Engine.Filter
        Dim hshParameters As Hashtable
        Try
            ' With a blank month the form stays open, Cancelar becomes True and any earlier report
            ' data is dropped.
            If Cyrinex.Expertis.Engine.Global.Length(Me.fwiMes.Text) = 0 Then
                Cursor.Current = System.Windows.Forms.Cursors.Default
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El campo Mes es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mblnCancelar = True
                mdtReport = Nothing
            Else
                hshParameters = New Hashtable

                hshParameters.Clear()

                hshParameters("EjercicioActual") = mstrEjercicioActual
                hshParameters("DigitosAuxiliarChecked") = True
                hshParameters("Mayor1Checked") = True
                hshParameters("Mayor2Checked") = True
                hshParameters("Mayor3Checked") = True
                hshParameters("Mayor4Checked") = True
                hshParameters("Mayor5Checked") = True
                hshParameters("Mayor6Checked") = True
                ' The account range is fixed at 6 to 7999999999 and every Mayor level flag is
                ' forced on, so the user only controls month, currency and the non-official
                ' option.
                hshParameters("CuentaDesde") = "6"
                hshParameters("CuentaHasta") = "7999999999"
                hshParameters("Mes") = Me.fwiMes.Value
                hshParameters("OmitirAsientosNoOficialesChecked") = Me.fwiOmitirNoOficial.Checked

                ' Moneda is A when fwiMonedaA is checked and B otherwise.
                If Me.fwiMonedaA.Checked Then
                    hshParameters("Moneda") = "A"
                Else
                    hshParameters("Moneda") = "B"
                End If
                hshParameters("Formulas") = Me.mobjcFormulasReport
                Report = New clsReports
                ' Cancelar is the inverse of the retrieval result, and the form closes whether or
                ' not retrieval succeeded.
                mblnCancelar = Not Report.RecuperarInformacionReport(clsReports.ALIAS_CUENTA_EXPLOTACION, mdtReport, oFilter, mobjcFormulasReport, hshParameters)
                Report = Nothing
                Me.Close()
            End If
        Catch objException As Exception
            ' On an exception the form stays open and shows the error text.
            mblnCancelar = True
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage(objException.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            oFilter = Nothing
            Report = Nothing
            hshParameters = Nothing
        End Try
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        mblnCancelar = True
        Me.Close()
    End Sub

#End Region

End Class
End Namespace
