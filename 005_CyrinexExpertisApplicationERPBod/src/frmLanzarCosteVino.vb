' Collects a Nave id and a date range in a dialog and hands them back to the caller through its
' properties once the user accepts. On load it shows the preset Nave and runs the validation
' handler, which proposes FechaDesde as the day after the latest FechaHasta recorded for that Nave
' in tbBdgNaveHist. Accept checks all three fields before copying them into the backing fields and
' closing with OK. Cancel closes without changing them.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class frmLanzarCosteVino
    Protected mIDNave As String
    Protected mFechaDesde As Date
    Protected mFechaHasta As Date

    Protected mdttDepositoVino As DataTable

    Public Property Nave() As String
        Get
            Return mIDNave
        End Get
        Set(ByVal Value As String)
            mIDNave = Value
        End Set
    End Property

    Public Property FechaDesde() As Date
        Get
            Return mFechaDesde
        End Get
        Set(ByVal Value As Date)
            mFechaDesde = Value
        End Set
    End Property

    Public Property FechaHasta() As Date
        Get
            Return mFechaHasta
        End Get
        Set(ByVal Value As Date)
            mFechaHasta = Value
        End Set
    End Property

    Public Property DespositoVino() As DataTable
        Get
            Return mdttDepositoVino
        End Get
        Set(ByVal Value As DataTable)
            mdttDepositoVino = Value
        End Set
    End Property


    Protected Overridable Sub frmLanzarCosteVino_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips the data lookup while the form is open in the designer.
        If Me.DesignMode Then Exit Sub

        advIDNave.Value = mIDNave
        ' Calls the handler directly so the start date is proposed at load without the user
        ' leaving the field.
        advIDNave_Validated(advIDNave, Nothing)
    End Sub

    Protected Overridable Sub advIDNave_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDNave.Validated
        If Length(advIDNave.Value) > 0 Then
            ' The MAX aggregate can return a row even when the Nave has no history, with a null
            ' FechaHasta.
            Dim dttUltimaFechaHasta As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("tbBdgNaveHist", New StringFilterItem("IDNave", FilterOperator.Equal, advIDNave.Value), "MAX(FechaHasta) AS FechaHasta", Nothing, False, False)
            ' Nz turns that null into MinValue, so an empty history leaves FechaDesde as it was.
            If dttUltimaFechaHasta.Rows.Count > 0 AndAlso Nz(dttUltimaFechaHasta.Rows(0)("FechaHasta"), Date.MinValue) <> Date.MinValue Then
                ' If the latest recorded period ended on the 15th, the proposed start is the 16th.
                cbxFechaDesde.Value = CDate(dttUltimaFechaHasta.Rows(0)("FechaHasta")).AddDays(1)
            End If
        End If

    End Sub

    Protected Overridable Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Length(advIDNave.Value) = 0 Then
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("El campo Nave es obligatorio")
            Exit Sub
        End If

        If Nz(cbxFechaDesde.Value, Date.MinValue) = Date.MinValue Then
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("El campo Fecha Desde es obligatorio")
            Exit Sub
        End If

        If Nz(cbxFechaHasta.Value, Date.MinValue) = Date.MinValue Then
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("El campo Fecha Hasta es obligatorio")
            Exit Sub
        End If

        ' The fields are written only after every check passes, so after Cancel the properties
        ' keep their earlier values.
        Me.mIDNave = CStr(advIDNave.Value)
        Me.mFechaDesde = CDate(cbxFechaDesde.Value)
        Me.mFechaHasta = CDate(cbxFechaHasta.Value)

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Protected Overridable Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
