' Handles the actions of the budget maintenance screen for works and keeps its works data in step,
' with string comparisons in this file case-insensitive under Option Compare Text. Values come
' from CurrentRow, the grids and dialogs, go to business routines through ExpertisApp.ExecuteTask,
' and then RefreshPresup or Requery reloads the screen. BC3 import runs in order: PrepararFichero
' joins the file's lines into records, they are packed into a DataLecturaFichero, and a progress
' form runs LeerFicheroBC3 on them. GetTrabajos sets the shared dtTrabajos and drTrabajos from
' ndTrabajos, which the works-tab actions then read.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Engine.AppValues

Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Business.BC3
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Obra


Imports Cyrinex.Expertis.Business.Obra.ObraCabecera
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Financiero

Partial Public Class MntoObraPresup
    Inherits SimpleMnto

#Region " Datos Relacionados con el Tab de Trabajos "

#End Region

#Region " Eventos acciones "

    ''' <summary>
    ''' Runs only when client and work type are filled and the works node has at least one row. The
    ''' Cancel flag from RevisionDatosPresupuesto stops everything before any dialog opens, and its
    ''' StConver is used twice further down.
    ''' </summary>
    Protected Overridable Sub AccionAddPresupuestoEnObra()
        If Length(AdvIDCliente.Text) > 0 AndAlso Length(AdvIDTipoObra.Text) > 0 AndAlso ndTrabajos IsNot Nothing AndAlso ndTrabajos.Data.Rows.Count > 0 Then
            Dim cancel As ResultadoRevisionPresupuesto = RevisionDatosPresupuesto()

            If Not cancel.Cancel Then
                Dim frm As New frmAddPresupObra()
                frm.IDCliente = AdvIDCliente.Text
                frm.IDTipoObra = AdvIDTipoObra.Text

                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If ExpertisApp.GenerateMessage("Se agregará el Presupuesto '| / |' al Proyecto '|'. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, CurrentRow("NumPresup"), CurrentRow("RevPresup"), frm.AdvIDObra.Text) = Windows.Forms.DialogResult.Yes Then
                        Me.Cursor = Cursors.WaitCursor

                        ' The package holds the current budget ID, the project picked in the
                        ' dialog, the dialog's class and the review's StConver. StDatos must be
                        ' filled on the next line before AddPresupEnObra receives the package.
                        Dim datosGenerarObra As New DatosGenerarObraDesdePresupuesto(CInt(CurrentRow("IDPresup")), CInt(frm.AdvIDObra.Value), frm.mIDClase, cancel.StConver)

                        datosGenerarObra.StDatos = ExpertisApp.ExecuteTask(Of ObraPresupCabecera.datosConceptosNoExistentes, ObraPresupCabecera.datosConceptosNoExistentes)(AddressOf ObraPresupCabecera.TratarConceptosNoExistentes, cancel.StConver)

                        ExpertisApp.ExecuteTask(Of DatosGenerarObraDesdePresupuesto)(AddressOf AddPresupEnObra, datosGenerarObra)

                        Me.Cursor = Cursors.Default

                        ' Passes -1 rather than the current budget ID, unlike the recalculation
                        ' and BC3 paths.
                        RefreshPresup(-1)

                        ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Else
                        ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs a current budget ID. The recalculation task gets that integer ID, and the same ID is
    ''' reloaded before the cursor is reset.
    ''' </summary>
    Protected Overridable Sub AccionRecalcularPresupuesto()
        If Length(CurrentRow("IDPresup")) > 0 Then
            If ExpertisApp.GenerateMessage("Se va a proceder al recálculo del Presupuesto '| / |'. Este proceso puede tardar varios minutos. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, CurrentRow("NumPresup"), CurrentRow("RevPresup")) = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ExpertisApp.ExecuteTask(Of Integer)(AddressOf ObraPresupCabecera.RecalcularPresupuesto, CInt(CurrentRow("IDPresup")))

                RefreshPresup(CInt(CurrentRow("IDPresup")))

                Me.Cursor = Cursors.Default

                ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>Importar a un Presupuesto un Fichero de Tipo BC3 con datos de trabajos, materiales, mano de obra y descompuestos, maquinaria, etc.</summary>
    Protected Overridable Sub AccionImportarBC3()
        Dim frmBC3 As New frmBC3

        If frmBC3.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor

            ' The whole file is split into records in memory before the progress form opens.
            Dim StFich As String() = PrepararFichero(frmBC3.txtRuta.Text)

            ' The package carries the records, the current budget ID and the states of the option
            ' checkboxes.
            Dim DtFichero As New Local_C.DataLecturaFichero(StFich, CInt(CurrentRow("IdPresup")), frmBC3.chkMateriales.Checked, frmBC3.chkMateriales.Checked, frmBC3.chkMod.Checked, frmBC3.chkCentros.Checked, frmBC3.chkMediciones.Checked)
            Dim strDescripcion As String = "La Importación del Fichero BC3 se está realizando, el proceso tardará unos minutos."
            Dim strNombre As String = "Importando Fichero BC3"

            ' LeerFicheroBC3 is wrapped in a LecturaFichero delegate, and Start receives that
            ' delegate with DtFichero as its only argument.
            Dim procesoLectura As New LecturaFichero(AddressOf LeerFicheroBC3)

            Dim frm As New CommonClasses.FrmProgresoProceso

            frm.Start(procesoLectura, New Object() {DtFichero}, strDescripcion, strNombre)

            ' Reloads the budget and calls ActiveExecuteActions once the progress form's Start
            ' call has returned.
            RefreshPresup(CInt(CurrentRow("IDPresup")))

            ExpertisApp.GenerateMessage("Importación finalizada.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ActiveExecuteActions()

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Reads the text file through the Scripting.FileSystemObject COM object in read mode (1).
    ''' Physical lines build up, joined by vbCr, until the text ends in "|", and only then become
    ''' one array element. For example, lines "abc" and "def|" give the single record "abc" &amp;
    ''' vbCr &amp; "def|". A file with no lines returns an empty array.
    ''' </summary>
    Public Function PrepararFichero(ByVal Ruta As String) As String()
        Dim StFichero() As String = {}

        Dim ObjFSO As Object = CreateObject("Scripting.FileSystemObject")
        Dim ObjFichero As Object = ObjFSO.OpenTextFile(Ruta, 1)
        Dim StCadena As String = String.Empty

        ' Mientras no llegue al final del fichero
        Do Until ObjFichero.AtEndOfStreaM()
            ' While the buffer is empty, an empty line leaves it empty, so blank lines between
            ' records add nothing.
            If Len(StCadena) = 0 Then 'Si la cadena está vacía se añade lo leido
                StCadena = StCadena & ObjFichero.Readline()
            Else ' En caso de no estar vacía tenemos un caracter retorno de carro
                StCadena = StCadena & vbCr & ObjFichero.Readline()
            End If

            'Comprobar si la cadena finaliza por | y no hay retorno de carro
            If Len(StCadena) > 0 AndAlso Mid$(StCadena, Len(StCadena)) = "|" Then
                ' The array grows by one per record. UBound of the initial empty array is -1, so
                ' the first record lands at index 0.
                ReDim Preserve StFichero(UBound(StFichero) + 1)
                StFichero(UBound(StFichero)) = StCadena
                StCadena = String.Empty
            End If
        Loop

        ObjFichero.Close()

        Return StFichero
    End Function

    ''' <summary>
    ''' This is the delegate target run by the progress form. It hands the package to
    ''' Local_C.LecturaFichero as a task.
    ''' </summary>
    Protected Overridable Sub LeerFicheroBC3(ByVal dataFichero As Local_C.DataLecturaFichero)
        ExpertisApp.ExecuteTask(Of Business.BC3.Local_C.DataLecturaFichero)(AddressOf Local_C.LecturaFichero, dataFichero)
    End Sub

    Protected Overridable Sub AccionAbrirObra()
        ' Opens the "MGEO" form filtered by the current row's IDObra, passing this form as the
        ' last argument.
        ExpertisApp.OpenForm("MGEO", New NumberFilterItem("IDObra", CurrentRow("IDObra")), Nothing, Me)
    End Sub

    ''' <summary>Funcionalidad que permite exportar los datos del Presupuesto a Microsoft Project </summary>
    Protected Overridable Sub CargarMsProject()
        Dim MSProject As Object

        ' Project is late-bound through COM. If the object can't be created, the user is told and
        ' the method exits before the cursor changes.
        Try
            MSProject = CreateObject("MSProject.Application")
        Catch ex As Exception
            ExpertisApp.GenerateMessage("No tiene instalado Microsoft Project.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        If IsNothing(ndTrabajos.Data) = False AndAlso ndTrabajos.Data.Rows.Count > 0 Then
            If ExpertisApp.GenerateMessage("No se agregarán aquellas trabajos que no tengan datos en Fecha Inicio y Fecha Fin. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                Dim MProject As Object = MSProject.Projects.Add

                ' Rows missing either date, or holding Date.MinValue, are skipped, as the prompt
                ' warned. Each kept row adds a task using its Secuencia.
                For Each dr As DataRow In ndTrabajos.Data.Rows
                    If Length(dr("FechaInicio")) > 0 AndAlso Length(dr("FechaFin")) > 0 AndAlso dr("FechaInicio") <> Date.MinValue AndAlso dr("FechaFin") <> Date.MinValue Then
                        Dim task As Object = MProject.Tasks.Add(CInt(dr("Secuencia")))
                        task.Name = dr("DescTrabajo")

                        If Length(dr("FechaInicio")) > 0 AndAlso IsDate(dr("FechaInicio")) Then
                            task.Start = CDate(dr("FechaInicio"))
                        End If
                        If Length(dr("FechaFin")) > 0 AndAlso IsDate(dr("FechaFin")) Then
                            task.Finish = CDate(dr("FechaFin"))
                        End If
                        ' Null amounts become 0 through Nz before the Double conversion into the
                        ' three cost fields.
                        task.Cost = CDbl(Nz(dr("ImpPresupTrabajoA"), 0))
                        task.Cost1 = CDbl(Nz(dr("ImpPresupMatA"), 0))
                        task.Cost2 = CDbl(Nz(dr("ImpPresupModA"), 0))

                        task = Nothing
                    End If
                Next

                ' Saves next to the application path. For example, budget number 12, revision 3
                ' gives ...\Presupuesto12_3.
                Dim StRuta As String = ExpertisApp.Path & "\Presupuesto" & txtNumPresup.Text & "_" & txtRevPresup.Text

                MProject.SaveAs(StRuta)

                ExpertisApp.GenerateMessage("Enviado a Project correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("No hay trabajos en este Presupuesto.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' Reached on every branch after Project is created, so the wait cursor set above is always
        ' cleared.
        Me.Cursor = Cursors.Default
    End Sub

    Protected Overridable Sub AccionAbrirDireccionesEnvio()
        ' The search object is created lazily and re-pointed at client addresses on each open. Its
        ' filter and selection events are handled below.
        If AdvDireccionEnvio Is Nothing Then AdvDireccionEnvio = New AdvancedSearch
        AdvDireccionEnvio.EntityName = "ClienteDireccion"
        AdvDireccionEnvio.ViewName = "tbClienteDireccion"
        AdvDireccionEnvio.Open()
    End Sub

    Protected Overridable Sub BusquedaDireccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvDireccionEnvio.SetPredefinedFilter
        ' Lists only the current client's addresses marked Envio. With no client, NoRowsFilterItem
        ' leaves the list empty.
        If Length(CurrentRow("IDCliente")) > 0 Then
            e.Filter.Add("IDCliente", FilterOperator.Equal, CurrentRow("IDCliente"))
            e.Filter.Add("Envio", FilterOperator.Equal, True)
        Else
            e.Filter.Add(New NoRowsFilterItem())
        End If
    End Sub

    Protected Overridable Sub BusquedaDireccion_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvDireccionEnvio.SelectionChanged
        ' Only the first selected row is used. Appending String.Empty turns a null column into an
        ' empty string for the text boxes.
        CurrentRow("IDDireccion") = e.Selected.Rows(0)("IDDireccion")
        txtDireccion.Text = e.Selected.Rows(0)("Direccion") & String.Empty
        txtCodPostal.Text = e.Selected.Rows(0)("CodPostal") & String.Empty
        txtPoblacion.Text = e.Selected.Rows(0)("Poblacion") & String.Empty
        txtProvincia.Text = e.Selected.Rows(0)("Provincia") & String.Empty
    End Sub

    ''' <summary>Permite abrir la pantalla que gestiona el desglose de los precios de los trabajos de los presupuestos </summary>
    Protected Overridable Sub AccionDesgloseTrabajo()
        Dim frmDesgloseImtes As New frmDesgloseImportesTrabajo
        Dim decImpTotal As Double
        Dim decImpVentas As Double

        ' Grouped work lines use the quantity-based work and sale totals, and other lines use the
        ' accumulated amounts. Either way, a null value counts as 0.
        If GridTrabajos.Value("TipoLinea") = enumTipoLineaTrabajo.TrabPresupuestoConjunto Then
            decImpTotal = CDbl(Nz(GridTrabajos.Value("ImpPresupQTrabajoA"), 0))
            decImpVentas = CDbl(Nz(GridTrabajos.Value("ImpPresupQTrabajoVentaA"), 0))
        Else
            decImpTotal = Nz(GridTrabajos.Value("ImpAcumulado"), 0)
            decImpVentas = Nz(GridTrabajos.Value("ImpAcumuladoVenta"), 0)
        End If

        frmDesgloseImtes.AbrirDesgloseTrabajo(GridTrabajos.Value("IDTrabajoPresup"), decImpTotal, decImpVentas)
    End Sub

    Protected Overridable Sub AccionVerFicha()
        With GridTrabajos
            ' Looks up the full works row for the grid's selected IDTrabajoPresup, loads it into
            ' the detail controls and switches to the record view.
            Me.drTrabajos = Me.GetdrTrabajos(.GetValue("IDTrabajoPresup"))
            Me.GetDatosTrabajo(drTrabajos)
            Me.rbtVerFicha.Checked = True
        End With
    End Sub

    Protected Overridable Sub AccionNuevoTrabajo()
        ' Uses the selected line's work ID and its type, subtype and sub-subtype. Null types
        ' become empty strings.
        Me.NuevoTrabajo(Me.GridTrabajos.Value("IDTrabajoPresup"), Me.GridTrabajos.Value("IDTipoTrabajo") & String.Empty, Me.GridTrabajos.Value("IDSubTipoTrabajo") & String.Empty, Me.GridTrabajos.Value("SubSubTipoTrabajo") & String.Empty, False)
    End Sub

    Protected Overridable Sub AccionAbrirMaterial()
        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", GridMateriales.Value("IDMaterial")), Nothing, Nothing)
    End Sub

    ''' <summary>Permite importar todas las líneas de materiales del artículo que se indique en el Presupuesto</summary>
    Protected Overridable Sub AccionImportarEstructura()
        With GridMateriales
            ' Applies only to top-level material lines (no IDLineaMaterialPadre) that have a
            ' material.
            If Length(.Value("IDLineaMaterialPadre")) = 0 AndAlso Length(.Value("IDMaterial")) > 0 Then
                Dim frmEstruc As New frmImpEstructura
                frmEstruc.IDCliente = AdvIDCliente.Text & String.Empty

                frmEstruc.IDPresup = .Value("IDPresup")
                frmEstruc.IDTrabajo = .Value("IDTrabajoPresup")
                frmEstruc.IDArticulo = .Value("IDMaterial")
                frmEstruc.DescArticulo = .Value("DescMaterial")
                frmEstruc.IDLineaMaterial = .Value("IDlineaMaterial")
                frmEstruc.QPresupTrabajo = .Value("QPresupTrabajo")
                frmEstruc.QUnidad = .Value("QUnidad")
                frmEstruc.ShowDialog()

                ' Reloads the screen after the dialog closes, whatever the dialog result was.
                Me.Requery.InvokeOnClick()
            End If
        End With
    End Sub
#End Region

#Region " Funciones y Métodos Privados "

    ''' <summary>
    ''' Recupera el datatable y datarow necesarios en las variables se ámbito interno del formulario
    ''' </summary>
    Protected Overridable Sub GetTrabajos()
        ' Apuntamos los datos recuperados en la variable de ámbito interno
        Me.dtTrabajos = Me.ndTrabajos.Data

        ' Comprobamos si el datatable esta sin datos, si es así deshabilitamos el panel de los datos
        If ndTrabajos.Data Is Nothing OrElse ndTrabajos.Data.Rows.Count = 0 Then
            ' With no works, the record panel is disabled and the current work cleared, so no
            ' stale row stays bound.
            Me.pnlFicha.Enabled = False
            Me.drTrabajos = Nothing
        Else
            Me.pnlFicha.Enabled = True
            ' The current work is the row with the lowest Secuencia, not the first row in table
            ' order. For example, rows with Secuencia 20 and 10 give the row with 10.
            Dim dvTrabajosVistaOrdenada As New DataView(ndTrabajos.Data)
            dvTrabajosVistaOrdenada.Sort = "Secuencia"
            Me.drTrabajos = dvTrabajosVistaOrdenada(0).Row
        End If

        ' Runs in both branches, so the detail bindings always match drTrabajos, including when it
        ' is Nothing.
        Me.BindingDetalleTrabajo()
    End Sub

#End Region

End Class
