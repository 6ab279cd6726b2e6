Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Calidad
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business

''' <summary>
''' Maintenance form for a PAc; the layout and the grids bound by IDPac are set up in the designer
''' part of this class.
''' </summary>
Public Class MntoPac

#Region "Load Structure"

    '''<summary>
    ''' Carga en la lista de valores los tipos de aceptado en el grid.
    ''' Toma los valores del enumerado "enumPacAceptacion"
    ''' </summary>
    Private Sub LoadEnums()

        ' Enumerado que determina el estado del elemento.
        EnumData.PopulateValueList("enumPacAceptacion", GridPacAceptacion.Columns("Aceptado"))


    End Sub


    ''' <summary>
    ''' Al cargar el formulario añadimos sus acciones personalizadas a la barra de herramientas.
    ''' </summary>
    Private Sub LoadToolbarActions()

        Me.FormActions.Add("Volcar Elementos de Planificación", New ActionProcedure(AddressOf AccionVolcarElementos))
        Me.FormActions.Add("Volcar Elementos de Planificación a Project", New ActionProcedure(AddressOf CargarMsProject))
    End Sub

#End Region

#Region "Acciones Barra de Herramientas"

    ''' <summary>
    ''' Creamos el proyecto en Microsoft Project.
    ''' Si ya hay cargados elementos los volcamos sobre Msproject. Se copiarán
    ''' Tarea=Elemento.
    ''' Comienzo=Plan de PAc:Prev.Inicio.
    ''' Fin=Plan de Pac:Prev.Fin.
    ''' </summary>
    Private Sub CargarMsProject()

        ' Late-bound objects, so Microsoft Project need not be referenced at build time, but every
        ' member call is resolved only at run time.
        Dim ProyectMp As Object
        Dim Tarea As Object
        Try
            'Creamos la aplicación de proyecto
            ProyectMp = CreateObject("MSProject.Application")
        Catch ex As Exception
            ' CreateObject throws when Project is not registered on this machine, so nothing else
            ' is tried.
            ExpertisApp.GenerateMessage("No tiene instalado Microsoft Project.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        ' An unloaded grid and an empty one both end here with the same warning.
        If Not IsNothing(GridPacElementoLinea.DataSource) AndAlso GridPacElementoLinea.DataSource.Rows.Count > 0 Then

            If ExpertisApp.GenerateMessage("No se agregarán aquellos elementos que no tengan datos en Fecha Prevista. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

                'Colocamos el mouse en estado de espera
                Me.Cursor = Cursors.WaitCursor

                'Creamos el projecto.
                Dim Proyecto As Object = ProyectMp.Projects.Add

                Dim Texto As String
                'Añadimos tareas 
                Dim DtPrev As Date
                ' Rows without FechaPrev are skipped, as the confirmation message tells the user.
                For Each dr As DataRow In GridPacElementoLinea.DataSource.Rows

                    'Sólo se añaden los elementos con fecha prevista.
                    If Length(dr("FechaPrev")) > 0 Then

                        Tarea = Proyecto.Tasks.Add(CInt(dr("IDPacElementoLinea")))
                        'Al nombre de la tarea añadimos el responsable.
                        If Length(dr("DescResponsable")) > 0 Then
                            Texto = "  Responsable:" & dr("DescResponsable")
                        Else
                            Texto = ""
                        End If
                        ' The responsible person is appended to the task name, so a row with
                        ' DescResponsable gives a name ending in "  Responsable:" and that
                        ' description.
                        Tarea.Name = dr("DescElemento") & Texto
                        'Al no tener la fecha real determinada usamos la fecha prevista+1.
                        If Length(dr("FechaReal")) > 0 Then
                            DtPrev = CDate(dr("FechaReal"))
                        Else
                            ' With no FechaReal the finish is one day after FechaPrev, so a task
                            ' planned for day 10 finishes on day 11.
                            DtPrev = DateAdd(DateInterval.Day, 1, CDate(dr("FechaPrev")))
                        End If
                        'Asignamos fechas.
                        If Length(dr("FechaPrev")) > 0 AndAlso IsDate(dr("FechaPrev")) Then
                            Tarea.Start = CDate(dr("FechaPrev"))
                        End If
                        If Length(DtPrev) > 0 AndAlso IsDate(DtPrev) Then
                            Tarea.Finish = DtPrev
                        End If
                        ' Releases the reference to the COM task before the next row.
                        Tarea = Nothing
                    End If
                Next

                'Lo guardamos en el directorio de la aplicación.
                Dim path As String = ExpertisApp.Path & "\Pac" & CntPac.Text
                ' The file is named after the counter text, so PAc 15 is saved as "Pac15" in the
                ' application path.
                Proyecto.SaveAs(path)

                ExpertisApp.GenerateMessage("Enviado a Project correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("No hay elementos en este PAC.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        'Colocamos el mouse en estado por defecto.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Con el botón creamos los elementos por defecto.
    ''' De la plantilla asociada.
    ''' </summary>
    Private Sub AccionVolcarElementos()

        Dim dtElementos As DataTable = GridPacElementoLinea.DataSource

        ' Elements are loaded only into an empty PAc, so the template is never added twice.
        If dtElementos Is Nothing OrElse dtElementos.Rows.Count = 0 Then

            Dim myInfPac As New PacElementoLinea.infoElementosDatos
            myInfPac.DtGrid = GridPacElementoLinea.DataSource
            myInfPac.IDPac = CntPac.Text
            Dim dtRes As DataTable = ExpertisApp.ExecuteTask(Of PacElementoLinea.infoElementosDatos, DataTable)(AddressOf PacElementoLinea.VolcarElementos, myInfPac)
            ' An empty or missing result leaves the grid as it was.
            If dtRes IsNot Nothing AndAlso dtRes.Rows.Count > 0 Then
                GridPacElementoLinea.DataSource = dtRes
            End If
        Else
            ExpertisApp.GenerateMessage("Ya existen elementos volcados en el PAC.")
        End If

    End Sub

#End Region

#Region "Valores por Defecto"

    Private Sub LoadDefaultValues()

        With GridPacAceptacion
            ' These defaults apply to new acceptance rows only; Aceptado 1 must be a value of the
            ' enumPacAceptacion list loaded in LoadEnums.
            .Columns("Ciclo").DefaultValue = 0
            .Columns("DefectivoInterno").DefaultValue = 0
            .Columns("Cota").DefaultValue = 0
            .Columns("TCambio").DefaultValue = 0
            .Columns("Aceptado").DefaultValue = 1
        End With

    End Sub

#End Region

#Region "Eventos"

    Private Sub MntoPac_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        LoadEnums()

        LoadToolbarActions()

    End Sub

    ''' <summary>
    ''' Al añadir nuevo registro, inicializamos unos determinados campos
    ''' </summary>
    Private Sub MntoPac_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding

        Me.NtbQAnualPrev.Text = 0
        Me.ClbFechaInicio.Value = Date.Today

    End Sub

    Private Sub MntoPac_Navigated(ByVal sender As Object, ByVal e As Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated

        ' Grid defaults are set only while a new record is being entered.
        If Me.RecordsState = Expertis.Engine.UI.RecordsState.NewRecord Then
            LoadDefaultValues()
        End If

    End Sub

    ''' <summary>
    ''' Evento para que abra un formulario con el contenido de la casilla que
    ''' contenga un texto mucho mas grande de lo que se ve.
    ''' </summary>
    Private Sub GridPacElementoLinea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridPacElementoLinea.Click

        With GridPacElementoLinea


            ' Only clicks on data cells or the new-row cell open a dialog; header and other clicks
            ' are ignored.
            Select Case .HitTest
                Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.NewRowCell
                    Dim colGrid As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint

                    If Not IsNothing(colGrid) Then

                        Select Case colGrid.Key
                            Case "BotonTexto", "BotonDesc"
                                Dim frmTexto As New FormularioTexto
                                frmTexto.SoloLectura = False
                                ' Concatenating String.Empty turns a DBNull cell into an empty
                                ' string.
                                frmTexto.Texto = .GetValue(IIf(colGrid.Key = "BotonTexto", "Texto", "Observaciones")) & String.Empty
                                If frmTexto.ShowDialog = Windows.Forms.DialogResult.OK Then
                                    .SetValue(IIf(colGrid.Key = "BotonTexto", "Texto", "Observaciones"), frmTexto.Texto & String.Empty)
                                End If
                                ' ShowDialog does not dispose the form, so it is released here.
                                frmTexto.Dispose()

                            Case "BotonAcciones"
                                AbrirFrmPacAcciones()
                        End Select

                    End If
            End Select

        End With
    End Sub

    ''' <summary>
    ''' Abre el formulario de acciones del elemento seleccionado.
    ''' </summary>
    Private Sub AbrirFrmPacAcciones()

        ' A row that has no IDPacElementoLinea yet opens no actions form.
        If Length(GridPacElementoLinea.GetValue("IDPacElementoLinea")) > 0 Then

            Dim myFormPac As New frmPacAcciones
            myFormPac.AbrirFrmVariables(GridPacElementoLinea.GetValue("IDPacElementoLinea"))
        End If
    End Sub

    Private Sub GridPacEquipo_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridPacEquipo.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDUsuario"
                e.Filter.Add(New IsNullFilterItem("IDUsuario", False))
        End Select
    End Sub

#End Region

End Class
