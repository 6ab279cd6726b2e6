' Dialog that collects the ID, description, year and official hours for a reference calendar, plus
' how to fill it: no copy, copy the official calendar, or copy another calendar. Accept validates
' the fields and builds a dataADDCalendarioReferenciaAno, which the caller reads through
' ConfigCopia once the form returns OK. Load fills the year list and picks the current year. The
' option and year handlers enable the dependent controls.
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Public Class frmADDCalendarioReferencia

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Stays Nothing until Accept passes validation, so read it only after an OK result.
    ''' </summary>
    ReadOnly Property ConfigCopia() As dataADDCalendarioReferenciaAno
        Get
            Return infoCopia
        End Get
    End Property
    Private infoCopia As dataADDCalendarioReferenciaAno

    Private Sub frmADDCalendarioReferencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then

            CommonMembers.RellenarComboAños(cbxAño)

            '-- La selección automática la pongo sobre el más actual.
            cbxAño.Value = Date.Today.Year

        End If
    End Sub

    Private Sub optCopiaOtroCalendario_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCopiaOtroCalendario.CheckedChanged
        ' The source calendar can only be picked while copying from another calendar is chosen.
        AdvCopiaDesdeCalendario.Enabled = optCopiaOtroCalendario.Checked
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' Reset to None first so each early Exit Sub keeps the dialog open; only the last line
        ' sets OK.
        DialogResult = Windows.Forms.DialogResult.None

        If Length(txtIDCalendario.Text) = 0 OrElse _
        Length(txtDescCalendario.Text) = 0 OrElse Length(cbxAño.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Calendario, su descripción y el Año son datos obligatorios.", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

        ElseIf optCopiaOtroCalendario.Checked AndAlso Length(AdvCopiaDesdeCalendario.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe de indicar el calendario origen para poder hacer la copia.", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

        End If

        infoCopia = New dataADDCalendarioReferenciaAno(txtIDCalendario.Text, txtDescCalendario.Text, _
         CType(cbxAño.Value, Integer), Nz(txtHorasOficiales.Value, 0))

        infoCopia.NoCopiarCalendario = optNocopiar.Checked
        infoCopia.CopiarCalendarioOficial = optCalendarioOficial.Checked
        infoCopia.CopiarDeCalendario = optCopiaOtroCalendario.Checked
        ' Copied even when another option is chosen, so read it together with CopiarDeCalendario.
        infoCopia.IDCalendarioCopia = AdvCopiaDesdeCalendario.Text

        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub cbxAño_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxAño.ValueChanged
        ' Hours stay disabled until a year is selected.
        txtHorasOficiales.Enabled = Length(cbxAño.Value) <> 0
    End Sub

End Class
