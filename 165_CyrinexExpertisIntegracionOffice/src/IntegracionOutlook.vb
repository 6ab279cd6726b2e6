' Keeps the user's Outlook calendar and contacts in step with activities, tasks and contact people
' stored in the business database, and opens new mail drafts. Sincronizar is the entry point. It
' first walks calendar items starting today that carry an IDAppointment property, reconciling each
' one with its database row in whichever direction was modified later, and records every ID it
' sees. It then passes those IDs to the routines that create appointments from database rows.
' Last, it pushes contact people into the Contacts folder. Option Compare Text makes plain string
' comparisons in this file ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper

Partial Public Class IntegracionOutlook

    Partial Private Class dataUpdateAppointment

        ''' <summary>
        ''' Replacement body written to oApp by UpdateAppointment.
        ''' </summary>
        Public Body As String
        ''' <summary>
        ''' Existing calendar item that UpdateAppointment overwrites and saves in place; it is never
        ''' created here.
        ''' </summary>
        Public oApp As Microsoft.Office.Interop.Outlook.AppointmentItem
        ''' <summary>
        ''' New start and end times; UpdateAppointment copies them straight onto oApp without
        ''' checking that start comes before end.
        ''' </summary>
        Public StartApp As Date
        Public EndApp As Date
        Public Sub New(ByVal oApp As Microsoft.Office.Interop.Outlook.AppointmentItem, ByVal FechaInicio As Date, ByVal FechaFin As Date, ByVal Body As String)
            Me.oApp = oApp
            Me.StartApp = FechaInicio
            Me.EndApp = FechaFin
            Me.Body = Body
        End Sub

    End Class

    ''' <summary>
    ''' Plain carrier of subject, body and a single attachment path, read only by NuevoCorreo.
    ''' </summary>
    Public Class dataCorreo
        Public Subject As String
        Public Body As String
        Public RutaAttachments As String
    End Class

    ''' <summary>
    ''' Each call starts its own Outlook Application object and saves one item in the default
    ''' calendar. IDAppointment is stored as a numeric user property, which is how Sincronizar later
    ''' recognises items this code created.
    ''' </summary>
    Private Shared Sub NewAppointment(ByVal data As dataAppointment)
        Dim oApp As Microsoft.Office.Interop.Outlook.AppointmentItem
        Dim ol As New Microsoft.Office.Interop.Outlook.Application
        oApp = ol.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olAppointmentItem)
        With oApp
            .Subject = data.Asunto
            .Start = data.FechaInicio
            ' End is the start plus Duracion hours, so a 09:00 start with Duracion 1.5 ends at
            ' 10:30.
            .End = data.FechaInicio.AddHours(data.Duracion)
            .Body = data.Body
            .ReminderSet = True
            .UserProperties.Add("IDAppointment", Microsoft.Office.Interop.Outlook.OlUserPropertyType.olNumber).Value = data.IDAppointment
            ' A Prioridad outside these three cases leaves Importance at Outlook's default.
            Select Case data.Prioridad
                Case enumotaPrioridad.otaAlta
                    .Importance = Microsoft.Office.Interop.Outlook.OlImportance.olImportanceHigh
                Case enumotaPrioridad.otaBaja
                    .Importance = Microsoft.Office.Interop.Outlook.OlImportance.olImportanceLow
                Case enumotaPrioridad.otaMedia
                    .Importance = Microsoft.Office.Interop.Outlook.OlImportance.olImportanceNormal
            End Select
            .Save()
        End With
    End Sub
    ''' <summary>
    ''' Overwrites start, end and body on an existing item with the database values, so Outlook
    ''' loses whatever it held before; it is used when the database row is the newer side.
    ''' </summary>
    Private Shared Sub UpdateAppointment(ByVal data As dataUpdateAppointment)
        With data.oApp
            .Start = data.StartApp
            .End = data.EndApp
            .Body = data.Body
            .Save()
        End With

    End Sub
    ''' <summary>
    ''' The order matters: the loop over existing items fills colID, and the later "new" step is
    ''' given that dictionary so it knows which IDs already have an appointment. Contacts are
    ''' handled last and do not depend on colID.
    ''' </summary>
    Public Shared Sub Sincronizar(ByVal data As dataSincronizacion)
        Dim colID As New Dictionary(Of Integer, Integer)
        Dim NSpace As Microsoft.Office.Interop.Outlook.NameSpace
        Dim oFolder As Microsoft.Office.Interop.Outlook.MAPIFolder
        Dim oItems As Microsoft.Office.Interop.Outlook.Items
        Dim oCalendarEvent As Microsoft.Office.Interop.Outlook.AppointmentItem
        Dim oOutlook As New Microsoft.Office.Interop.Outlook.ApplicationClass
        NSpace = oOutlook.GetNamespace("mapi")
        oFolder = NSpace.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderCalendar)
        oItems = oFolder.Items
        ' The date is concatenated as text, so the Restrict filter uses Date.Today formatted with
        ' the current culture, keeping only items that start today or later.
        Dim filterm As String = "[Start] >= '" & Date.Today & "'"
        oItems = oItems.Restrict(filterm)
        ' GetFirst and GetNext must run on the same restricted collection; reassigning oItems
        ' inside the loop would reset the walk.
        oCalendarEvent = oItems.GetFirst
        If Not oCalendarEvent Is Nothing Then
            Do Until oCalendarEvent Is Nothing
                ' Items without the IDAppointment user property were not created by this
                ' integration and are skipped, and they are not added to colID.
                If Not oCalendarEvent.UserProperties.Item("IDAppointment") Is Nothing Then
                    ' The ID serves as both key and value. Dictionary.Add throws if two calendar
                    ' items carry the same IDAppointment.
                    colID.Add(oCalendarEvent.UserProperties.Item("IDAppointment").Value, oCalendarEvent.UserProperties.Item("IDAppointment").Value)

                    Dim oData As New dataSincroAppointment(oCalendarEvent)

                    Select Case data.Origen

                        Case dataSincronizacion.enumOrigen.Actividad
                            oData.IDActividad = data.IDActividad
                            SincronizarActividad(oData)

                        Case dataSincronizacion.enumOrigen.ActividadesEmpresa
                            oData.IDEmpresa = data.IDEmpresa
                            SincronizarActividad(oData)

                        Case dataSincronizacion.enumOrigen.TareasObra
                            oData.IDObra = data.IDObra
                            SincronizarTarea(oData)

                        Case dataSincronizacion.enumOrigen.Todos
                            SincronizarActividad(oData)
                    End Select
                End If
                oCalendarEvent = oItems.GetNext
            Loop
        End If

        ' Ahora comprobamos las nuevas actividades

        Dim dataNuevas As New dataSincroAppointment(colID)

        Select Case data.Origen
            Case dataSincronizacion.enumOrigen.Actividad
                dataNuevas.IDActividad = data.IDActividad
                SincronizarNuevaActividad(dataNuevas)

            Case dataSincronizacion.enumOrigen.ActividadesEmpresa
                dataNuevas.IDEmpresa = data.IDEmpresa
                SincronizarNuevaActividad(dataNuevas)

            Case dataSincronizacion.enumOrigen.TareasObra
                dataNuevas.IDObra = data.IDObra
                SincronizarNuevaTarea(dataNuevas)

            Case dataSincronizacion.enumOrigen.Todos
                SincronizarNuevaActividad(dataNuevas)

        End Select

        ' Runs regardless of Origen; the SincroPersonasContacto setting decides whether it does
        ' anything.
        SincronizarNuevaPersonasContacto(data)

    End Sub

    ''' <summary>
    ''' Looks up the database row for one calendar item and copies data in whichever direction is
    ''' newer. The optional activity and company filters narrow the lookup, so an item whose ID
    ''' falls outside them finds no rows and is left unchanged.
    ''' </summary>
    Private Shared Sub SincronizarActividad(ByVal data As dataSincroAppointment)
        Dim dtDatos As DataTable

        Dim Filtro As New Filter
        If data.IDActividad.HasValue Then
            Filtro.Add(New NumberFilterItem("IDActividad", data.IDActividad))
        End If

        If Length(data.IDEmpresa) > 0 Then
            Filtro.Add(New StringFilterItem("IDEmpresa", data.IDEmpresa))
        End If
        ' The calendar item's IDAppointment is matched against IDActividad, the value
        ' NewAppointment stored when the item was created.
        Filtro.Add(New NumberFilterItem("IDActividad", data.App.UserProperties.Item("IDAppointment").Value))

        dtDatos = New DataEngine().Filter("tbEmpresaActividad", Filtro)
        If Not dtDatos Is Nothing AndAlso dtDatos.Rows.Count > 0 Then
            ' The table is renamed to the entity name because the same table is sent to
            ' DataEngine.Update with EntityName "EmpresaActividad".
            dtDatos.TableName = "EmpresaActividad"
            Dim Fecha1 As DateTime = data.App.LastModificationTime
            Dim Fecha0 As DateTime = data.App.CreationTime
            For Each oRow As DataRow In dtDatos.Select
                ' Outlook wins only when the item was edited after its creation and that edit is
                ' later than the row's audit date; a missing audit date counts as Date.MinValue.
                ' For example, an item created at 10:00 and modified at 11:00, against an audit
                ' date of 10:30, is written to the database.
                If Fecha1 <> Fecha0 AndAlso Fecha1 > Nz(oRow("FechaModificacionAudi"), Date.MinValue) Then
                    Dim DeEngine As New DataEngine
                    ' Fecha and Hora both receive the full Start value, and the audit date is set
                    ' to Outlook's modification time so that the next run sees the two sides as
                    ' equal.
                    dtDatos.Rows(0).Item("Fecha") = data.App.Start
                    dtDatos.Rows(0).Item("Hora") = data.App.Start
                    dtDatos.Rows(0).Item("Texto") = data.App.Body
                    dtDatos.Rows(0).Item("FechaModificacionAudi") = Fecha1
                    Dim DatosUpdate As New UpdateData
                    DatosUpdate.Data = dtDatos
                    DatosUpdate.EntityName = "EmpresaActividad"
                    DeEngine.Update(DatosUpdate, Nothing)
                ElseIf Fecha1 < Nz(oRow("FechaModificacionAudi"), Date.MinValue) Then
                    ' Actualizamos el outlook
                    Dim bData As New dataUpdateAppointment(data.App, CDate(Nz(oRow("Fecha"), Date.MinValue)), CDate(Nz(oRow("Hora"), Date.MinValue)), Nz(oRow("Duracion"), 0), (oRow("Texto") & String.Empty))
                    ' Reached when the database audit date is later than Outlook's last
                    ' modification. When the two are equal, neither side changes.
                    UpdateAppointment(bData)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Creates an appointment for each activity row the view returns for the current operator,
    ''' dated today or later. The optional activity and company filters are the same ones
    ''' SincronizarActividad uses.
    ''' </summary>
    Private Shared Sub SincronizarNuevaActividad(ByVal data As dataSincroAppointment)
        ' Comprobamos las actividades de hoy en adelante que no estén en el outlook
        Dim dtDatos As DataTable
        ' The operator ID comes from the ObtenerIDOperarioUsuario business task and limits the
        ' rows to that IDOperario.
        Dim IDOperario As String = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Cyrinex.Expertis.Business.General.Operario.ObtenerIDOperarioUsuario, Nothing)
        Dim Filtro As New Filter
        If data.IDActividad.HasValue Then
            Filtro.Add(New NumberFilterItem("IDActividad", data.IDActividad))
        End If

        If Length(data.IDEmpresa) > 0 Then
            Filtro.Add(New StringFilterItem("IDEmpresa", data.IDEmpresa))
        End If

        Filtro.Add(New StringFilterItem("IDOperario", IDOperario))
        Filtro.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, DateTime.Today))

        Dim IDsTratados As String = String.Empty
        ' Joins the IDs already seen in Outlook into one comma-separated string, so values 5 and
        ' 12 become "5,12". The string is then split back into an array for the list filter.
        For Each IDTratado As Integer In data.IDsTratados.Values
            If Length(IDsTratados) > 0 Then IDsTratados &= ","
            IDsTratados &= IDTratado
        Next

        ' When no calendar item carried an ID, no list filter is added at all.
        If Length(IDsTratados) > 0 Then
            Filtro.Add(New InListFilterItem("IDActividad", Split(IDsTratados, ",", -1, CompareMethod.Text), FilterType.Numeric, False))
        End If

        dtDatos = New DataEngine().Filter("vIntegracionOutlookActividades", Filtro)
        If Not dtDatos Is Nothing AndAlso dtDatos.Rows.Count > 0 Then

            Dim StrDescrip As String
            For Each dRow As DataRow In dtDatos.Rows
                StrDescrip = dRow("DescTipoActividad") & " - " & dRow("DescEmpresa")
                ' The subject is "DescTipoActividad - DescEmpresa". Null Fecha or Hora become
                ' Date.MinValue, and a null Duracion becomes 0.
                Dim oApp As New dataAppointment(CInt(dRow("IDActividad")), StrDescrip, CDate(Nz(dRow("Fecha"), Date.MinValue)), CDate(Nz(dRow("Hora"), Date.MinValue)), CDbl(Nz(dRow("Duracion"), 0)), CStr(dRow("Texto") & String.Empty))
                NewAppointment(oApp)
            Next

        End If

    End Sub
    ''' <summary>
    ''' Works like SincronizarActividad but for tasks, except that an item whose task row is no
    ''' longer found is deleted from Outlook.
    ''' </summary>
    Private Shared Sub SincronizarTarea(ByVal data As dataSincroAppointment)
        ' Comprobamos si ha habido modificaciones
        Dim dtDatos As DataTable
        Dim Filtro As New Filter

        If data.IDObra.HasValue Then
            Filtro.Add(New NumberFilterItem("IDObra", data.IDObra))
        End If

        ' IDAppointment is matched against IDTarea here, so the same property holds task IDs for
        ' items created by SincronizarNuevaTarea.
        Filtro.Add(New NumberFilterItem("IDTarea", data.App.UserProperties.Item("IDAppointment").Value))

        dtDatos = New DataEngine().Filter("tbObraTarea", Filtro)
        If Not dtDatos Is Nothing AndAlso dtDatos.Rows.Count > 0 Then
            dtDatos.TableName = "ObraTarea"
            Dim Fecha1 As DateTime = data.App.LastModificationTime
            Dim Fecha0 As DateTime = data.App.CreationTime
            For Each oRow As DataRow In dtDatos.Select
                ' Same newer-side rule as for activities: the Outlook start and end go to
                ' FechaInicioPrev and FechaFinPrev.
                If Fecha1 <> Fecha0 AndAlso Fecha1 > Nz(oRow("FechaModificacionAudi"), Date.MinValue) Then
                    dtDatos.Rows(0).Item("FechaInicioPrev") = data.App.Start
                    dtDatos.Rows(0).Item("FechaFinPrev") = data.App.End
                    dtDatos.Rows(0).Item("Texto") = data.App.Body
                    Dim DatosUpdate As New UpdateData
                    DatosUpdate.Data = dtDatos
                    DatosUpdate.EntityName = "ObraTarea"
                    Call New DataEngine().Update(DatosUpdate, Nothing)
                ElseIf Fecha1 < Nz(oRow("FechaModificacionAudi"), Date.MinValue) Then
                    ' Database planned start and end dates go back onto the item; null dates
                    ' become Date.MinValue.
                    Dim bData As New dataUpdateAppointment(data.App, CDate(Nz(oRow("FechaInicioPrev"), Date.MinValue)), CDate(Nz(oRow("FechaFinPrev"), Date.MinValue)), (oRow("Texto") & String.Empty))
                    UpdateAppointment(bData)
                End If
            Next
        Else
            ' No row matched the task ID, along with the optional IDObra filter, so the calendar
            ' item is removed.
            data.App.Delete()
        End If
    End Sub

    ''' <summary>
    ''' Creates appointments for the current operator's tasks whose planned start is today or later,
    ''' restricted by IDObra when one is given. The list of IDs already seen in Outlook is built
    ''' exactly as in SincronizarNuevaActividad.
    ''' </summary>
    Private Shared Sub SincronizarNuevaTarea(ByVal data As dataSincroAppointment)
        Dim dtDatos As DataTable
        Dim IDOperario As String = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Cyrinex.Expertis.Business.General.Operario.ObtenerIDOperarioUsuario, Nothing)

        Dim Filtro As New Filter
        If data.IDObra.HasValue Then
            Filtro.Add(New NumberFilterItem("IDObra", data.IDObra))
        End If

        Filtro.Add(New StringFilterItem("IDOperario", IDOperario))
        Filtro.Add(New DateFilterItem("FechaInicioPrev", FilterOperator.GreaterThanOrEqual, DateTime.Today))

        Dim IDsTratados As String = String.Empty
        For Each IDTratado As Integer In data.IDsTratados.Values
            If Length(IDsTratados) > 0 Then IDsTratados &= ","
            IDsTratados &= IDTratado
        Next

        If Length(IDsTratados) > 0 Then
            Filtro.Add(New InListFilterItem("IDTarea", Split(IDsTratados, ",", -1, CompareMethod.Text), FilterType.Numeric, False))
        End If

        dtDatos = New DataEngine().Filter("vIntegracionOutlookTareas", Filtro)
        If Not dtDatos Is Nothing AndAlso dtDatos.Rows.Count > 0 Then

            Dim StrDescrip As String
            For Each dRow As DataRow In dtDatos.Rows
                StrDescrip = dRow("DescTipoTarea") & " - " & dRow("DescObra")
                ' This constructor takes the planned end date and the row's Prioridad cast to
                ' enumotaPrioridad, which NewAppointment maps to an Outlook importance.
                Dim oApp As New dataAppointment(CInt(dRow("IDTarea")), StrDescrip, CDate(Nz(dRow("FechaInicioPrev"), Date.MinValue)), CDate(Nz(dRow("FechaFinPrev"), Date.MinValue)), CStr(dRow("Texto") & String.Empty), CType(dRow("Prioridad"), enumotaPrioridad))
                NewAppointment(oApp)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Pushes contact people from the view into the Contacts folder. Any SincroPersonasContacto
    ''' value other than Ninguna runs the same path.
    ''' </summary>
    Private Shared Sub SincronizarNuevaPersonasContacto(ByVal data As dataSincronizacion)
        If data.SincroPersonasContacto <> dataSincronizacion.enumTipoSincroPersonasContacto.Ninguna Then
            Dim dtDatos As DataTable
            Dim Filtro As New Filter

            If Length(data.IDEmpresa) > 0 Then
                Filtro.Add(New StringFilterItem("IDEmpresa", data.IDEmpresa))
            End If

            ' Without an IDEmpresa, the view is read unfiltered.
            dtDatos = New DataEngine().Filter("vIntegracionOutlookPersonasContacto", Filtro)
            If Not dtDatos Is Nothing AndAlso dtDatos.Rows.Count > 0 Then

                ' oOutlook is used only to create new contacts; the namespace comes from a
                ' separate ApplicationClass instance.
                Dim oOutlook As New Microsoft.Office.Interop.Outlook.Application
                Dim NSpace As Microsoft.Office.Interop.Outlook.NameSpace

                NSpace = (New Microsoft.Office.Interop.Outlook.ApplicationClass).GetNamespace("mapi")
                Dim oFolder As Microsoft.Office.Interop.Outlook.MAPIFolder
                Dim oItems As Microsoft.Office.Interop.Outlook.Items
                oFolder = NSpace.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderContacts)
                oItems = oFolder.Items()
                Dim strApellidos As String
                For Each oRow As DataRow In dtDatos.Select
                    ' Rows with no first name and no surname at all are skipped.
                    If Length(oRow("Nombre")) > 0 Or Length(oRow("Apellido1")) > 0 Or Length(oRow("Apellido2")) > 0 Then
                        ' The surname is built as "Apellido1 Apellido2", with the space added only
                        ' when both are present: "X" and "Y" give "X Y", and only "Y" gives "Y".
                        strApellidos = oRow("Apellido1") & String.Empty
                        If Length(oRow("Apellido2")) > 0 Then
                            If Length(strApellidos) > 0 Then strApellidos &= " "
                            strApellidos &= oRow("Apellido2") & String.Empty
                        End If

                        Dim oContacto As Microsoft.Office.Interop.Outlook.ContactItem = Nothing
                        ' Miramos si ha cambiado con la fecha de modificación
                        If Length(oRow("Nombre")) > 0 And Length(strApellidos) > 0 And Length(oRow("DescEmpresa")) > 0 Then
                            oContacto = oItems.Find(String.Format("[FirstName]='{0}' and [LastName]='{1}' and [CompanyName]='{2}'", oRow("Nombre"), strApellidos & String.Empty, oRow("DescEmpresa")))
                        ElseIf Length(oRow("Nombre")) > 0 And Length(oRow("DescEmpresa")) > 0 Then
                            oContacto = oItems.Find(String.Format("[FirstName]='{0}' and [CompanyName]='{1}'", oRow("Nombre"), oRow("DescEmpresa")))
                        ElseIf Length(strApellidos) > 0 And Length(oRow("DescEmpresa")) > 0 Then
                            oContacto = oItems.Find(String.Format("[LastName]='{0}' and [CompanyName]='{1}'", strApellidos, oRow("DescEmpresa")))
                        ElseIf Length(oRow("Nombre")) > 0 Then
                            oContacto = oItems.Find(String.Format("[FirstName]='{0}'", oRow("Nombre")))
                        ElseIf Length(strApellidos) > 0 Then
                            oContacto = oItems.Find(String.Format("[LastName]='{0}'", strApellidos))
                        End If

                        ' New Date() is Date.MinValue, so a newly created contact passes the date
                        ' test below whenever the row has any audit date later than that.
                        Dim LastModific As Date = New Date()

                        If oContacto Is Nothing Then
                            oContacto = oOutlook.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olContactItem)
                        Else
                            LastModific = oContacto.LastModificationTime
                        End If

                        ' A contact is written when the row has no audit date or when the database
                        ' is newer than the contact's last Outlook change. Outlook-side edits
                        ' never flow back to the database.
                        If Length(oRow("FechaModificacionAudi")) = 0 OrElse LastModific < oRow("FechaModificacionAudi") Then
                            With oContacto
                                .FirstName = oRow("Nombre") & String.Empty
                                .LastName = strApellidos
                                .CompanyName = oRow("DescEmpresa") & String.Empty
                                .BusinessTelephoneNumber = oRow("TelefonoDirecto") & String.Empty
                                .MobileTelephoneNumber = oRow("TelefonoMovil") & String.Empty
                                .BusinessFaxNumber = oRow("Fax") & String.Empty
                                .Email1Address = oRow("Email") & String.Empty
                                ' Birthday is assigned only when present, so a null is never
                                ' written to the property.
                                If Length(oRow("FechaCumpleaños")) > 0 Then
                                    .Birthday = oRow("FechaCumpleaños")
                                End If
                                .Department = oRow("DescDepartamento") & String.Empty

                                .Language = oRow("DescIdioma") & String.Empty
                                .JobTitle = oRow("DescCargo") & String.Empty
                                .Profession = oRow("Puesto") & String.Empty

                                .BusinessAddressStreet = oRow("Direccion") & String.Empty
                                .BusinessAddressCity = oRow("Poblacion") & String.Empty
                                .BusinessAddressState = oRow("Provincia") & String.Empty
                                .BusinessAddressCountry = oRow("DescPais") & String.Empty
                                .BusinessAddressPostalCode = oRow("CodPostal") & String.Empty
                                .Save()
                            End With
                        End If
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Creates a mail item with one attachment taken from RutaAttachments and shows it to the user
    ''' with Display; the message is not sent here.
    ''' </summary>
    Public Shared Sub NuevoCorreo(ByVal data As dataCorreo)
        Dim oApp As New Microsoft.Office.Interop.Outlook.Application
        Dim oMail As Microsoft.Office.Interop.Outlook._MailItem
        oMail = oApp.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem)
        oMail.Subject = data.Subject
        oMail.Body = data.Body
        oMail.Attachments.Add(data.RutaAttachments)
        oMail.Display()
    End Sub

End Class
