' Creates or edits a resource booking that is stored as two linked records: an activity row and a
' resource-activity row. The caller sets the write-only properties before showing the form. On
' Load, LoadDatos fills the controls either with defaults (Alta) or from the supplied DataRow
' (Modif). Accept runs CheckData, then SaveData, and only then returns OK. In Modif mode LoadDatos
' keeps the two fetched tables in fields that SaveData later edits and saves, so saving depends on
' LoadDatos having run with DatosRecurso set. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class frmAltaRecurso
    Inherits FormBase

    ''' <summary>
    ''' These setters only store values in private fields. LoadDatos reads them when the form loads,
    ''' so they must be set before the form is shown.
    ''' </summary>
    Public WriteOnly Property Recurso() As String
        Set(ByVal Value As String)
            IDRecurso = Value
        End Set
    End Property
    Public WriteOnly Property Fecha() As Date
        Set(ByVal Value As Date)
            MFecha = Value
        End Set
    End Property
    Public WriteOnly Property Hora() As Date
        Set(ByVal Value As Date)
            MHora = Value
        End Set
    End Property
    ''' <summary>
    ''' Selects which branch LoadDatos and SaveData take. Any value other than Alta or Modif loads
    ''' nothing and saves nothing.
    ''' </summary>
    Public WriteOnly Property Modo() As CIGestionRecursos.EnumModo
        Set(ByVal Value As CIGestionRecursos.EnumModo)
            MModo = Value
        End Set
    End Property
    ''' <summary>
    ''' In Modif mode this row must carry every column LoadDatos reads, including the keys
    ''' IDActividad and IDActividadRecurso. ChkPublicar_CheckedChanged also reads its
    ''' DescEmpresaPublica.
    ''' </summary>
    Public WriteOnly Property DatosRecurso() As DataRow
        Set(ByVal Value As DataRow)
            DrRecurso = Value
        End Set
    End Property
    Private MFecha As Date
    Private IDRecurso As String
    Private MHora As Date
    Private MModo As CIGestionRecursos.EnumModo
    Private DrRecurso As DataRow
    ''' <summary>
    ''' Filled only by the Modif branch of LoadDatos. SaveData edits and saves row 0 of each table.
    ''' </summary>
    Private MDtEmpAct As DataTable
    Private MDtEmpRec As DataTable


    Private Sub LoadDatos()
        Select Case MModo

            Case CIGestionRecursos.EnumModo.Alta
                ' An unset Date equals Nothing (its default value), so a form opened without Fecha
                ' falls back to today's date.
                If Expertis.Engine.Global.Length(MFecha) > 0 AndAlso MFecha <> Nothing Then
                    cbxFecha.Value = MFecha
                Else
                    cbxFecha.Value = Today.Date
                End If
                If Expertis.Engine.Global.Length(MHora) > 0 AndAlso MHora <> Nothing Then
                    cbxHora.Value = MHora
                Else
                    ' Without a supplied Hora the current time of day is used, not midnight.
                    cbxHora.Value = DateTime.Now
                End If
                If Expertis.Engine.Global.Length(IDRecurso) > 0 Then
                    AdvRecurso.Value = IDRecurso
                End If

                ' Company-wide parameters provide default activity type, situation and internal
                ' account. Each default is applied only when it is non-empty, so blank parameters
                ' leave the combos unselected.
                Dim objParam As New Cyrinex.Expertis.Business.General.Parametro
                Dim IDTipoActividadCRM As String = objParam.TipoActividadCRM
                Dim IDSituacionActividadCRM As String = objParam.SituacionActividadCRM
                Dim IDEmpresaCRMInterna As String = objParam.CuentaCRMInterna

                If Expertis.Engine.Global.Length(IDTipoActividadCRM) > 0 Then
                    cmbIDTipoActividad.Value = IDTipoActividadCRM
                End If
                If Expertis.Engine.Global.Length(IDSituacionActividadCRM) > 0 Then
                    cmbIDSituacionActividad.Value = IDSituacionActividadCRM
                End If
                If Expertis.Engine.Global.Length(IDEmpresaCRMInterna) > 0 Then
                    advIDEmpresa.Value = IDEmpresaCRMInterna
                End If

                ' Duration and number of people start empty. CheckData then forces the user to
                ' enter a non-zero duration.
                NtbDuracion.Text = String.Empty
                NtbDuracion.Value = Nothing
                ntxNumPersonas.Value = Nothing
                ' Copies the text ulbIDEmpresa shows at this point as the suggested public account
                ' name.
                TxtCuentaPublica.Text = Expertis.Engine.Global.Nz(ulbIDEmpresa.Text, String.Empty)

            Case CIGestionRecursos.EnumModo.Modif
                ' Only when a row was supplied are the stored records fetched and the controls
                ' filled.
                If Not DrRecurso Is Nothing Then
                    ' Fetches the current activity and resource-activity records by their keys.
                    ' SaveData writes the edited values back into these tables.
                    MDtEmpAct = New Cyrinex.Expertis.Business.CRM.EmpresaActividad().SelOnPrimaryKey(DrRecurso.Item("IDActividad"))
                    MDtEmpRec = New Cyrinex.Expertis.Business.CRM.EmpresaRecursoActividad().SelOnPrimaryKey(DrRecurso.Item("IDActividadRecurso"))
                    advIDOperario.Value = DrRecurso.Item("IDOperario")
                    cbxFecha.Value = DrRecurso.Item("Fecha")
                    cbxHora.Value = DrRecurso.Item("Hora")
                    advIDEmpresa.Value = DrRecurso.Item("IDEmpresa")
                    NtbDuracion.Value = DrRecurso.Item("Duracion")
                    ntxNumPersonas.Value = DrRecurso.Item("NumPersonas")
                    cmbIDTipoActividad.Value = Expertis.Engine.Global.Nz(DrRecurso.Item("IDTipoActividad"), String.Empty)
                    TxtDescripcion.Text = Expertis.Engine.Global.Nz(DrRecurso.Item("Texto"), String.Empty)
                    cmbIDSituacionActividad.Value = Expertis.Engine.Global.Nz(DrRecurso.Item("IDSituacionActividad"), String.Empty)
                    AdvRecurso.Value = DrRecurso.Item("IDRecurso")
                    ' Setting Checked can raise ChkPublicar_CheckedChanged, which changes the
                    ' layout and may copy ulbIDEmpresa into TxtCuentaPublica. The next lines run
                    ' afterwards, so the stored public account text wins.
                    ChkPublicar.Checked = DrRecurso.Item("Publicar")
                    TxtDescripcionPublica.Text = Expertis.Engine.Global.Nz(DrRecurso.Item("TextoPublico"), String.Empty)
                    TxtCuentaPublica.Text = Expertis.Engine.Global.Nz(DrRecurso.Item("DescEmpresaPublica"), String.Empty)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Validates fields in a fixed order. It shows one message for the first missing value and
    ''' returns False. It returns True only when every required field, plus the publishing fields
    ''' when publishing is checked, is filled.
    ''' </summary>
    Private Function CheckData() As Boolean

        If Expertis.Engine.Global.Length(advIDEmpresa.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Cuenta es un dato obligatorio.", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Return False
        ElseIf Expertis.Engine.Global.Length(cbxFecha.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha es un dato obligatorio.", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Return False
        ElseIf Expertis.Engine.Global.Length(cbxHora.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Hora es un dato obligatorio.", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Return False
        ElseIf Not (Expertis.Engine.Global.Length(NtbDuracion.Value) <> 0 AndAlso Not NtbDuracion.Value = 0) Then
            ExpertisApp.GenerateMessage("La Duración es un dato obligatorio.", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Return False
        ElseIf Expertis.Engine.Global.Length(advIDOperario.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Solicitante es un dato obligatorio.", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Return False
        ElseIf Expertis.Engine.Global.Length(AdvRecurso.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Recurso es un dato obligatorio.", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Return False
        ElseIf ChkPublicar.Checked Then
            If Expertis.Engine.Global.Length(TxtCuentaPublica.Text) = 0 Then
                ExpertisApp.GenerateMessage("La Cuenta Pública es un dato obligatorio.", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Return False
            ElseIf Expertis.Engine.Global.Length(TxtDescripcion.Text) = 0 AndAlso Expertis.Engine.Global.Length(TxtDescripcionPublica.Text) = 0 Then
                ExpertisApp.GenerateMessage("Debe establecer una descripción o una descripción pública para esta tarea pública.", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Return False
            End If
            Return True
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Writes the form back through the business objects. Alta creates both records. Modif updates
    ''' the tables LoadDatos loaded.
    ''' </summary>
    Private Sub SaveData()
        Dim mEmpresaActividad As New Cyrinex.Expertis.Business.CRM.EmpresaActividad
        Dim mEmpresaRecursoActividad As New Cyrinex.Expertis.Business.CRM.EmpresaRecursoActividad
        Dim dt As DataTable
        Dim dtRec As DataTable
        Select Case MModo

            Case CIGestionRecursos.EnumModo.Alta
                ' AddNewForm returns a table whose row 0 is the new activity. The fields below are
                ' written into that row before saving.
                dt = mEmpresaActividad.AddNewForm
                dt.Rows(0).Item("IDOperario") = advIDOperario.Value
                dt.Rows(0).Item("Fecha") = cbxFecha.Value
                dt.Rows(0).Item("Hora") = cbxHora.Value
                dt.Rows(0).Item("IDEmpresa") = advIDEmpresa.Value
                dt.Rows(0).Item("Duracion") = NtbDuracion.Value
                ' Optional columns are set only when the control has a value, so an empty control
                ' leaves the new row's column as AddNewForm created it.
                If Expertis.Engine.Global.Length(cmbIDTipoActividad.Value) > 0 Then dt.Rows(0).Item("IDTipoActividad") = cmbIDTipoActividad.Value
                If Expertis.Engine.Global.Length(TxtDescripcion.Text) > 0 Then dt.Rows(0).Item("Texto") = TxtDescripcion.Text
                If Expertis.Engine.Global.Length(cmbIDSituacionActividad.Value) > 0 Then dt.Rows(0).Item("IDSituacionActividad") = cmbIDSituacionActividad.Value
                mEmpresaActividad.Update(dt)

                ' The resource row is linked through the IDActivity read from dt after the
                ' activity was saved. The activity must therefore be updated first.
                dtRec = mEmpresaRecursoActividad.AddNewForm
                dtRec.Rows(0).Item("IDActividad") = dt.Rows(0).Item("IDActividad")
                dtRec.Rows(0).Item("IDRecurso") = AdvRecurso.Value
                ' Stores the resource description as displayed in ULblDescRecurso, not a value
                ' looked up here.
                dtRec.Rows(0).Item("DescRecurso") = ULblDescRecurso.Text
                dtRec.Rows(0).Item("Publicar") = ChkPublicar.Checked
                dtRec.Rows(0).Item("DescEmpresaPublica") = TxtCuentaPublica.Text
                dtRec.Rows(0).Item("TextoPublico") = TxtDescripcionPublica.Text
                dtRec.Rows(0).Item("NumPersonas") = ntxNumPersonas.Value
                mEmpresaRecursoActividad.Update(dtRec)

            Case CIGestionRecursos.EnumModo.Modif
                ' Modif relies on MDtEmpAct and MDtEmpRec from LoadDatos. Their row 0 is
                ' overwritten with the current control values.
                MDtEmpAct.Rows(0).Item("IDOperario") = advIDOperario.Value
                MDtEmpAct.Rows(0).Item("Fecha") = cbxFecha.Value
                MDtEmpAct.Rows(0).Item("Hora") = cbxHora.Value
                MDtEmpAct.Rows(0).Item("IDEmpresa") = advIDEmpresa.Value
                MDtEmpAct.Rows(0).Item("Duracion") = NtbDuracion.Value
                ' Unlike Alta, empty optional values are written as empty strings here, which
                ' replaces any previously stored value.
                MDtEmpAct.Rows(0).Item("IDTipoActividad") = Expertis.Engine.Global.Nz(cmbIDTipoActividad.Value, String.Empty)
                MDtEmpAct.Rows(0).Item("Texto") = Expertis.Engine.Global.Nz(TxtDescripcion.Text, String.Empty)
                MDtEmpAct.Rows(0).Item("IDSituacionActividad") = Expertis.Engine.Global.Nz(cmbIDSituacionActividad.Value, String.Empty)
                mEmpresaActividad.Update(MDtEmpAct)
                MDtEmpRec.Rows(0).Item("IDRecurso") = AdvRecurso.Value
                MDtEmpRec.Rows(0).Item("DescRecurso") = ULblDescRecurso.Text
                MDtEmpRec.Rows(0).Item("Publicar") = ChkPublicar.Checked
                MDtEmpRec.Rows(0).Item("DescEmpresaPublica") = TxtCuentaPublica.Text
                MDtEmpRec.Rows(0).Item("TextoPublico") = TxtDescripcionPublica.Text
                MDtEmpRec.Rows(0).Item("NumPersonas") = ntxNumPersonas.Value
                mEmpresaRecursoActividad.Update(MDtEmpRec)
        End Select
    End Sub

    ''' <summary>
    ''' The controls are populated on Load, after the caller has set the properties.
    ''' </summary>
    Private Sub frmAltaRecurso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDatos()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        ' DialogResult is set to OK only after validation and saving both complete. A failed check
        ' leaves the dialog open for correction.
        If CheckData() Then
            SaveData()
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Setting DialogResult closes a modal form without saving anything.
        Me.DialogResult = DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' Switches between the private layout and the public layout. Publishing narrows the
    ''' description box to 305 so the public fields fit beside it. Unpublishing hides them and
    ''' widens the box to 623.
    ''' </summary>
    Private Sub ChkPublicar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkPublicar.CheckedChanged
        Select Case ChkPublicar.Checked
            Case True
                TxtDescripcion.Width = 305
                TxtDescripcion.Height = 110
                TxtDescripcionPublica.Visible = True
                LblDescPublica.Visible = True
                TxtCuentaPublica.Visible = True
                LblDescEmpresaPublica.Visible = True
                ' When the supplied row already has a public account name, the current text is
                ' kept. Otherwise the account shown in ulbIDEmpresa is proposed.
                If Not DrRecurso Is Nothing AndAlso Expertis.Engine.Global.Length(DrRecurso.Item("DescEmpresaPublica")) <> 0 Then
                Else
                    TxtCuentaPublica.Text = ulbIDEmpresa.Text
                End If
            Case False
                TxtDescripcion.Width = 623
                TxtDescripcion.Height = 110
                TxtDescripcionPublica.Visible = False
                LblDescPublica.Visible = False
                TxtCuentaPublica.Visible = False
                LblDescEmpresaPublica.Visible = False
        End Select

    End Sub

End Class
