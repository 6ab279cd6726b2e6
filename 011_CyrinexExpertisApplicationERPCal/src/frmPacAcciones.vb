' Shows a modal grid of action rows for one element line, lets the user edit a row's Texto through
' a separate text dialog, and saves on accept. Callers use AbrirFrmVariables, which loads the
' filtered rows and blocks until the form closes with OK (after saving) or Cancel (without
' saving). Option Compare Text makes string comparisons such as the column key match
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.GridEX

Public Class frmPacAcciones

#Region "Declaraciones"
#End Region

    Public Function AbrirFrmVariables(ByVal IntIDPacElementoLinea As Integer) As System.Windows.Forms.DialogResult
        Dim Bs As New DataEngine
        Dim Dt As DataTable = Bs.Filter("VfrmPacElementoAccion", New FilterItem("IDPacElementoLinea", FilterOperator.Equal, IntIDPacElementoLinea))
        GridAcciones.DataSource = Dt
        ' New rows added in the grid inherit the element line id, keeping them tied to the
        ' filtered line.
        GridAcciones.Columns("IDPacElementoLinea").DefaultValue = IntIDPacElementoLinea
        Return Me.ShowDialog
    End Function

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        ' Saving comes first because assigning DialogResult closes the modal form.
        Me.UpdateData(True)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub GridAcciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAcciones.Click
        Dim ClmHit As GridEXColumn
        Select Case GridAcciones.HitTest()
            ' Only clicks in these two grid areas are handled.
            Case CType(9, GridArea), _
            CType(13, GridArea)
                ClmHit = GridAcciones.ColumnFromPoint()
                If Not IsNothing(ClmHit) Then
                    Select Case ClmHit.Key
                        Case "BotonTexto"
                            Dim FrmInfoText As New FormularioTexto
                            FrmInfoText.SoloLectura = False
                            ' Appending String.Empty turns a null cell into an empty string.
                            FrmInfoText.Texto = GridAcciones.GetValue("Texto") & String.Empty
                            If FrmInfoText.ShowDialog = Windows.Forms.DialogResult.OK Then
                                GridAcciones.SetValue("Texto", FrmInfoText.Texto & String.Empty)
                            End If
                            ' Explicit disposal is needed because a form shown with ShowDialog is
                            ' not disposed when it closes.
                            FrmInfoText.Dispose()
                    End Select
                End If
        End Select
    End Sub

End Class
