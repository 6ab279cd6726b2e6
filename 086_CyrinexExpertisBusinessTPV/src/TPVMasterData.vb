' Four business helpers, each bound to one table through the entity name it passes to the
' BusinessHelper base, plug their logic into the base class's rule, add-new, validate and update
' hooks. CentroGestionFormaPago and PCCentroGestionFormaPago share the same pattern. Their column
' rules react when one of the three default flags PredContado, PredTarjeta and PredVale is
' switched on, clearing the other two. Validation rejects a row when another row in the same scope
' already holds the same flag. On update, a new row gets an auto-numbered identifier if it has
' none. TPVGraficoRecurso auto-numbers IDGrafico and requires a description, while TPVRecurso
' requires a code and description and rejects a duplicate code on insert.
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class CentroGestionFormaPago
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    ''' <summary>
    ''' Entity name handed to the base constructor; ValidarModalidadFormaPago queries through a
    ''' fresh instance of this class, so it searches this same entity.
    ''' </summary>
    Private Const cnEntidad As String = "tbCentroGestionFormaPago"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Reglas de Negocio"

    ''' <summary>
    ''' Each rule is keyed by the column whose change fires it. Switching one flag on clears the
    ''' other two, except in the cases CambioTarjeta lets through.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim gReglas As New BusinessRules
        gReglas.Add("PredContado", AddressOf CambioContado)
        gReglas.Add("PredTarjeta", AddressOf CambioTarjeta)
        gReglas.Add("PredVale", AddressOf CambioVale)
        Return gReglas
    End Function

    <Task()> Public Shared Sub CambioContado(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        ' Only switching the flag on acts; switching it off leaves the other two flags as they
        ' are.
        If CBool(data.Value) Then
            data.Current("PredTarjeta") = False
            data.Current("PredVale") = False
        End If
    End Sub

    <Task()> Public Shared Sub CambioTarjeta(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        ' Card mode is checked only when a payment form is already chosen. With IDFormaPago empty,
        ' the flag is accepted and the other flags are not cleared.
        If CType(data.Value, Boolean) = True AndAlso Length(data.Current("IDFormaPago")) > 0 Then
            Dim myForma As New FormaPago
            Dim dt As DataTable = myForma.SelOnPrimaryKey(data.Current("IDFormaPago"))
            ' If the payment form is not found, no error is raised and the other flags stay as
            ' they were.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' The Tarjeta column of the FormaPago row decides whether card mode is allowed;
                ' otherwise the change is refused with an error.
                If CBool(dt.Rows(0)("Tarjeta")) Then
                    data.Current("PredContado") = False
                    data.Current("PredVale") = False
                Else
                    ApplicationService.GenerateError("No se puede asignar a modo tarjeta. La forma de pago | no es de tipo tarjeta.", data.Current("IDFormaPago"))
                End If
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioVale(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If CBool(data.Value) Then
            data.Current("PredContado") = False
            data.Current("PredTarjeta") = False
        End If
    End Sub

#End Region

#Region " Validaciones "

    ''' <summary>
    ''' Added after the base class's own validation tasks: bank required, payment form required,
    ''' then the flag-uniqueness check.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarBancoPropioObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFormaPagoObligatoria)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarModalidadFormaPago)
    End Sub

    <Task()> Public Shared Sub ValidarBancoPropioObligatorio(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        If Length(data("IDBancoPropio")) = 0 Then ApplicationService.GenerateError("El Banco Propio es Obligatorio.")
    End Sub
    <Task()> Public Shared Sub ValidarFormaPagoObligatoria(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        If Length(data("IDFormaPago")) = 0 Then ApplicationService.GenerateError("La Forma de Pago es obligatoria.")
    End Sub
    ''' <summary>
    ''' Enforces at most one payment form per management center for each default flag. For example,
    ''' suppose center C1 has row 7 with PredVale set and row 5 is saved with PredVale set. The
    ''' filter then finds row 7, and the error names row 7's IDFormaPago.
    ''' </summary>
    <Task()> Public Shared Sub ValidarModalidadFormaPago(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim ModalidadDescrip As String = String.Empty

        Dim f As New Filter
        f.Add("IDCentroGestion", FilterOperator.Equal, data("IDCentroGestion"))
        ' Only the first set flag, in the order Contado, Tarjeta, Vale, is checked; a row with
        ' several flags set is tested for the first only.
        If CType(data("PredContado"), Boolean) Then
            f.Add("PredContado", FilterOperator.Equal, True)
            ModalidadDescrip = "Contado"
        ElseIf CType(data("PredTarjeta"), Boolean) Then
            f.Add("PredTarjeta", FilterOperator.Equal, True)
            ModalidadDescrip = "Tarjeta"
        ElseIf CType(data("PredVale"), Boolean) Then
            f.Add("PredVale", FilterOperator.Equal, True)
            ModalidadDescrip = "Vale"
        End If
        ' Excludes the row being validated, so saving an existing row does not collide with
        ' itself.
        f.Add("IDCentroGestionFP", FilterOperator.NotEqual, data("IDCentroGestionFP"))
        ' With no flag set, the description stays empty and no query runs, so any number of such
        ' rows is allowed.
        If Length(ModalidadDescrip) > 0 Then
            Dim dt As DataTable = New CentroGestionFormaPago().Filter(f)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' Reports only the first conflicting row found; {1} and {3} receive the same
                ' modality text.
                ApplicationService.GenerateError("La Forma de Pago: {0} no puede ser de la modalidad: {1}, ya existe la forma de pago: {2} con modalidad: {3}", data("IDFormaPago"), ModalidadDescrip, dt.Rows(0)("IDFormaPago"), ModalidadDescrip)
            End If
        End If

    End Sub

#End Region

#Region " Actualizar"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>
    ''' Acts on new rows only, and keeps any identifier the caller already supplied; modified rows
    ''' never get a new one.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As System.Data.DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDCentroGestionFP")) = 0 Then data("IDCentroGestionFP") = AdminData.GetAutoNumeric()
        End If
    End Sub

#End Region

End Class

''' <summary>
''' Same rules as CentroGestionFormaPago, but on its own entity, with uniqueness scoped by IDMaquina
''' and rows identified by IDMaquinaFP.
''' </summary>
Public Class PCCentroGestionFormaPago
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbPCCentroGestionFormaPago"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Reglas de Negocio"

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim gReglas As New BusinessRules
        gReglas.Add("PredContado", AddressOf CambioContado)
        gReglas.Add("PredTarjeta", AddressOf CambioTarjeta)
        gReglas.Add("PredVale", AddressOf CambioVale)
        Return gReglas
    End Function

    <Task()> Public Shared Sub CambioContado(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If CBool(data.Value) Then
            data.Current("PredTarjeta") = False
            data.Current("PredVale") = False
        End If
    End Sub

    <Task()> Public Shared Sub CambioTarjeta(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If CType(data.Value, Boolean) = True AndAlso Length(data.Current("IDFormaPago")) > 0 Then
            Dim myForma As New FormaPago
            Dim dt As DataTable = myForma.SelOnPrimaryKey(data.Current("IDFormaPago"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                If CBool(dt.Rows(0)("Tarjeta")) Then
                    data.Current("PredContado") = False
                    data.Current("PredVale") = False
                Else
                    ApplicationService.GenerateError("No se puede asignar a modo tarjeta. La forma de pago | no es de tipo tarjeta.", data.Current("IDFormaPago"))
                End If
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioVale(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If CBool(data.Value) Then
            data.Current("PredContado") = False
            data.Current("PredTarjeta") = False
        End If
    End Sub

#End Region

#Region " Validaciones "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarBancoPropioObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFormaPagoObligatoria)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarModalidadFormaPago)
    End Sub

    <Task()> Public Shared Sub ValidarBancoPropioObligatorio(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        If Length(data("IDBancoPropio")) = 0 Then ApplicationService.GenerateError("El Banco Propio es Obligatorio.")
    End Sub
    <Task()> Public Shared Sub ValidarFormaPagoObligatoria(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        If Length(data("IDFormaPago")) = 0 Then ApplicationService.GenerateError("La Forma de Pago es obligatoria.")
    End Sub
    <Task()> Public Shared Sub ValidarModalidadFormaPago(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim ModalidadDescrip As String = String.Empty

        Dim f As New Filter
        ' The scope of the flag-uniqueness check here is the machine rather than the management
        ' center.
        f.Add(New FilterItem("IDMaquina", FilterOperator.Equal, data("IDMaquina")))
        If CType(data("PredContado"), Boolean) Then
            f.Add("PredContado", FilterOperator.Equal, True)
            ModalidadDescrip = "Contado"
        ElseIf CType(data("PredTarjeta"), Boolean) Then
            f.Add("PredTarjeta", FilterOperator.Equal, True)
            ModalidadDescrip = "Tarjeta"
        ElseIf CType(data("PredVale"), Boolean) Then
            f.Add("PredVale", FilterOperator.Equal, True)
            ModalidadDescrip = "Vale"
        End If
        ' Leaves out the row itself by its IDMaquinaFP, so re-saving an existing row passes.
        f.Add("IDMaquinaFP", FilterOperator.NotEqual, data("IDMaquinaFP"))
        If Length(ModalidadDescrip) > 0 Then
            Dim dt As DataTable = New PCCentroGestionFormaPago().Filter(f)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("La Forma de Pago: {0} no puede ser de la modalidad: {1}, ya existe la forma de pago: {2} con modalidad: {3}", data("IDFormaPago"), ModalidadDescrip, dt.Rows(0)("IDFormaPago"), ModalidadDescrip)
            End If
        End If
    End Sub

#End Region

#Region " Actualizar"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>
    ''' New rows without an IDMaquinaFP receive an auto-number; existing identifiers are kept.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As System.Data.DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDMaquinaFP")) = 0 Then data("IDMaquinaFP") = AdminData.GetAutoNumeric()
        End If
    End Sub

#End Region

End Class

''' <summary>
''' Graphic entries identified by an auto-numbered IDGrafico and required to have a non-empty
''' DescGrafico.
''' </summary>
Public Class TPVGraficoRecurso
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbTPVGraficoRecurso"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Añadir "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    ''' <summary>
    ''' Assigns a fresh number on every AddNew, overwriting whatever IDGrafico the row held.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDGrafico") = AdminData.GetAutoNumeric()
    End Sub

#End Region

#Region "Validaciones"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescripcion)
    End Sub

    ''' <summary>
    ''' A missing or empty DescGrafico fails validation.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDescripcion(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("DescGrafico")) = 0 Then
            ApplicationService.GenerateError("La descripción no puede estar vacía")
        End If
    End Sub
#End Region

#Region "Actualizar"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Covers added rows whose IDGrafico is still empty at update time. Rows that went through
    ''' FillDefaultValues already have a value and are left unchanged.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDGrafico")) = 0 Then
                data("IDGrafico") = AdminData.GetAutoNumeric()
            End If
        End If
    End Sub
#End Region

End Class

''' <summary>
''' Resources whose IDRecurso is supplied by the user rather than generated, so duplicates must be
''' caught in validation.
''' </summary>
Public Class TPVRecurso
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbMaestroTPVRecurso"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Actualizar "

#Region " Validaciones "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    ''' <summary>
    ''' The code and description are checked separately, each with its own message.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDRecurso")) = 0 Then ApplicationService.GenerateError("Él código es un dato obligatorio.")
        If Length(data("DescRecurso")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only inserts are checked for duplicates; an existing stored row with the same IDRecurso
        ' makes the insert fail.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New TPVRecurso().SelOnPrimaryKey(data("IDRecurso"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código introducido ya existe.")
            End If
        End If
    End Sub

#End Region

#End Region

End Class
