' Shows a dialog that picks the loss account for fixed assets within one fiscal year. The caller
' must set Datos with the year and, optionally, the amortization group before the form loads,
' because Load reads them. Load pre-fills the account and its description from the group, and
' reads the year's auxiliary digit count, which is used whenever the account box loses focus.
' Accept checks that the account exists in that year, then copies it into Datos. The caller reads
' it from there after an OK result.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class frmCuentaPerdidas

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' IDEjercicioActual and IDGrupoAmort are inputs. IDCContable is the only output, and only
    ''' GrabarDatos sets it.
    ''' </summary>
    Public Structure DataCuentaPerdida
        Dim IDEjercicioActual As String
        Dim IDCContable As String
        Dim IDGrupoAmort As String
    End Structure

    Private MDataCuenta As DataCuentaPerdida
    ''' <summary>
    ''' Stays 0 if the fiscal year row is not found, and is then passed as 0 to PuntoPorCero on
    ''' Leave.
    ''' </summary>
    Dim MintDigitosAuxiliar As Integer

    ''' <summary>
    ''' The value is a structure, so Get returns a copy; callers must read Datos again after the
    ''' dialog closes to see the chosen account.
    ''' </summary>
    Public Property Datos() As DataCuentaPerdida
        Get
            Return MDataCuenta
        End Get
        Set(ByVal Value As DataCuentaPerdida)
            MDataCuenta = Value
        End Set
    End Property


    Private Sub LoadDatos()
        ' Without a group there is no suggestion, but the year's digit count below is still
        ' loaded.
        If Length(MDataCuenta.IDGrupoAmort) > 0 Then
            ' Recuperamos los datos del grupo
            Dim oDT As DataTable
            Dim oBGA As New Cyrinex.Expertis.Business.Negocio.GrupoAmortizacion
            oDT = oBGA.SelOnPrimaryKey(MDataCuenta.IDGrupoAmort)
            If Not oDT Is Nothing AndAlso oDT.Rows.Count > 0 Then
                ' Si se ha definido la cuenta de pérdidas en el grupo de amortización
                ' se rellena en la cuenta de pérdidas
                If Length(oDT.Rows(0)("CCPerdidasInmov")) > 0 Then
                    AdvIDCContable.Value = oDT.Rows(0)("CCPerdidasInmov")
                    AdvIDCContable.Text = oDT.Rows(0)("CCPerdidasInmov")
                    Dim f As New Filter
                    f.Add("IDEjercicio", FilterOperator.Equal, MDataCuenta.IDEjercicioActual)
                    f.Add("IDCContable", FilterOperator.Equal, oDT.Rows(0)("CCPerdidasInmov"))
                    Dim oBPC As New Cyrinex.Expertis.Business.Financiero.PlanContable
                    Dim oDTCC As DataTable
                    oDTCC = oBPC.Filter(f)
                    If Not oDTCC Is Nothing AndAlso oDTCC.Rows.Count > 0 Then
                        ' The description is filled only when the suggested account exists in the
                        ' current year's chart.
                        ULblIDCContable.Text = oDTCC.Rows(0)("DescCContable")
                    End If
                End If
            End If
        End If
        Dim oDTE As DataTable
        Dim oBE As New Cyrinex.Expertis.Business.Financiero.EjercicioContable
        oDTE = oBE.SelOnPrimaryKey(MDataCuenta.IDEjercicioActual)
        If Not IsNothing(oDTE) AndAlso oDTE.Rows.Count > 0 Then
            MintDigitosAuxiliar = CInt(oDTE.Rows(0)("DigitosAuxiliar"))
        End If
    End Sub


    Private Function VerificarDatos() As Boolean
        Dim oDT As DataTable

        ' Emptiness is checked on Value, while the existence lookup below uses Text, which Leave
        ' may have rewritten.
        If Length(AdvIDCContable.Value) = 0 Then
            ExpertisApp.GenerateMessage("Introduzca la cuenta de pérdidas del inmovilizado.", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Dim oBPC As New Cyrinex.Expertis.Business.Financiero.PlanContable
        ' The chart of accounts is keyed by year plus account code, so an account from another
        ' year fails here.
        oDT = oBPC.SelOnPrimaryKey(MDataCuenta.IDEjercicioActual, AdvIDCContable.Text)
        If Not oDT Is Nothing AndAlso oDT.Rows.Count <> 0 Then
            Return True
        Else
            ExpertisApp.GenerateMessage("La Cuenta Contable, no existe en el Ejercicio actual.", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

    End Function
    Private Sub GrabarDatos()
        ' Only the account is written back; the year and group in Datos are kept.
        MDataCuenta.IDCContable = AdvIDCContable.Text
    End Sub
    Private Sub frmCuentaPerdidas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDatos()

    End Sub

    Private Sub FwIIDCContable_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDCContable.SetPredefinedFilter
        ' The search only offers auxiliary accounts of the current year.
        e.Filter.Add("IDEjercicio", FilterOperator.Equal, MDataCuenta.IDEjercicioActual)
        e.Filter.Add("Auxiliar", FilterOperator.Equal, 1)
    End Sub

    Private Sub AdvIDCContable_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDCContable.Leave
        ' The typed code is replaced with PuntoPorCero's result for this year's auxiliary digit
        ' count.
        AdvIDCContable.Text = CommonMembers.PuntoPorCero(sender.Text, MintDigitosAuxiliar, MDataCuenta.IDEjercicioActual)
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' On failed validation DialogResult stays unset, so the dialog remains open for
        ' correction.
        If VerificarDatos() Then
            GrabarDatos()
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Datos is not touched, so IDCContable keeps whatever the caller passed in.
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
