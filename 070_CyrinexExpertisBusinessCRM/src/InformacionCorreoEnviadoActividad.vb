' Records which mail was sent for each activity in EmpresaActividadCorreo.
' GuardarInformacionMailingsEnviados receives activity and address pairs together with one shared
' EmailInfo. For each activity it reuses the stored row if one exists, or starts a new one. It
' then writes the shared mail fields and today's date. All rows are collected in one table and
' saved with a single Update.
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General


Public Class InformacionCorreoEnviadoActividad

    ' "Serializame" eso!
    <Serializable()> _
    Public Class dataActividadCorreo

        ''' <summary>
        ''' Pairs of activity ID and destination address; every pair gets the same mail details from
        ''' infoCorreo.
        ''' </summary>
        Public IDActividad() As dataActividad
        ''' <summary>
        ''' The default EmailInfo is replaced by the one passed to the constructor.
        ''' </summary>
        Public infoCorreo As New EmailInfo

        Public Sub New(ByVal IDActividad() As dataActividad, ByVal infoCorreo As EmailInfo)
            Me.IDActividad = IDActividad
            Me.infoCorreo = infoCorreo
        End Sub
    End Class

    <Serializable()> _
    Public Class dataActividad
        Public IDActividad As Integer
        Public Email As String
    End Class

    ''' <summary>
    ''' An empty array writes nothing.
    ''' </summary>
    <Task()> Public Shared Sub GuardarInformacionMailingsEnviados(ByVal data As dataActividadCorreo, ByVal services As ServiceProvider)
        ' Comprobamos si se han enviado mailings
        If data.IDActividad.Length > 0 Then
            Dim brEmpresaActividadCorreo As New EmpresaActividadCorreo
            Dim drActividadCorreo As DataRow

            ' An empty table from AddNew only collects the rows to save, so a single Update at the
            ' end covers every activity.
            Dim dtActividadCorreo As DataTable = brEmpresaActividadCorreo.AddNew

            ' Recorremos todos los mailings enviados
            For Each oActividad As dataActividad In data.IDActividad

                Dim dtActividadesCorreo As DataTable

                ' Comprobamos que no se haya enviado este mailing a esta dirección
                dtActividadesCorreo = brEmpresaActividadCorreo.Filter(New NumberFilterItem("IDActividad", oActividad.IDActividad))

                ' The lookup matches IDActividad only. When rows exist, the first is reused and
                ' its Email is overwritten below.
                If dtActividadesCorreo Is Nothing OrElse dtActividadesCorreo.Rows.Count = 0 Then
                    ' No se ha envidado hasta ahora esta relacion mailing direccion, podemos "hacer insert"
                    drActividadCorreo = dtActividadCorreo.NewRow
                    ' Only a new row needs its key set; a reused row already has it.
                    drActividadCorreo("IDActividad") = oActividad.IDActividad
                Else
                    ' Ya se ha enviado, "do un Update"
                    drActividadCorreo = dtActividadesCorreo.Rows(0)
                End If
                drActividadCorreo("Email") = oActividad.Email
                drActividadCorreo("Asunto") = data.infoCorreo.Asunto
                drActividadCorreo("FicheroMensaje") = data.infoCorreo.FicheroMensaje
                drActividadCorreo("FicheroAdjunto") = data.infoCorreo.FicheroAdjunto
                drActividadCorreo("Mensaje") = data.infoCorreo.Mensaje
                ' Stores the date without a time of day.
                drActividadCorreo("FechaEnvio") = DateTime.Today

                ' A new detached row is added by value through ItemArray. A fetched row is brought
                ' in with ImportRow, which keeps its modified state and original values, so Update
                ' writes it as a change.
                If drActividadCorreo.RowState = DataRowState.Detached Then
                    dtActividadCorreo.Rows.Add(drActividadCorreo.ItemArray)
                Else
                    dtActividadCorreo.ImportRow(drActividadCorreo)
                End If

            Next
            ' Saves inserts and changes for all activities in one call.
            brEmpresaActividadCorreo.Update(dtActividadCorreo)
        End If
    End Sub

End Class
