' Shows one resource's photo and its occupancy entries in a scheduler. Callers must set IDRecurso
' and Ocupacion before showing the form, because Load uses both. It first sets the scheduler's
' column mappings and start date, then fetches the photo and binds only this resource's occupancy
' rows.
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports System.Data
Imports System.Drawing
Imports System.IO
Imports Cyrinex.Expertis.Business.General

Public Class FrmDetalleRecurso

    Private MDtOcupacion As DataTable
    Public WriteOnly Property Ocupacion() As DataTable
        Set(ByVal Value As DataTable)
            MDtOcupacion = Value
        End Set
    End Property

    Private MIDRecurso As String
    Public WriteOnly Property IDRecurso() As String
        Set(ByVal Value As String)
            MIDRecurso = Value
        End Set
    End Property

    Private Sub LoadSchdRecursosOptions()
        ' The table must have at least one row with a FechaCalendario value. The scheduler opens
        ' on the date of the first row of the whole table, which may belong to another resource.
        Me.SchdRecursos.Date = CType(Me.MDtOcupacion.Rows(0).Item("FechaCalendario"), Date)
        Me.SchdRecursos.StartTimeMember = "FechaCalendario"
        Me.SchdRecursos.EndTimeMember = "FechaCalendarioFin"
        Me.SchdRecursos.TextMember = "TextMember"
        Me.SchdRecursos.DescriptionMember = "Texto"
    End Sub

    Private Sub LoadData()

        Dim eiFotos As New EntidadFotoInfo
        eiFotos.Entidad = "Recurso"
        eiFotos.Clave = MIDRecurso

        Dim dtFotos As DataTable = ExpertisApp.ExecuteTask(Of EntidadFotoInfo, DataTable)(AddressOf EntidadFoto.ObtenerFotosEntidad, eiFotos)
        If dtFotos Is Nothing OrElse dtFotos.Rows.Count = 0 Then
            PicImgRecurso.Image = Nothing
        Else
            ' Only the first photo row is used. Its Foto column must hold image bytes.
            Dim ms As MemoryStream = New MemoryStream(CType(dtFotos.Rows(0)("Foto"), Byte()))
            PicImgRecurso.Image = Image.FromStream(ms)
        End If

        ' Clone copies the columns but no rows, so the filtered rows land in an empty table of the
        ' same shape.
        Dim dtAppointments As DataTable = MDtOcupacion.Clone
        Dim drOcupacion As DataRow
        ' Quotes are doubled so the id stays one literal. For example, A'1 becomes 'A''1' in the
        ' filter expression.
        For Each drOcupacion In MDtOcupacion.Select("IDRecurso = '" & Replace(MIDRecurso, "'", "''") & "'")
            dtAppointments.Rows.Add(drOcupacion.ItemArray)
        Next
        ' AcceptChanges marks the added rows as unchanged before binding.
        dtAppointments.AcceptChanges()

        Me.SchdRecursos.DataSource = dtAppointments
        Me.SchdRecursos.Refresh()
    End Sub

    Private Sub FrmDetalleRecurso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSchdRecursosOptions()
        LoadData()
    End Sub

End Class
