' Dialog that gathers the settings for filling a calendar for one year, either from the official
' calendar or by copying another calendar. The caller sets IDCalendario before showing it. Load
' fills the year list, and Accept checks the entries and packs them into a
' dataCopiarCalendarioReferencia, which the caller reads through ConfigCopia after an OK result.
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmImportarCalendario : Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Stays Nothing until Accept passes validation, so ConfigCopia returns Nothing when the dialog
    ''' closes any other way.
    ''' </summary>
    Private infoCopia As dataCopiarCalendarioReferencia
    Private mIDCalendario As String

    Friend ReadOnly Property ConfigCopia() As dataCopiarCalendarioReferencia
        Get
            Return infoCopia
        End Get
    End Property

    Friend WriteOnly Property IDCalendario() As String
        Set(ByVal Value As String)
            mIDCalendario = Value
        End Set
    End Property

    Private Sub frmImportarCalendario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips filling the year list while the form is open in the designer.
        If Not Me.DesignMode Then
            Call Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers.RellenarComboAños(Me.cbxAño)
        End If
    End Sub

	Private Sub optCopiaOtroCalendario_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCopiaOtroCalendario.CheckedChanged
		' The source-calendar field can be edited only while the copy-from-another-calendar option
		' is checked.
		AdvCopiaDesdeCalendario.Enabled = optCopiaOtroCalendario.Checked
	End Sub

    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' Starting from None keeps the dialog open whenever validation fails; only a complete
        ' entry reaches OK.
        Me.DialogResult = DialogResult.None
        If Length(cbxAño.Value) > 0 Then
            If optCopiaOtroCalendario.Checked AndAlso Length(AdvCopiaDesdeCalendario.Text) = 0 Then
                ExpertisApp.GenerateMessage("Debe de indicar el calendario origen para poder hacer la copia.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Me.infoCopia = New dataCopiarCalendarioReferencia(Me.mIDCalendario, CInt(cbxAño.Value))
            Me.infoCopia.CopiarCalendarioOficial = Me.optCalendarioOficial.Checked
            Me.infoCopia.CopiarDeCalendario = Me.optCopiaOtroCalendario.Checked
            ' The field text is stored even when the copy option is unchecked.
            Me.infoCopia.IDCalendarioCopia = AdvCopiaDesdeCalendario.Text
            Me.DialogResult = DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("El Año es un dato necesario para poder hacer la importación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
End Class
