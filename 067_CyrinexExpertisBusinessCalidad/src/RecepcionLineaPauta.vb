' Business entities for the quality-control guidelines attached to a reception line
' (tbRecepcionLineaPauta) and for the variables of each guideline line (tbRecepcionLineaPautaVar).
' ControlDeRecepcion creates the guideline lines once per reception line, from the quality
' guideline of the received article. The guideline type depends on whether the delivery-note line
' is one to be discounted. RegistrosPorDefecto later fills in the variables of one guideline line
' from its characteristic, adding only the variables not yet stored. Both classes validate
' required fields and assign autonumeric IDs during the update process.
Option Compare Text

Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Primitives
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.ContextInfo

Public Class RecepcionLineaPauta
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region " Definición de clase "
    Private Const cnEntidad As String = "tbRecepcionLineaPauta"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region ' Definición de clase

#Region " Validaciones al aceptar cambios "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' Runs for every row state handled by validation, so even an unchanged characteristic must be
    ''' present on each saved row.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCaracteristica")) = 0 Then ApplicationService.GenerateError("La Caracteristica es un dato obligatorio.")
    End Sub

#End Region ' Validaciones al aceptar cambios

#Region " Acciones a efectuar en el Update "


    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDLineaPauta")) = 0 Then data("IDLineaPauta") = AdminData.GetAutoNumeric
            ' Rows saved without a type default to the reception-to-supply-exit guideline type,
            ' the same default ControlDeRecepcion starts from.
            If Length(data("TipoPauta")) = 0 Then data("TipoPauta") = enumTipoPautaCalidad.RecepcionASalidaAprovisionamientos
        End If
    End Sub

#End Region

#Region "Control de recepción"
    ''' <summary>
    ''' Crea los registros de control de recepción en vCTLCIControlPautaRecepcion según la pauta de calidad
    ''' </summary>
    <Task()> Public Shared Function ControlDeRecepcion(ByVal IntIDLineaRecepcion As Integer, ByVal services As ServiceProvider) As DataTable
        ' A zero or negative ID skips all work, and the function then ends without a Return, so
        ' the caller gets Nothing.
        If IntIDLineaRecepcion > 0 Then
            Dim Dt As DataTable = New Engine.BE.DataEngine().Filter("vCTLCIControlPautaRecepcion", _
                                                                    New NumberFilterItem("IDLineaRecepcion", IntIDLineaRecepcion), "Count(IDLineaPauta) As Total")
            ' Guideline lines are generated only when the count for this reception line is exactly
            ' zero, which keeps repeated calls from duplicating them.
            If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 AndAlso Dt.Rows(0)("Total") = 0 Then
                'crear las líneas de pauta
                Dim oRecepcionLinea As New Calidad.RecepcionLinea
                Dim DtRecepcionLinea As DataTable = oRecepcionLinea.SelOnPrimaryKey(IntIDLineaRecepcion)
                If Not DtRecepcionLinea Is Nothing AndAlso DtRecepcionLinea.Rows.Count > 0 Then
                    Dim oRecepcionCabecera As New Calidad.RecepcionCabecera
                    Dim DtRecepcionCab As DataTable = oRecepcionCabecera.SelOnPrimaryKey(DtRecepcionLinea.Rows(0)("IDRecepcion"))
                    If Not DtRecepcionCab Is Nothing AndAlso DtRecepcionCab.Rows.Count > 0 Then
                        ' Without an article on the reception header there is no guideline to look
                        ' up, so nothing is created.
                        If Length(DtRecepcionCab.Rows(0)("IDArticulo")) > 0 Then
                            'Detectar si el albarán de recepcion es un albarán descontado. en tal caso generamos la pauta de recepcion
                            Dim oAlbaranCompraLinea As New Negocio.AlbaranCompraLinea
                            Dim fAlbaran As New Filter
                            fAlbaran.Add(New NumberFilterItem("IDLineaAlbaran", DtRecepcionLinea.Rows(0)("IDLineaAlbaran")))
                            Dim DtAlbaran As DataTable = oAlbaranCompraLinea.Filter(fAlbaran)
                            ' The type starts as reception-to-supply-exit and becomes
                            ' reception-in-production only when the delivery-note line is a line
                            ' to be discounted. If the delivery-note line is not found, the
                            ' default is kept.
                            Dim intTipoPautaCalidad As enumTipoPautaCalidad = enumTipoPautaCalidad.RecepcionASalidaAprovisionamientos
                            If Not DtAlbaran Is Nothing AndAlso DtAlbaran.Rows.Count > 0 Then
                                If DtAlbaran.Rows(0)("TipoLineaAlbaran") = enumaclTipoLineaAlbaran.LineaADescontar Then
                                    intTipoPautaCalidad = enumTipoPautaCalidad.RecepcionEnProduccion
                                End If
                            End If

                            'Buscar la pauta de Recepcion del producto
                            Dim oPauta As New Calidad.PautaCalidad
                            Dim fPauta As New Filter
                            ' The article is compared as a string filter, and the type filter ties
                            ' the search to the guideline type chosen above.
                            fPauta.Add("IDArticulo", FilterOperator.Equal, DtRecepcionCab.Rows(0)("IDArticulo"), FilterType.String)
                            fPauta.Add("TipoPauta", FilterOperator.Equal, intTipoPautaCalidad)
                            'Si es una operación de Subcontratación
                            If Not DtAlbaran Is Nothing AndAlso DtAlbaran.Rows.Count > 0 AndAlso AreEquals(DtAlbaran.Rows(0)("TipoLineaAlbaran"), enumaclTipoLineaAlbaran.LineaADescontar) Then
                                Dim oOrdenRuta As New OrdenRuta
                                Dim DtOrdenRuta As DataTable = oOrdenRuta.SelOnPrimaryKey(DtAlbaran.Rows(0)("IDOrdenRuta"))
                                Dim intIDRutaOp As Integer
                                If Not DtOrdenRuta Is Nothing AndAlso DtOrdenRuta.Rows.Count > 0 Then
                                    ' If the route order is not found, intIDRutaOp stays at its
                                    ' default of 0 and the filter then looks for operation 0.
                                    intIDRutaOp = DtOrdenRuta.Rows(0)("IDRutaOp")
                                End If
                                fPauta.Add("IDRutaOp", intIDRutaOp)
                            End If
                            Dim DtPauta As DataTable = oPauta.Filter(fPauta)
                            If Not DtPauta Is Nothing AndAlso DtPauta.Rows.Count > 0 Then
                                'Generar las líneas de pauta
                                Dt = New Calidad.RecepcionLineaPauta().AddNew
                                If Not Dt Is Nothing Then
                                    ' One guideline line is created per matching guideline row,
                                    ' copying its specification, tolerances, control method,
                                    ' sample and text.
                                    For Each drPauta As DataRow In DtPauta.Select
                                        With Dt
                                            Dim NewRow As DataRow = .NewRow
                                            ' The ID is assigned here instead of waiting for
                                            ' AsignarValoresVacios, so each new row already
                                            ' carries its key when it is added.
                                            NewRow("IDLineaPauta") = AdminData.GetAutoNumeric()
                                            NewRow("IDLineaRecepcion") = IntIDLineaRecepcion
                                            NewRow("IDPauta") = drPauta("IDPauta")
                                            ' The type stored is the one chosen for the search,
                                            ' not the value read from the guideline row.
                                            NewRow("TipoPauta") = intTipoPautaCalidad
                                            NewRow("IDCaracteristica") = drPauta("IDCaracteristica")
                                            NewRow("Especificacion") = drPauta("Especificacion")
                                            NewRow("Tolerancia1") = drPauta("Tolerancia1")
                                            NewRow("Tolerancia2") = drPauta("Tolerancia2")
                                            NewRow("IDMedioControl") = drPauta("IDMedioControl")
                                            NewRow("IDMuestra1") = drPauta("IDMuestra1")
                                            NewRow("Texto") = drPauta("Texto")
                                            .Rows.Add(NewRow)
                                        End With
                                    Next
                                    ' All new lines are written in a single UpdateTable call after
                                    ' the loop.
                                    UpdateTable(Dt)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Returns the newly created lines when they were generated. In every other positive-ID
            ' case, such as existing lines, a missing header or article, or no matching guideline,
            ' it returns the count table from the first query.
            Return Dt
        End If
    End Function
#End Region
End Class


''' <summary>
''' Variables recorded for one guideline line of a reception, each tied to a characteristic and a
''' variable.
''' </summary>
Public Class RecepcionLineaPautaVar
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region " Definición de clase "
    Private Const cnEntidad As String = "tbRecepcionLineaPautaVar"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region ' Definición de clase

#Region " Validaciones al aceptar cambios "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' All three keys are checked independently, so a row missing several of them fails on the
    ''' first GenerateError raised.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDLineaPauta")) = 0 Then ApplicationService.GenerateError("Linea Pauta es un dato obligatorio.")
        If Length(data("IDCaracteristica")) = 0 Then ApplicationService.GenerateError("La Caracteristica es un dato obligatorio.")
        If Length(data("IDVariable")) = 0 Then ApplicationService.GenerateError("La Variable es un dato obligatorio.")
    End Sub

#End Region ' Validaciones al aceptar cambios

#Region " Acciones a efectuar en el Update "


    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            ' Only an empty IDLineaPautaVar is replaced, so existing variable rows keep their key.
            If Length(data("IDLineaPautaVar")) = 0 Then data("IDLineaPautaVar") = AdminData.GetAutoNumeric
        End If
    End Sub

#End Region

#Region " Rellenar Variables "

    ''' <summary>
    ''' Returns all stored variables of the guideline line after adding the missing ones, or Nothing
    ''' when any lookup along the way yields no data.
    ''' </summary>
    <Task()> Public Shared Function RegistrosPorDefecto(ByVal RecepDato As infoRecepDatos, ByVal services As ServiceProvider) As DataTable
        ' The guard tests IDPautaLinea, while the characteristic is read from the guideline
        ' identified by IDPauta, so callers must set both fields.
        If RecepDato.IDPautaLinea <> 0 Then
            Dim oPauta As New Calidad.PautaCalidad
            Dim DtPauta As DataTable = oPauta.SelOnPrimaryKey(RecepDato.IDPauta)
            If Not DtPauta Is Nothing AndAlso DtPauta.Rows.Count > 0 Then
                If Length(DtPauta.Rows(0)("IDCaracteristica")) > 0 Then
                    Dim key As String = DtPauta.Rows(0)("IDCaracteristica")
                    Dim f As New Filter
                    f.Add(New StringFilterItem("IDCaracteristica", key))
                    ' Reads the variables defined for the guideline's characteristic, returning
                    ' only the IDVariable column.
                    Dim Dt As DataTable = New Engine.BE.DataEngine().Filter("vFrmCaracteristicaVariable", f, "IDVariable")
                    If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                        Dim DtVariables As DataTable = New Calidad.RecepcionLineaPautaVar().AddNew
                        If Not DtVariables Is Nothing Then
                            For Each Dr As DataRow In Dt.Rows
                                'Comprovamos que no tengamos la Variable discriminada
                                Dim fComp As New Filter
                                fComp.Add(New StringFilterItem("IDCaracteristica", key))
                                fComp.Add(New NumberFilterItem("IDLineaPauta", RecepDato.IDPautaLinea))
                                fComp.Add("IDVariable", FilterOperator.Equal, Dr("IDVariable"))
                                Dim DtComp As DataTable = New Calidad.RecepcionLineaPautaVar().Filter(fComp)
                                ' The check is against stored rows only, not against rows already
                                ' added to DtVariables in this loop.
                                If DtComp.Rows.Count = 0 Then
                                    Dim NewRow As DataRow = DtVariables.NewRow()

                                    NewRow("IDLineaPautaVar") = AdminData.GetAutoNumeric
                                    NewRow("IDLineaPauta") = RecepDato.IDPautaLinea
                                    NewRow("IDVariable") = Dr("IDVariable")
                                    NewRow("IDCaracteristica") = key


                                    DtVariables.Rows.Add(NewRow)
                                End If
                            Next
                        End If
                        ' The new rows are saved through the shared UpdateTable reached via
                        ' PautaCalidad, with the table itself carrying the variable entity's
                        ' schema from AddNew.
                        Calidad.PautaCalidad.UpdateTable(DtVariables)
                        f.Clear()
                        f.Add(New NumberFilterItem("IDLineaPauta", RecepDato.IDPautaLinea))
                        ' The filter is cleared and rebuilt so that the result holds every
                        ' variable of the guideline line, old and new.
                        Return New Calidad.RecepcionLineaPautaVar().Filter(f)
                    End If
                End If
            End If
        End If
    End Function

#End Region

    ''' <summary>
    ''' Serializable so it can travel as a single task argument carrying the guideline ID and the
    ''' guideline-line ID.
    ''' </summary>
    <Serializable()> _
    Public Class infoRecepDatos
        Public IDPauta As Integer
        Public IDPautaLinea As Integer

    End Class
End Class
