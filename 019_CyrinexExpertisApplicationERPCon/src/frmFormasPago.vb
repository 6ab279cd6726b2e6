' Shows the payments recorded for the current point-of-sale delivery note and lets the user delete
' all of them. The caller must set TPVInfo before the form loads, because loading reads the
' header's IDAlbaran to fill the grid from the payment view. Deleting releases or removes any
' linked vouchers, deletes the payment rows, sets a deletion flag on the shared TPVInfo object and
' closes the dialog with OK. Keyboard shortcuts trigger the same actions as the buttons.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class frmFormasPago

    'Clase de negocio TPVInfo
    Private MStTPVInfo As ClsTPVInfo

    ''' <summary>
    ''' Devuelve la clase ClsTPVInfo
    ''' </summary>
    ''' <value>Un objeto de clase ClsTPVInfo</value>
    ''' <returns>Un objeto de clase ClsTPVInfo</returns>
    Public Property TPVInfo() As ClsTPVInfo
        Get
            Return MStTPVInfo
        End Get
        Set(ByVal Value As ClsTPVInfo)
            MStTPVInfo = Value
        End Set
    End Property

    ''' <summary>
    ''' Metodo para rellenar la tabla de esta forma con los datos referentes
    ''' al albaran del tpv
    ''' </summary>
    Private Sub LoadData()
        Dim mdt As DataTable

        ' When the header has no IDAlbaran, nothing is queried and the grid and delete button keep
        ' their designer state.
        If Length(MStTPVInfo.DrCabecera("IDAlbaran")) > 0 Then
            Dim ler As New BE.DataEngine
            mdt = ler.Filter("vFrmTPVFormaPago", New FilterItem("IDAlbaran", FilterOperator.Equal, MStTPVInfo.DrCabecera("IDAlbaran")))
            ' A null or empty result clears the grid and disables the delete button, so the button
            ' is only enabled when there are payments to remove.
            If Not mdt Is Nothing AndAlso mdt.Rows.Count > 0 Then
                GridFormaPago.DataSource = mdt
                btnBorrarPago.Enabled = True
            Else
                GridFormaPago.DataSource = Nothing
                btnBorrarPago.Enabled = False
            End If
        End If
    End Sub

    Private Sub frmFormasPago_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Alt Then
            If e.KeyCode = Keys.B Then
                ' Alt+B calls the handler directly, and that handler's own checks on IDAlbaran and
                ' Estado still apply.
                btnBorrarPago_Click(Me, New System.EventArgs)
            End If
        End If
        If e.KeyCode = Keys.F11 Then BtnAceptar.PerformClick()
        If e.KeyCode = Keys.F12 Then BtnCancelar.PerformClick()
        If e.KeyCode = Keys.Escape Then BtnCancelar.PerformClick()
    End Sub

    Private Sub frmFormasPago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub btnBorrarPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrarPago.Click
        ' Payments can only be deleted when the note has an IDAlbaran and its Estado is not
        ' Facturado.
        If Length(MStTPVInfo.DrCabecera("IDAlbaran")) > 0 AndAlso MStTPVInfo.DrCabecera("Estado") <> enumavcEstadoFactura.Facturado Then
            If ExpertisApp.GenerateMessage("¿Desea borrar los pagos realizados en este Albarán?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                'Se obtiene el identificador del albaran para borrar 
                'todas las formas de pago asociadas a este albaran
                Dim mBf As New Business.TPV.AlbaranVentaFormaPago
                Dim dtVentaFormaPago As DataTable = mBf.Filter(New FilterItem("IDAlbaran", FilterOperator.Equal, MStTPVInfo.DrCabecera("IDAlbaran")))
                If Not IsNothing(dtVentaFormaPago) AndAlso dtVentaFormaPago.Rows.Count > 0 Then
                    Dim rVale As DataRow
                    Dim mVales As Business.TPV.TPVVale
                    For Each rVale In dtVentaFormaPago.Rows
                        mVales = New Business.TPV.TPVVale

                        ' Payment rows with no IDVale are removed only by the bulk delete after
                        ' the loop.
                        If Length(rVale("IDVale")) > 0 Then
                            Dim dtVale As DataTable = mVales.Filter(New FilterItem("IDVale", FilterOperator.Equal, rVale("IDVale")))
                            ' A voucher issued by a different delivery note is marked unsettled
                            ' again (Saldado = 0) so it can be reused. A voucher issued by this
                            ' note is deleted. Under Option Compare Text, a string comparison here
                            ' ignores case.
                            If dtVale.Rows(0)("IDAlbaran") <> MStTPVInfo.DrCabecera("IDAlbaran") Then
                                dtVale.Rows(0)("Saldado") = 0
                                mVales.Update(dtVale)
                            Else
                                mVales.Delete(dtVale)
                            End If
                        End If
                    Next
                    ' All payment rows for the note are deleted only after every voucher has been
                    ' handled.
                    mBf.Delete(dtVentaFormaPago)
                    ' The flag tells the caller, through the shared TPVInfo object, that payments
                    ' were removed. Clicking Aceptar then closes the dialog with OK.
                    MStTPVInfo.ModoBorradoFormaPago = True
                    BtnAceptar.Enabled = True
                    BtnAceptar.PerformClick()
                End If
            End If
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' Setting DialogResult on a modal form closes it and returns this value to the ShowDialog
        ' caller.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
