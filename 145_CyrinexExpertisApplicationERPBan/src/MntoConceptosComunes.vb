' Maintains common concepts in a grid. A new row must carry concept, description, entry type and
' contra account. An update checks the contra account against the default fiscal year for today.
' The concept code cannot be edited on existing rows. On load, outside the designer, the
' IDTipoApunte column becomes a combo filled from the entry-type list.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General.TesoreriaGeneral
Partial Public Class MntoConceptosComunes
	Inherits GridMnto

    Public Sub New()
        MyBase.New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub

#Region "GESTION DE EVENTOS"

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first empty field, so only one message shows per
    ''' attempt; e.Cancel takes that message's result.
    ''' </summary>
    Private Sub Grid_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        If Length(Me.Grid.GetValue("IDConceptoComun")) <= 0 Then
            e.Cancel = ExpertisApp.GenerateMessage("El Concepto es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Length(Me.Grid.GetValue("DescConceptoComun")) <= 0 Then
            e.Cancel = ExpertisApp.GenerateMessage("La Descripción es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Length(Me.Grid.GetValue("IDTipoApunte")) <= 0 Then
            e.Cancel = ExpertisApp.GenerateMessage("El Tipo Apunte a generar es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Length(Me.Grid.GetValue("CContableContrapartida")) <= 0 Then
            e.Cancel = ExpertisApp.GenerateMessage("La C.Contable es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


    End Sub


    ''' <summary>
    ''' Runs only when a contra account is present; an empty account passes here, since only the add
    ''' check demands one.
    ''' </summary>
    Private Sub Grid_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.UpdatingRecord
        'Validacion de la C.Contable
        Dim oCCAltas As New Cyrinex.Expertis.Application.ERP.CommonClasses.AltaPlanContable
        If Length(Me.Grid.Value("CContableContrapartida")) > 0 Then
            ' The account is validated in the fiscal year that the default lookup returns for
            ' today's date, whatever date the row holds.
            Dim IDEjercicio As String = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of DateTime, String)(AddressOf EjercicioContable.Predeterminado, Today)
            ' A failed validation cancels the update.
            e.Cancel = Not oCCAltas.ValidaCuentaContable(Me.Grid.Value("CContableContrapartida"), IDEjercicio, "", False, "")
        End If
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell

        Select Case e.Column.Key
            Case "IDConceptoComun"
                ' Existing rows keep their concept code; only the new-record row (-1) lets it be
                ' typed.
                If Me.Grid.Row <> -1 Then e.Cancel = True
        End Select

    End Sub
#End Region

    Private Sub MntoConceptosComunes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped at design time, so the enum lookup runs only in the live form.
        If Not Me.DesignMode Then
            LoadEnums()
        End If
    End Sub

	Private Sub LoadEnums()
		Dim grdCol As Janus.Windows.GridEX.GridEXColumn = Me.Grid.Columns("IDTipoApunte")

		' The value list and combo edit are set only when missing, so a repeated load leaves the
		' column as it is.
		If Not grdCol.HasValueList Then grdCol.HasValueList = True
		If grdCol.EditType <> Janus.Windows.GridEX.EditType.Combo Then grdCol.EditType = Janus.Windows.GridEX.EditType.Combo

		' Each item stores IDTipoApunte as its value and shows DescTipoApunte as its text.
		grdCol.ValueList.PopulateValueList(CommonClasses.CommonMembers.ConstruirEnumeradoTipoApunte(False), _
										   "IDTipoApunte", "DescTipoApunte")

		grdCol = Nothing

	End Sub


End Class
