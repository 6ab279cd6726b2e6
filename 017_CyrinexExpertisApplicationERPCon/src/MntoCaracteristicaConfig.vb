' Maintains characteristic records and adds a toolbar action that duplicates the current
' characteristic. The action collects the new ID and description in a dialog, runs the duplication
' as a business task, then offers to open the new record. A formula viewer button is enabled only
' while the current record has formula text.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.Articulos
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio.Caracteristica

Public Class MntoCaracteristicaConfig

    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

    Protected Overrides Sub LoadToolbarActions()
        Me.FormActions.Add("Duplicar Característica", AddressOf AccionDuplicarCaracteristica)
    End Sub

    Private Sub MntoCaracteristicaConfig_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' Runs after every navigation, so the button follows the record now shown; an empty
        ' formula disables it.
        cmdVerFormula.Enabled = (Length(AdvFormula.Text) > 0)
    End Sub

    Private Sub cmdVerFormula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerFormula.Click
        Dim oForm As New frmVisorFormulas
        Dim sFormula As String

        sFormula = AdvFormula.Text
        oForm.AbrirVisorFormulas(sFormula, True)
    End Sub

    Private Sub AccionDuplicarCaracteristica()
        Dim frm As New frmDuplicarCaracteristica
        frm.DescCaracteristica = Me.TxtDescCaracteristica.Text

        ' If the dialog is cancelled, nothing is duplicated.
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim oDatos As New Caracteristica.DatosDuplicarCarac

            ' The source is the current record's ID, while the target ID and description come from
            ' the dialog.
            oDatos.IDCaracteristicaOrigen = Me.txtIDCaracteristica.Text
            oDatos.IDCaracteristicaDestino = frm.IDCaracteristica
            oDatos.DescCaracteristicaDestino = frm.DescCaracteristica

            ExpertisApp.ExecuteTask(Of Caracteristica.DatosDuplicarCarac)(AddressOf Caracteristica.DuplicarCaracteristica, oDatos)

            If ExpertisApp.GenerateMessage("Se ha creado la característica |. ¿Quiere ver sus datos?", MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, Quoted(frm.IDCaracteristica)) = Windows.Forms.DialogResult.Yes Then
                ' On Yes, the form moves to the newly created record by filtering on its ID.
                Me.GotoRecord(DataProviderActions.Current, New StringFilterItem("IDCaracteristica", frm.IDCaracteristica), Nothing)
            End If
        End If
        ' Runs whether the dialog was accepted or cancelled.
        frm.Dispose()

    End Sub

End Class
