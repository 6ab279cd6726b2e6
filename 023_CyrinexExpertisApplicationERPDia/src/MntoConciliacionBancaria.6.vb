' When an accounting action form closes, links the bank statement movement that started a
' collection or payment posting to the journal entry that posting created, then refreshes the
' screen. The state shared with the rest of the class (the posting flags, movement ID, account and
' collection or payment ID) must be set before the action form closes, and is cleared here
' afterwards. Changing the selected bank account hides the file location frame. String comparisons
' in this file ignore case.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio

Imports Cyrinex.Expertis.Engine.UI.WinControls
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

#End Region


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class MntoConciliacionBancaria
        Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region "Constantes"
        Private Enum ImagenesStatus
            SinInfo = 0
            Ok = 1
            Fail = 2
            Info = 3
            Warning = 4
        End Enum
#End Region

#Region "Variables"
#End Region

#Region "Procedimientos Gestion"

        Private Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)
            ' Detaching first means this handler runs once for the closed form, and the form keeps
            ' no delegate back to this screen.
            RemoveHandler CType(sender, System.Windows.Forms.Form).Closed, AddressOf FrmActionClosed
            ' If both posting flags are set, only the collection branch runs and the payment flag
            ' stays set.
            If mContabilizacionCobro AndAlso mIDMovimiento.HasValue Then
                Dim objDiario As New CSB43Movimientos

                Dim dtDiario As DataTable
                dtDiario = objDiario.SelOnPrimaryKey(mIDMovimiento)

                ' If the movement no longer exists, nothing is written, but the state below is
                ' still cleared.
                If dtDiario.Rows.Count > 0 Then
                    Dim des As DataEngine = New DataEngine()
                    Dim f2 As New Filter
                    ' The entry is found by account, entry type 2 and the collection ID as
                    ' document; for example, collection 57 on the current account matches only
                    ' rows whose IDDocumento is 57.
                    f2.Add(New StringFilterItem("IDCContable", mCContable))
                    f2.Add(New NumberFilterItem("IDTipoApunte", 2))
                    f2.Add(New NumberFilterItem("IDDocumento", mIDCobro))
                    Dim dtDS As DataTable = des.Filter("tbDiarioContable", f2)
                    If dtDS.Rows.Count > 0 Then
                        dtDiario.Rows(0)("IDApunte") = dtDS.Rows(0)("IDApunte")
                        ' An existing collection link is kept; only an empty one is filled, and
                        ' then the doubtful collection link is cleared.
                        If Length(dtDiario.Rows(0)("IDCobro")) = 0 Then
                            dtDiario.Rows(0)("IDCobro") = mIDCobro
                            dtDiario.Rows(0)("IDCobrosDudosos") = DBNull.Value
                        End If
                    End If


                    ' The row is saved even when no journal entry matched, in which case it is
                    ' unchanged.
                    objDiario.Update(dtDiario)

                End If
                mContabilizacionCobro = False
                mIDMovimiento = Nothing
                mCContable = Nothing
            ElseIf mContabilizacionPago AndAlso mIDMovimiento.HasValue Then
                Dim objDiario As New CSB43Movimientos

                Dim dtDiario As DataTable
                dtDiario = objDiario.SelOnPrimaryKey(mIDMovimiento)

                If dtDiario.Rows.Count > 0 Then
                    Dim des As DataEngine = New DataEngine()
                    Dim f2 As New Filter
                    f2.Add(New StringFilterItem("IDCContable", mCContable))
                    f2.Add(New NumberFilterItem("IDTipoApunte", 3))
                    f2.Add(New NumberFilterItem("IDDocumento", mIDPago))
                    Dim dtDS As DataTable = des.Filter("tbDiarioContable", f2)

                    If dtDS.Rows.Count > 0 Then
                        dtDiario.Rows(0)("IDApunte") = dtDS.Rows(0)("IDApunte")
                        If Length(dtDiario.Rows(0)("IDPago")) = 0 Then
                            dtDiario.Rows(0)("IDPago") = mIDPago
                            dtDiario.Rows(0)("IDPagosDudosos") = DBNull.Value
                        End If
                    End If


                    objDiario.Update(dtDiario)

                End If
                mContabilizacionPago = False
                mIDMovimiento = Nothing
                mCContable = Nothing
            End If
            ' Runs on every close, even when no posting was pending, so the grid shows the updated
            ' links.
            cmdRefresh_Click(cmdRefresh, Nothing)
        End Sub
#End Region

#Region " Eventos del formulario "

        'Al cambiar la cuenta bancaria ocultar el frame de Ruta de Ficheros
        Private Sub cboCuentaBancaria_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCuentaBancaria.ValueChanged
            Me.FraUbicacionFicheros.Visible = False
        End Sub

#End Region

    End Class

End Namespace
