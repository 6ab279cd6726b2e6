' Shared helpers that open other ERP forms filtered to a single record, or show a message when no
' identifier is given. Each open action calls ExpertisApp.OpenForm with a form code and a string
' or numeric filter on that form's ID field. The history form is always closed before it is
' reopened. Paired constants hold the caption and icon file for each action. A grid check warns
' the user when no rows are ticked.
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Module General

#Region "Métodos genéricos de ejecución de acciones"

    ''' <summary>
    ''' Abre la ficha de Activos
    ''' </summary>
    ''' <param name="idActivo">Identificador del Activo que se quiere mostrar</param>
    Public Sub AccionAbrirActivo(ByVal idActivo As String)
        ' Length returns a number used as a Boolean, so any nonzero length counts as an identifier
        ' being present.
        If Length(idActivo) Then
            ExpertisApp.OpenForm("MACT", New StringFilterItem("IDActivo", idActivo))
        Else
            ExpertisApp.GenerateMessage("No hay un Activo para mostrar.")
        End If
    End Sub

    ''' <summary>
    ''' Each caption is matched by the icon constant of the same action below, e.g. TextoAccionOT
    ''' with IconoAccionAbrirOT.
    ''' </summary>
    Public Const TextoAccionActivos As String = "Abrir Activo"
    Public Const TextoAccionAbrirHistoricoContadores As String = "Abrir Medida"
    Public Const TextoAccionOT As String = "Abrir Orden Trabajo"
    Public Const TextoAccionFacturaVenta As String = "Abrir Factura Venta"

    Public Const IconoAccionActivos As String = "xActivos.ico"
    Public Const IconoAccionAbrirHistoricoContadores As String = "xEstadistica.ico"
    Public Const IconoAccionAbrirOT As String = "xOrdenesFabricacion.ico"
    Public Const IconoAccionFacturaVenta As String = "xFacturaVenta.ico"

    Public Sub AccionAbrirHistoricoContadores(ByVal params As Hashtable)
        ' Closing any open instance first means each call opens the form anew with the given
        ' parameters.
        If ExpertisApp.IsFormOpen("CIPREVHIST") Then ExpertisApp.CloseForm("CIPREVHIST")
        ' AndAlso keeps Count from being read on Nothing; a Count of zero converts to False, so an
        ' empty table opens the form unfiltered.
        If Not params Is Nothing AndAlso params.Count Then
            ExpertisApp.OpenForm("CIPREVHIST", , params)
        Else
            ExpertisApp.OpenForm("CIPREVHIST")
        End If
    End Sub

    ''' <summary>
    ''' Abre la ficha de orden de trabajo
    ''' </summary>
    ''' <param name="idOrdenTrabajo">Identificador de la orden de trabajo que se quiere mostrar</param>
    Public Sub AccionAbrirOT(ByVal idOrdenTrabajo As Int32?)
        If Length(idOrdenTrabajo) Then
            ExpertisApp.OpenForm("MNTOOT", New NumberFilterItem("IDOT", idOrdenTrabajo))
        Else
            ExpertisApp.GenerateMessage("No hay una Orden de Trabajo para mostrar.")
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other open actions, an empty identifier here does nothing and shows no message.
    ''' </summary>
    Public Sub AccionAbrirFacturaVenta(ByVal idFacturaVenta As Int32?)
        If Length(idFacturaVenta) Then
            ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IDFactura", idFacturaVenta))
        End If
    End Sub

    Public Function ExistenLineasSeleccionadas(ByVal grd As Grid) As Boolean
        ' With no checked rows the user is warned and False is returned, so callers can simply
        ' stop on False.
        If grd.CheckedRecordsCount > 0 Then Return True Else ExpertisApp.GenerateMessage("No se han seleccionado líneas.") : Return False
    End Function

#End Region

End Module
