' Shared helpers for the HR forms: a sorted month list, an age calculation, a one-view data load
' through the engine, reporting on copied training actions, and dialogs for notes, calendar
' history and survey generation. The functions share no state, and each builds its own request,
' form or parameter table. The dialog helpers block on ShowDialog, so callers get the edited text
' or success flag only after the user closes the form. Option Compare Text makes string
' comparisons in this module ignore case.
Option Compare Text
Imports System.Reflection
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business.RH.RHDocumentarios
Imports Cyrinex.Expertis.Business.RH.RHCalendarios
Imports Cyrinex.Expertis.Business.General.Modulos
Imports Cyrinex.Expertis.Business.General.Localizador
Imports Cyrinex.Expertis.Business.RH.RHOperarios
Imports Cyrinex.Expertis.Business.RH.RHEmpresas
Imports Cyrinex.Expertis.Business.RH.RHED
Imports Cyrinex.Expertis.Business.RH.RHPuestosTrabajo
Imports Cyrinex.Expertis.Business.RH.RHNominas
Imports Cyrinex.Expertis.Business.RH.RHPreRRHH
Imports Cyrinex.Expertis.Business.RH.RHFormación

Friend Module General

#Region " Constantes "

    Public Const cnABRIRCALENDARIOREF As String = "Abrir Calendario de Referencia"
    Public Const cnABRIROPERARIO As String = "Abrir Ficha Trabajador"


#End Region

#Region " Enumeros "
    ''' <summary>
    ''' Sorting the view by Value lists the months in value order rather than in the order they were
    ''' loaded.
    ''' </summary>
    Public Function GetMesesAño() As UI.EnumData

        Dim enumMeses As New UI.EnumData("enumcaMesAño")
        enumMeses.EnumView.Sort = "Value"
        Return enumMeses

    End Function
#End Region

#Region " Funciones de Calculo "

    Public Function Edad(ByVal dtmFechaNacimiento As Date) As Integer
        Dim intEdad As Integer

        ' The year difference is one too high until this year's birthday has passed. For someone
        ' born in October and checked in June, 24 years apart becomes 23, because the birth date
        ' plus 24 years still lies ahead.
        intEdad = Date.Now.Year - dtmFechaNacimiento.Year
        ' The intEdad > 0 test keeps a birth date later in the current year at 0 rather than -1.
        If Date.Now.Subtract(dtmFechaNacimiento.AddYears(intEdad)).TotalDays < 0 And intEdad > 0 Then
            Return intEdad - 1
        Else
            Return intEdad
        End If

    End Function

#End Region

#Region " Filtros "

    ''' <summary>
    ''' Wraps a single RelatedData, with an optional filter, in a RetrieveData request.
    ''' </summary>
    Public Function FilterConProfiler(ByVal EntityName As String, ByVal ViewName As String, Optional ByVal f As Filter = Nothing) As DataTable
        Dim adData As RelatedData = New RelatedData()
        adData.EntityName = EntityName
        adData.ViewName = ViewName
        adData.FilterCriteria = f
        Dim rd As New RetrieveData
        rd.RetrieveRelatedInfo.Add(adData)

        ' The load skips default values. The first returned table is the result, and Nothing is
        ' returned when the engine gives back none.
        Dim loadedData() As DataTable = New BE.DataEngine().RetrieveFormData(DataProviderActions.LoadWithoutDefaultValues, rd, Nothing, Nothing)
        If loadedData.Length > 0 Then
            Return loadedData(0)
        Else
            Return Nothing
        End If
    End Function

#End Region

#Region " Transaciones "

    ''' <summary>
    ''' Returns the first non-zero IDElement among the created elements, or 0 when log is Nothing or
    ''' no element has an ID.
    ''' </summary>
    Public Function TratarResultadoCopiaAccionFormativa(ByVal log As Business.General.LogProcess) As Integer
        Dim idElem As Integer
        If Not log Is Nothing Then
            Dim NElemen() As String = New String() {}
            For Each elem As Business.General.CreateElement In log.CreatedElements
                ' The array starts empty with UBound -1, so the first name lands at index 0. Each
                ' pass grows it by one so all names fill the message placeholder.
                ReDim Preserve NElemen(UBound(NElemen) + 1)
                NElemen(UBound(NElemen)) = elem.NElement
                If idElem = 0 Then idElem = elem.IDElement
            Next

            ' Exactly one created element gets the singular message; any other count gets the
            ' plural one.
            If log.CreatedElements.Length = 1 Then
                UI.ExpertisApp.GenerateMessage("Se ha creado correctamente la Acción Formativa '|'.", _
                                               MessageBoxButtons.OK, MessageBoxIcon.Information, NElemen)
            Else
                UI.ExpertisApp.GenerateMessage("Se han creado correctamente las Acciones Formativas '|'.", _
                                               MessageBoxButtons.OK, MessageBoxIcon.Information, NElemen)
            End If
        End If
        Return idElem
    End Function

#End Region

#Region " Abrir Formulario Observaciones "
    Public Function AbrirObservaciones(ByVal Texto As String, Optional ByVal Caption As String = "", Optional ByVal SoloLectura As Boolean = False) As String
        Dim f As New FormularioTexto
        f.CrearObservaciones = False
        f.SoloLectura = SoloLectura
        ' The default caption is kept when Caption is empty.
        If Length(Caption) > 0 Then f.Text = Caption
        f.Texto = Texto

        f.ShowDialog()

        ' Cancelling returns the original Texto, so callers can assign the result without checking
        ' how the dialog closed.
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Return f.Texto
        Else
            Return Texto
        End If
    End Function
#End Region

#Region " Abre formulario el historico por Calendario "
    Public Sub AbrirHistoricoCalendario(ByVal IDCalendario As String, ByVal DescCalendario As String)
        ' Closing an open instance first makes the form reopen with the new calendar parameters.
        If ExpertisApp.IsFormOpen("RHCALREFAÑO") Then ExpertisApp.CloseForm("RHCALREFAÑO")

        Dim Params As Hashtable
        Params = New Hashtable
        Params("IDCalendario") = IDCalendario
        Params("DescCalendario") = DescCalendario

        ExpertisApp.OpenForm("RHCALREFAÑO", Nothing, Params, Nothing)

    End Sub
#End Region

#Region " Genera Modelo de Encuestas "
    ''' <summary>
    ''' The dialog is set up for one survey, with company and section hidden and the count box
    ''' locked. On OK, the operator text is split on commas and an empty action becomes 0.
    ''' GenerarEncuestas then runs as a task, and the function returns True.
    ''' </summary>
    Public Function GenerarEncuesta(Optional ByVal IDOperario As String = "", Optional ByVal EncuestaMasivaOperarios As Boolean = False) As Boolean
        Dim frmGeneraEncuesta As New frmGeneraEncuesta
        frmGeneraEncuesta.EncuestaMasivaOperarios = EncuestaMasivaOperarios
        frmGeneraEncuesta.OcultarEmpresaSeccion = True
        frmGeneraEncuesta.EncuestasAGenerar = 1
        frmGeneraEncuesta.txtNumEncuestas.Enabled = False
        frmGeneraEncuesta.IDOperario = IDOperario
        If frmGeneraEncuesta.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Monto la llamada
            Dim data As New RHEncuesta.infoEncuesta(CStr(frmGeneraEncuesta.AdvIDTipoEncuesta.Value), CDate(frmGeneraEncuesta.cbxFecha.Value), frmGeneraEncuesta.txtObjetivo.Text, Split(frmGeneraEncuesta.advIDOperario.Text, ","), frmGeneraEncuesta.AdvIDEmpresa.Text, frmGeneraEncuesta.AdvIDSeccion.Text, Nz(frmGeneraEncuesta.AdvIDAccion.Value, 0))
            'Realizo la llamada
            ExpertisApp.ExecuteTask(Of RHEncuesta.infoEncuesta)(AddressOf RHEncuesta.GenerarEncuestas, data)

            Return True
        End If
        Return False
    End Function
#End Region

End Module
