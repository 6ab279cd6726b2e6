' Keeps the operators assigned to a work in tbObraOperario. When a row is added, FillDefaultValues
' runs AsignarClavePrimaria to fill its key. Validation runs the shared work check, then the
' required-operator check, then a duplicate check on the pair IDObra and IDOperario, in that
' order. ADDRecurso is a separate entry point: it builds a new row for a work and operator pair,
' with contact data copied from the general operator record, unless that pair is already stored.
Option Compare Text

Public Class ObraOperario
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Declaraciones de Funciones y Métodos"
    ''' <summary>
    ''' Table name passed to the base constructor; every Filter and AddNewForm call on a new
    ''' ObraOperario works against this table.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraOperario"

    ''' <summary>
    ''' Constructor ... ;-)
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "AddNew"
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Registered after the base addnew tasks; it fills the primary key of each new row.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' Runs the key assignment as its own task through ProcessServer, passing on the same row
        ' and services.
        Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' IDOperObra takes whatever AdminData.GetAutoNumeric returns, so the key never comes from
        ' user input.
        data.Item("IDOperObra") = Engine.DAL.AdminData.GetAutoNumeric
    End Sub
#End Region

#Region "Validaciones"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDOperario)
        ' Registered last, after IDOperario has been checked for emptiness.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarObraOperario)
    End Sub
    'Comprueba si el ID del Operario no está vacio
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub ValidarIDOperario(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        If Length(data("IDOperario")) = 0 Then
            ApplicationService.GenerateError("El Operario es un dato obligatorio.")
        End If
    End Sub


    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub ValidarObraOperario(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' Added rows are always checked. Modified rows are checked only when IDObra or IDOperario
        ' differs from its original value, so editing only DescOperario skips the query. A row
        ' whose pair has not changed is not checked, because it would find its own stored record.
        ' Under Option Compare Text, changing "op1" to "OP1" counts as no change.
        If data.RowState = DataRowState.Added OrElse (data.RowState = DataRowState.Modified AndAlso (data("IDObra") <> data("IDObra", DataRowVersion.Original) OrElse data("IDOperario") <> data("IDOperario", DataRowVersion.Original))) Then
            Dim f As Filter = New Filter
            Dim dt As DataTable
            f.Add("IDObra", FilterOperator.Equal, data("IDObra"))
            ' The operator code is filtered as a string, while IDObra is left to the default
            ' filter type.
            f.Add("IDOperario", FilterOperator.Equal, data("IDOperario"), FilterType.String)
            dt = New ObraOperario().Filter(f, "IDObra, IDOperario")
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' The IDOperario value is passed along with the message, which has a '|' marker
                ' for it.
                ApplicationService.GenerateError("El Operario '|' ya se encuentra registrado en la Obra.", data.Item("IDOperario"))
            End If
        End If
    End Sub
#End Region

#Region "Otros"

    ''' <summary>
    ''' Objeto para enviar a ADDRecurso
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class DatosADDRecurso
        Public IDObra As Integer
        Public IDOperario As String

        ''' <summary>
        ''' Carries the work number and operator code into ADDRecurso as one serializable argument.
        ''' </summary>
        Public Sub New(ByVal IDObra As Integer, ByVal IDOperario As String)
            Me.IDObra = IDObra
            Me.IDOperario = IDOperario
        End Sub
    End Class

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function ADDRecurso(ByVal data As DatosADDRecurso, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider) As DataTable
        ' With an empty operator code nothing is searched or built, and the function returns
        ' Nothing at the end.
        If Length(data.IDOperario) > 0 Then
            'Compruebo que no exista el Operario en la Obra.
            Dim fil As New Filter
            Dim dtObraOperario As DataTable
            Dim drOperario As DataRow
            fil.Add(New NumberFilterItem("IDObra", data.IDObra))
            fil.Add(New StringFilterItem("IDOperario", data.IDOperario))
            dtObraOperario = New ObraOperario().Filter(fil)
            ' A new row is built only when the pair is not stored yet. Otherwise the table of
            ' existing rows is returned as it is.
            If dtObraOperario Is Nothing OrElse dtObraOperario.Rows.Count = 0 Then
                dtObraOperario = New ObraOperario().AddNewForm
                dtObraOperario.Rows(0)("IDObra") = data.IDObra
                dtObraOperario.Rows(0)("IDOperario") = data.IDOperario

                'Obtengo datos de la tabla de los Operarios Generales
                drOperario = New General.Operario().GetItemRow(data.IDOperario)
                ' If the general operator is not found, the new row keeps only IDObra and
                ' IDOperario.
                If Not drOperario Is Nothing Then
                    dtObraOperario.Rows(0)("DescOperario") = drOperario("DescOperario")
                    dtObraOperario.Rows(0)("Direccion") = drOperario("Direccion")
                    dtObraOperario.Rows(0)("CodPostal") = drOperario("CodPostal")
                    dtObraOperario.Rows(0)("Poblacion") = drOperario("Poblacion")
                    dtObraOperario.Rows(0)("Provincia") = drOperario("Provincia")
                    dtObraOperario.Rows(0)("IDPais") = drOperario("IDPais")
                    dtObraOperario.Rows(0)("Telefono") = drOperario("Telefono")
                    dtObraOperario.Rows(0)("Fax") = drOperario("Fax")
                    dtObraOperario.Rows(0)("EMail") = drOperario("EMail")
                End If
            End If

            ' Nothing here saves the new row; the caller gets the table with row 0 filled in.
            Return dtObraOperario
        End If
        Return Nothing
    End Function

#End Region
End Class
