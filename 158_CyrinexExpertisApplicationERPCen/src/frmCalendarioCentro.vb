Option Compare Text
#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General

#End Region

Public Class frmCalendarioCentro
    Inherits SimpleMnto
    Dim ndCalendar As NeededData
    Dim ndTipoTurnos As NeededData
#Region "Constructor"

    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        'Declaración de NeededDatas
        InicializarNeededData()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

#End Region

#Region "Métodos privados"

    Private Sub InicializarNeededData()

        'Calendario
        Dim keyFields() As String = {"IDCentro"}
        ' Calendar rows hang off the current centre through IDCentro.
        ndCalendar = New NeededData("tbCalendarioCentro", RelationMode.Slave, keyFields, keyFields)
        ndCalendar.EntityName = "CalendarioCentro"
        Me.AddDataItem(ndCalendar)

        'Datos de los tipos de Turno
        ndTipoTurnos = New NeededData("tbTipoTurno", RelationMode.Master, Nothing, Nothing)
        ndTipoTurnos.EntityName = "TipoTurno"
        Me.AddDataItem(ndTipoTurnos)

    End Sub

#End Region

    Private Sub LoadFormActions()
        Me.FormActions.Add("Copiar Calendario Centro a otro Centro", New ActionProcedure(AddressOf CopiarCalendarioCentro))
    End Sub

    Private Sub CopiarCalendarioCentro()
        Dim frm As New FrmCopiaCalendarioCentro
        frm.AñoCalendario = Calendar.MonthYear

        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim datos As CalendarioCentro.DatosCopiarCalenCentro
            Dim IDCentroOrigen As String = frm.CentroOrigen
            Dim IDCentroDesde As String = frm.CentroDesde
            Dim IDCentroHasta As String = frm.CentroHasta
            Dim IDSeccion As String = frm.Seccion

            datos = New CalendarioCentro.DatosCopiarCalenCentro
            datos.IDCentroOrigen = IDCentroOrigen
            datos.IDCentroDesde = IDCentroDesde
            datos.IDCentroHasta = IDCentroHasta
            datos.IDSeccion = IDSeccion
            ' The copy uses the year of the month on screen, the same value passed to the dialog.
            datos.Año = Calendar.MonthYear

            ExpertisApp.ExecuteTask(Of CalendarioCentro.DatosCopiarCalenCentro)(AddressOf CalendarioCentro.CopiarCalendariosCentros, datos)
            ExpertisApp.GenerateMessage("Se ha copiado el Calendario del Centro: | en sus Destinos.", MessageBoxButtons.OK, MessageBoxIcon.Information, IDCentroOrigen)

            Me.Refresh()
        End If
    End Sub

    Private Sub frmCalendarioCentro_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles MyBase.Navigated
        'Pone la información recuperada en el calendario
        Calendar.Visible = False
        Calendar.Activate = True
        ' Shift types are bound only on the first navigation and reused for later centres. Cancel
        ' and Requery rebind them in CargarCalendario.
        If Calendar.dsAttributes Is Nothing Then
            Calendar.dsAttributes = ndTipoTurnos.Data
        End If
        Calendar.dsCalendar = ndCalendar.Data
        Calendar.Visible = True
    End Sub

    Private Sub frmCalendarioCentro_Navigating(ByVal sender As Object, ByVal e As NavigatingEventArgs) Handles MyBase.Navigating
        Dim Filter As Filter

        'Crea el Filter a aplicar en el recupera datos
        'El calendario lo crea para simplificar el proceso y por si es necesario añadirle mas filtro en algún momento
        Filter = Calendar.CreateMonthFilter(False)

        ' The month filter has to be on ndCalendar before the form loads its slave data, so only the month
        ' shown is fetched for the new centre.
        ndCalendar.Filter = Filter

    End Sub

    Private Sub frmCalendarioCentro_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating
        Dim ch As CalendarioCentro
        Dim dt As DataTable

        Try
            ch = New CalendarioCentro
            dt = Calendar.ModifiedCalendar
            ' With no changed days, nothing is sent and the save goes on as a no-op.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                dt.TableName = "CalendarioCentro"
                ch.Update(dt)
            End If
        Catch ex As Exception
            ' Cancelling the update keeps the form from treating failed changes as saved.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Sub

    Private Sub frmCalendarioCentro_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordUpdated
        Dim f As Filter
        Dim ch As CalendarioCentro
        Dim dt As DataTable

        'Crea el Filter a aplicar en el recupera datos
        'El calendario lo crea para simplificar el proceso y por si es necesario añadirle mas filtro en algún momento
        f = Calendar.CreateMonthFilter(True)

        ch = New CalendarioCentro
        ' After a save, the month is read back from the store, so the calendar shows the stored
        ' rows rather than the edited copy.
        dt = ch.Filter(f)

        ndCalendar.Data = dt
        Calendar.RefreshCalendar(ndCalendar.Data, True)
    End Sub


    Private Sub frmCalendarioCentro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadFormActions()
    End Sub

    Private Sub CargarCalendario(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Cancel.Click, Requery.Click
        Calendar.dsAttributes = ndTipoTurnos.Data
        Calendar.RefreshCalendar(ndCalendar.Data, True)
    End Sub

    ''' <summary>
    ''' Month changes inside the calendar do not pass through the form's Navigating, so this handler
    ''' queries the month itself and replaces ndCalendar.Data.
    ''' </summary>
    Private Sub Calendar_CalendarNavigated(ByVal sender As Object, ByVal e As EventArgs) Handles Calendar.CalendarNavigated
        Dim f As Filter
        Dim ch As CalendarioCentro
        Dim dt As DataTable

        'Crea el Filter a aplicar en el recupera datos
        'El calendario lo crea para simplificar el proceso y por si es necesario añadirle mas filtro en algún momento
        f = Calendar.CreateMonthFilter(True)

        ch = New CalendarioCentro
        dt = ch.Filter(f)

        ndCalendar.Data = dt
        Calendar.RefreshCalendar(ndCalendar.Data, False)

    End Sub

    Private Sub Calendar_CalendarChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Calendar.CalendarChanged
        ' Any edit in the calendar marks the form as modified, which lets the form save it through
        ' RecordUpdating.
        Me.RecordsState = Engine.UI.RecordsState.Modified
    End Sub

End Class
