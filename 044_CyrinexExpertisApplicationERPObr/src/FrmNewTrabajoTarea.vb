Imports Cyrinex.Expertis.Business.Obra

''' <summary>
''' The work of a project whose predefined tasks are added, and the dates they are planned from and
''' to (from the project's dates).
''' </summary>
Public Class FrmNewTrabajoTarea
    Inherits DialogoObra

    Public ReadOnly cmbCodTrabajo As New System.Windows.Forms.ComboBox
    Public ReadOnly dtpFechaInicio As New DateTimePicker
    Public ReadOnly dtpFechaFin As New DateTimePicker With {.ShowCheckBox = True, .Checked = False}
    Private mIDObra As Integer

    Public Sub New()
        MyBase.New()
        Me.Text = "Incluir Tareas Predefinidas"
        cmbCodTrabajo.DropDownStyle = ComboBoxStyle.DropDownList
        AddCampo("Trabajo", "cmbCodTrabajo", cmbCodTrabajo)
        AddCampo("Fecha inicio", "dtpFechaInicio", dtpFechaInicio)
        AddCampo("Fecha fin", "dtpFechaFin", dtpFechaFin)
    End Sub

    ''' <summary>The project: its works are offered by their code.</summary>
    Public Property IDObra() As Integer
        Get
            Return mIDObra
        End Get
        Set(ByVal value As Integer)
            mIDObra = value
            cmbCodTrabajo.Items.Clear()
            Dim dt As DataTable = New ObraTrabajo().Filter(New NumberFilterItem("IDObra", value), "CodTrabajo", "CodTrabajo")
            For Each dr As DataRow In dt.Rows
                cmbCodTrabajo.Items.Add(dr("CodTrabajo") & String.Empty)
            Next
            If cmbCodTrabajo.Items.Count > 0 Then cmbCodTrabajo.SelectedIndex = 0
        End Set
    End Property

    Public Property FechaInicio() As Date
        Get
            Return dtpFechaInicio.Value.Date
        End Get
        Set(ByVal value As Date)
            dtpFechaInicio.Value = value
        End Set
    End Property

    ''' <summary>The end date, Nothing when none is given.</summary>
    Public Property FechaFin() As Object
        Get
            If dtpFechaFin.Checked Then Return dtpFechaFin.Value.Date
            Return Nothing
        End Get
        Set(ByVal value As Object)
            dtpFechaFin.Checked = Length(value) > 0
            If dtpFechaFin.Checked Then dtpFechaFin.Value = CDate(value)
        End Set
    End Property

    Public ReadOnly Property CodTrabajo() As String
        Get
            Return cmbCodTrabajo.Text
        End Get
    End Property

End Class
