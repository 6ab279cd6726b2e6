' Keeps a monthly history that counts men and women per company and disability.
' ContratosEmpresaDiscapacidad builds it: it can first delete the month's rows, then gets the
' contracts in force through GetContratosVigentesMes. That function reduces them to one contract
' per operario. For each company and disability pair from the view vNegEmpDiscSexo, it counts
' contracts by sex and saves a row when either count is above zero. The validation tasks require
' the key fields, cap the month at 12 and reject an insert that repeats the company, year, month
' and disability key.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Expertis.Business.RH
    Public Class RHEmpresaDiscapacidadSexo
        Inherits BE.BusinessHelper

        Private Const cnEntidad As String = "tbRHEmpresaDiscapacidadSexo"

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

#Region " Validaciones "

        Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
            MyBase.RegisterValidateTasks(validateProcess)
            'Validamos que se introduzcan los campos obligatorios
            validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
            ' ValidarMes rejects only months above 12.
            validateProcess.AddTask(Of DataRow)(AddressOf ValidarMes)
            'Validamos la clave primaria
            validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
        End Sub

        <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As BE.BusinessProcesses.ServiceProvider)
            If Length(data("IDEmpresa")) = 0 Then
                ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
            End If
            If Length(data("Año")) = 0 Then
                ApplicationService.GenerateError("El año es un dato obligatorio.")
            End If
            If Length(data("Mes")) = 0 Then
                ApplicationService.GenerateError("El mes es un dato obligatorio.")
            End If
            If Length(data("IdDiscapacidad")) = 0 Then
                ApplicationService.GenerateError("La discapacidad es un dato obligatorio.")
            End If
        End Sub

        <Task()> Public Shared Sub ValidarMes(ByVal data As DataRow, ByVal services As BE.BusinessProcesses.ServiceProvider)
            If data("Mes") > 12 Then
                ApplicationService.GenerateError("El mes no puede ser mayor que 12.")
            End If
        End Sub

        <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As BE.BusinessProcesses.ServiceProvider)
            If data.RowState = DataRowState.Added Then
                Dim oEmpresaDiscapacidadSexo As New RHEmpresaDiscapacidadSexo
                Dim oDT As DataTable = oEmpresaDiscapacidadSexo.SelOnPrimaryKey(data("IDEmpresa"), data("Año"), data("Mes"), data("IDDiscapacidad")) 'AddNew siempre rellena los miembros de la clave primaria
                If Not oDT Is Nothing AndAlso oDT.Rows.Count > 0 Then
                    ApplicationService.GenerateError("Ya existe este Código en la base de datos.")
                End If
            End If
        End Sub

#End Region

#Region " Funciones "

        ''' <summary>
        ''' Takes its year, month and delete option from datainfoContratosEmpresaDiscapacidad.
        ''' </summary>
        <Task()> Public Shared Sub ContratosEmpresaDiscapacidad(ByVal data As datainfoContratosEmpresaDiscapacidad, ByVal services As BE.BusinessProcesses.ServiceProvider)
            Dim oDTDatosCont As DataTable
            Dim oDatosCon As RHOperarioContrato.dataContratosVigentes
            Dim oHist As New RHEmpresaDiscapacidadSexo
            Dim oDTh As DataTable
            Dim oFil As Filter
            Dim oDT As DataTable
            Dim oDTCon As DataTable
            Dim lstrFiltroH As String
            Dim lstrFiltroM As String
            Dim oRows() As DataRow
            Dim oRowD As DataRow
            Dim oFilE As Filter
            Dim lstrFiltro As String
            Dim lintContM As Integer
            Dim lintContH As Integer

            ' The delete covers every company for that year and month. It runs before the contract
            ' lookup, so it happens even when no contract is then found.
            If data.BorrarDatosExistentes Then
                oFil = New Filter
                oFil.Add("Año", data.Año)
                oFil.Add("Mes", data.Mes)
                oDTh = oHist.Filter(oFil)
                If Not oDTh Is Nothing AndAlso oDTh.Rows.Count > 0 Then
                    oHist.Delete(oDTh)
                End If
            End If

            'Buscamos los contratos vigentes en alguna semana del año y el mes
            oDatosCon = New RHOperarioContrato.dataContratosVigentes(data.Año, data.Mes)
            ' Each operario appears once, through the contract with the latest FechaInicio, so
            ' nobody is counted twice in a month.
            oDTDatosCont = BusinessProcesses.ProcessServer.ExecuteTask(Of RHOperarioContrato.dataContratosVigentes, DataTable)(AddressOf GetContratosVigentesMes, oDatosCon, services)

            If Not oDTDatosCont Is Nothing AndAlso oDTDatosCont.Rows.Count > 0 Then
                'traemos las empresa discapacidad sexo
                oDT = New BE.DataEngine().Filter("vNegEmpDiscSexo", Nothing, , "IdEmpresa, IdDiscapacidad")

                ' The two sex conditions are composed once and appended to each pair's filter
                ' inside the loop.
                lstrFiltroH = New FilterItem("Sexo", enumtfSexo.tfHombre).Compose(New AdoFilterComposer)
                lstrFiltroM = New FilterItem("Sexo", enumtfSexo.tfMujer).Compose(New AdoFilterComposer)

                If Not oDT Is Nothing AndAlso oDT.Rows.Count > 0 Then
                    oRows = oDT.Select()
                    'por cada empresa y discapacidad
                    For Each oRowD In oRows
                        oFilE = New Filter
                        oFilE.Add("IdEmpresa", FilterOperator.Equal, oRowD("IdEmpresa"))
                        oFilE.Add("IdDiscapacidad", FilterOperator.Equal, oRowD("IdDiscapacidad"))
                        ' The result is a DataTable expression, so Compute needs IdEmpresa,
                        ' IdDiscapacidad, Sexo and IdOpContrato columns in the contract table.
                        lstrFiltro = oFilE.Compose(New AdoFilterComposer)
                        'contamos los hombres discapacitados en contratos vigentes en el aento
                        lintContH = oDTDatosCont.Compute("COUNT(IdOpContrato)", lstrFiltro & " and " & lstrFiltroH)
                        'contamos las mujeres discapacitadas en contratos vigentes en el aento
                        lintContM = oDTDatosCont.Compute("COUNT(IdOpContrato)", lstrFiltro & " and " & lstrFiltroM)
                        ' Example: a pair with 3 men and no women gets NumHombres 3 and NumMujeres
                        ' 0, while a pair with 0 and 0 gets no row.
                        If lintContM > 0 Or lintContH > 0 Then 'existen contratos vigentes en las fechas indicadas
                            'creamos tantos registros en la tabl de histórico como combinaciones empresa y discapacidad conten contratos
                            'Creamos el registro en el histórico
                            oDTCon = oHist.AddNewForm
                            oDTCon.Rows(0)("IdEmpresa") = oRowD("IdEmpresa")
                            oDTCon.Rows(0)("Año") = data.Año
                            oDTCon.Rows(0)("Mes") = data.Mes
                            oDTCon.Rows(0)("IdDiscapacidad") = oRowD("IdDiscapacidad")
                            oDTCon.Rows(0)("NumHombres") = lintContH
                            oDTCon.Rows(0)("NumMujeres") = lintContM
                            ' The time of calculation comes from the local clock of the machine
                            ' running this code.
                            oDTCon.Rows(0)("FechaHoraCalculo") = Date.Now
                            oHist.Update(oDTCon)
                        End If
                    Next
                End If


            Else
                ApplicationService.GenerateError("No existe ningún contrato en las fechas indicadas.")
            End If

        End Sub


        ''' <summary>
        ''' Wraps RHOperarioContrato.GetContratosVigentes. It returns Nothing rather than an empty
        ''' table when no contract is found.
        ''' </summary>
        <Task()> Public Shared Function GetContratosVigentesMes(ByVal data As RHOperarioContrato.dataContratosVigentes, ByVal services As BE.BusinessProcesses.ServiceProvider) As DataTable
            Dim oDT As DataTable

            oDT = BusinessProcesses.ProcessServer.ExecuteTask(Of RHOperarioContrato.dataContratosVigentes, DataTable)(AddressOf RHOperarioContrato.GetContratosVigentes, data, services)
            If Not oDT Is Nothing AndAlso oDT.Rows.Count > 0 Then
                Dim oRes As DataTable
                Dim IDOperarioAnterior As String
                Dim oRow As DataRow

                ' Clone copies only the schema, so whole ItemArrays from oDT fit the new rows.
                oRes = oDT.Clone

                IDOperarioAnterior = String.Empty
                ' Rows are sorted by IDOperario, then FechaInicio descending, so the first row of
                ' each operario is its latest contract and the rest are skipped. Example:
                ' contracts starting on the 1st and the 15th keep the one from the 15th.
                For Each oRow In oDT.Select("", "IDOperario,FechaInicio DESC")
                    If IDOperarioAnterior <> oRow("IDOperario") Then
                        oRes.Rows.Add(oRow.ItemArray)
                    End If
                    IDOperarioAnterior = oRow("IDOperario")
                Next
                Return oRes
            Else
                Return Nothing
            End If
        End Function

        <Serializable()> _
        Public Class datainfoContratosEmpresaDiscapacidad
            Public Año As Integer
            Public Mes As Integer
            Public BorrarDatosExistentes As Boolean

            Public Sub New(ByVal Año As Integer, ByVal Mes As Integer)
                Me.Año = Año
                Me.Mes = Mes
            End Sub

        End Class
#End Region


    End Class
End Namespace
