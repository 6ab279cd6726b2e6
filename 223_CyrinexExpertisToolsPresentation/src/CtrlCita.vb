' Shows one appointment's time range, room, client and notes in four labels, styled with the
' meeting font and color from an options object. Both properties only store values; the Load
' handler reads them, so Citas and Options must be set before the control loads.
Option Compare Text

Public Class CtrlCita
    Dim MStCita As StCita
    ''' <summary>
    ''' Starts as a new StActions, so formatting can still run when Options is never assigned.
    ''' </summary>
    Dim MStOptions As New StActions

    Public WriteOnly Property Citas() As StCita
        Set(ByVal Value As StCita)
            MStCita = Value
        End Set
    End Property

    Public WriteOnly Property Options() As StActions
        Set(ByVal Value As StActions)
            MStOptions = Value
        End Set
    End Property

    Private Sub LoadFormats()
        Dim fntMeeting As Font = General.GetFont(MStOptions.FontMeetingBold, MStOptions.FontMeetingItalic, MStOptions.FontMeetingUnderLine, MStOptions.FontMeetingStrikeout, MStOptions.FontMeetingName, MStOptions.FontMeetingSize)

        Me.LblHorario.Font = fntMeeting
        ' FromWin32 reads the stored integer as a Win32 COLORREF value.
        Me.LblHorario.ForeColor = ColorTranslator.FromWin32(MStOptions.MeetingColor)
        Me.LblSala.Font = fntMeeting
        Me.LblSala.ForeColor = ColorTranslator.FromWin32(MStOptions.MeetingColor)
        Me.LblCliente.Font = fntMeeting
        Me.LblCliente.ForeColor = ColorTranslator.FromWin32(MStOptions.MeetingColor)
        Me.LblObservaciones.Font = fntMeeting
        Me.LblObservaciones.ForeColor = ColorTranslator.FromWin32(MStOptions.MeetingColor)
    End Sub

    Private Sub LoadData()

        ' Only minutes are zero-padded: a start of 9:05 gives minute "5", length 1, becomes "05",
        ' so the label reads "9:05 - …" with the hour unpadded.
        Me.LblHorario.Text = CStr(MStCita.HoraInicio.Hour) & ":" & IIf(MStCita.HoraInicio.Minute.ToString.Length = 1, "0" & MStCita.HoraInicio.Minute.ToString, MStCita.HoraInicio.Minute.ToString) & " - " & MStCita.HoraFin.Hour & ":" & IIf(MStCita.HoraFin.Minute.ToString.Length = 1, "0" & MStCita.HoraFin.Minute.ToString, MStCita.HoraFin.Minute.ToString)
        Me.LblSala.Text = MStCita.Sala
        Me.LblCliente.Text = MStCita.Cliente
        Me.LblObservaciones.Text = MStCita.Observaciones
    End Sub

    ''' <summary>
    ''' Labels are filled once here, so assigning Citas or Options after load does not refresh them.
    ''' </summary>
    Private Sub CtrlCita_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormats()
        LoadData()
    End Sub

End Class
