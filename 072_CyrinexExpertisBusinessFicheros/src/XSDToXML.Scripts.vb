Imports System.Text
Imports Cyrinex.Expertis.Engine.DAL

' The scripts of a model that 034's FrmGenScripts chooses: its tables (the model and its layout,
' with their rows) and the procedures and views its layout's expressions name.
Partial Public Class XSDToXML

    Public Enum enumTipoDatoScripts
        tbModelo = 0
        tbProcedimiento = 1
        tbVista = 2
    End Enum

    <Serializable()> _
    Public Class DataProcsViews
        Public IDModelo As String
        Public Check As Boolean
        Public NombreDatos As String
        Public IncluirDatos As Boolean
        Public TipoDatoScripts As enumTipoDatoScripts
        Public Sub New(ByVal IDModelo As String, ByVal Check As Boolean, ByVal NombreDatos As String, ByVal IncluirDatos As Boolean, ByVal TipoDatoScripts As enumTipoDatoScripts)
            Me.IDModelo = IDModelo
            Me.Check = Check
            Me.NombreDatos = NombreDatos
            Me.IncluirDatos = IncluirDatos
            Me.TipoDatoScripts = TipoDatoScripts
        End Sub
    End Class

    ''' <summary>
    ''' The model's tables once (GenerateScripts of the model), then the definition of each chosen
    ''' procedure and view, as the database keeps it.
    ''' </summary>
    <Task()> _
    Public Shared Function GenerateScripts(ByVal data As List(Of DataProcsViews), ByVal services As ServiceProvider) As String
        Dim sb As New StringBuilder
        Dim modelo As DataProcsViews = data.Find(Function(d) d.TipoDatoScripts = enumTipoDatoScripts.tbModelo)
        If modelo IsNot Nothing Then sb.Append(ProcessServer.ExecuteTask(Of String, String)(AddressOf GenerateScripts, modelo.IDModelo, services))
        For Each d As DataProcsViews In data
            If d.TipoDatoScripts = enumTipoDatoScripts.tbModelo Then Continue For
            ' The object's name as the database keeps it may differ in case from the layout's.
            Dim cmd As System.Data.Common.DbCommand = AdminData.GetCommand()
            If d.TipoDatoScripts = enumTipoDatoScripts.tbVista Then
                cmd.CommandText = "SELECT VIEW_DEFINITION FROM INFORMATION_SCHEMA.VIEWS WHERE UPPER(TABLE_NAME) = UPPER(@nombre)"
            Else
                cmd.CommandText = "SELECT ROUTINE_DEFINITION FROM INFORMATION_SCHEMA.ROUTINES WHERE UPPER(ROUTINE_NAME) = UPPER(@nombre)"
            End If
            Dim p As System.Data.Common.DbParameter = cmd.CreateParameter()
            p.ParameterName = "@nombre"
            p.Value = d.NombreDatos
            cmd.Parameters.Add(p)
            Dim definicion As Object = AdminData.Execute(cmd, ExecuteCommand.ExecuteScalar)
            sb.AppendLine()
            If definicion Is Nothing OrElse IsDBNull(definicion) Then
                sb.AppendLine("-- " & d.NombreDatos & ": no existe en la base de datos")
            Else
                sb.AppendLine(CStr(definicion))
                sb.AppendLine("GO")
            End If
        Next
        Return sb.ToString
    End Function

End Class
