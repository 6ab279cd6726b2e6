' Manages rows of the section/trade table keyed by company, section and trade, and builds a risk
' map for those keys. Saving runs the base validation tasks, then a required-field check, then a
' duplicate-key check that applies only to new rows. A business rule on IDSeccion keeps
' DescSeccion in step with the section table. GetMapaDeRiesgo reads one view for the keys, adds
' fifty pairs of risk columns, and fills them row by row from a second view queried once per key.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Expertis.Business.RH
Public Class RHSeccionOficio
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Entity name handed to the base helper, which uses it for this class's own reads and writes,
    ''' such as SelOnPrimaryKey.
    ''' </summary>
    Private Const cnEntidad As String = "tbRHSeccionOficio"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' The base tasks are registered first, then the two checks below, so the required-field check
    ''' is added before the duplicate-key check.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Each of the three key columns must have a non-empty value; the key lookup in
    ''' ValidarClavePrimaria uses the same three columns.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDEmpresa")) = 0 Then ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
        If Length(data("IDSeccion")) = 0 Then ApplicationService.GenerateError("La Sección es un dato obligatorio.")
        If Length(data("IDOficio")) = 0 Then ApplicationService.GenerateError("El Oficio es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only inserted rows are checked, because an existing row that is modified would otherwise
        ' find its own key already stored.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable
            ' A fresh instance reads the store by the full three-part key; any returned row means
            ' the key is taken. A Nothing result is treated the same as an empty table.
            dt = New RHSeccionOficio().SelOnPrimaryKey(data("IDEmpresa"), data("IDSeccion"), data("IDOficio"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("Ya existe este Código en la base de datos.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Serializable parameter for GetMapaDeRiesgo. A field with zero length adds no filter, so two
    ''' empty fields select every row of the view.
    ''' </summary>
    <Serializable()> _
    Public Class datainfoMapaDeRiesgo
        Public IDEmpresa As String
        Public IDSeccion As String

        Public Sub New(ByVal IDEmpresa As String, ByVal IDSeccion As String)
            Me.IDEmpresa = IDEmpresa
            Me.IDSeccion = IDSeccion
        End Sub

    End Class

    ''' <summary>
    ''' Returns one row per company/section/trade key, with columns R01 to R50 set to "X" and R01N
    ''' to R50N holding the detail value wherever the second view has a value for that risk number.
    ''' </summary>
    <Task()> Public Shared Function GetMapaDeRiesgo(ByVal data As datainfoMapaDeRiesgo, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter

        If Length(data.IDEmpresa) > 0 Then f.Add("IDEmpresa", FilterOperator.Equal, data.IDEmpresa)
        If Length(data.IDSeccion) > 0 Then f.Add("IDSeccion", FilterOperator.Equal, data.IDSeccion)

        Dim dt As DataTable
        ' The rows are sorted by the three key columns. The view must expose IDOficio, because the
        ' loop below reads it from every row.
        dt = New DataEngine().Filter("vCIRHMapaRiesgos", f, , "IDEmpresa, IDSeccion, IDOficio")
        Dim cont As Integer
        ' Builds two-digit names: cont 7 gives "R07" and "R07N", and cont 12 gives "R12" and
        ' "R12N". The loop adds 100 string columns. DataColumnCollection.Add rejects a duplicate
        ' name, so the first view must not already return any of these columns.
        For cont = 1 To 50
            Dim NomColumn As String
            If cont < 10 Then
                NomColumn = "R0" & CStr(cont)
            Else
                NomColumn = "R" & CStr(cont)
            End If
            dt.Columns.Add(NomColumn, GetType(String))
            dt.Columns.Add(NomColumn & "N", GetType(String))
        Next

        Dim dr As DataRow
        Dim rw As DataRow
        ' Select with no arguments returns every row as an array. The loop only writes values into
        ' existing rows and adds or removes none.
        For Each dr In dt.Select
            ' Builds a new filter for each map row from that row's three key values, so the second
            ' view is queried once per key.
            Dim F_Riesgo As New Cyrinex.Expertis.Engine.Filter
            F_Riesgo.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDEmpresa", dr("IDEmpresa")))
            F_Riesgo.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDSeccion", dr("IDSeccion")))
            F_Riesgo.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDOficio", dr("IDOficio")))
            ' The detail rows come from a different view than the map rows, read through
            ' General.FilterConProfiler under the "RHSeccionOficio" name.
            Dim dtRiesgos As DataTable = General.FilterConProfiler("RHSeccionOficio", "vCIRHMapaDeRiesgos", F_Riesgo)
            ' A key can match several detail rows. Once a marker is set to "X" it stays set, while
            ' its N column is overwritten by each later non-empty value. For example, R03 values
            ' "a" then "b" leave R03N = "b", and "a" then empty leave R03N = "a".
            For Each rw In dtRiesgos.Rows
                ' The fifty blocks differ only in their number, so the detail view must expose
                ' every column from R01 to R50. An empty or null value leaves both target columns
                ' unchanged.
                If Length(rw("R01")) > 0 Then
                    dr("R01") = "X"
                    dr("R01N") = rw("R01")
                End If
                If Length(rw("R02")) > 0 Then
                    dr("R02") = "X"
                    dr("R02N") = rw("R02")
                End If
                If Length(rw("R03")) > 0 Then
                    dr("R03") = "X"
                    dr("R03N") = rw("R03")
                End If
                If Length(rw("R04")) > 0 Then
                    dr("R04") = "X"
                    dr("R04N") = rw("R04")
                End If
                If Length(rw("R05")) > 0 Then
                    dr("R05") = "X"
                    dr("R05N") = rw("R05")
                End If
                If Length(rw("R06")) > 0 Then
                    dr("R06") = "X"
                    dr("R06N") = rw("R06")
                End If
                If Length(rw("R07")) > 0 Then
                    dr("R07") = "X"
                    dr("R07N") = rw("R07")
                End If
                If Length(rw("R08")) > 0 Then
                    dr("R08") = "X"
                    dr("R08N") = rw("R08")
                End If
                If Length(rw("R09")) > 0 Then
                    dr("R09") = "X"
                    dr("R09N") = rw("R09")
                End If
                If Length(rw("R10")) > 0 Then
                    dr("R10") = "X"
                    dr("R10N") = rw("R10")
                End If
                If Length(rw("R11")) > 0 Then
                    dr("R11") = "X"
                    dr("R11N") = rw("R11")
                End If
                If Length(rw("R12")) > 0 Then
                    dr("R12") = "X"
                    dr("R12N") = rw("R12")
                End If
                If Length(rw("R13")) > 0 Then
                    dr("R13") = "X"
                    dr("R13N") = rw("R13")
                End If
                If Length(rw("R14")) > 0 Then
                    dr("R14") = "X"
                    dr("R14N") = rw("R14")
                End If
                If Length(rw("R15")) > 0 Then
                    dr("R15") = "X"
                    dr("R15N") = rw("R15")
                End If
                If Length(rw("R16")) > 0 Then
                    dr("R16") = "X"
                    dr("R16N") = rw("R16")
                End If
                If Length(rw("R17")) > 0 Then
                    dr("R17") = "X"
                    dr("R17N") = rw("R17")
                End If
                If Length(rw("R18")) > 0 Then
                    dr("R18") = "X"
                    dr("R18N") = rw("R18")
                End If
                If Length(rw("R19")) > 0 Then
                    dr("R19") = "X"
                    dr("R19N") = rw("R19")
                End If
                If Length(rw("R20")) > 0 Then
                    dr("R20") = "X"
                    dr("R20N") = rw("R20")
                End If
                If Length(rw("R21")) > 0 Then
                    dr("R21") = "X"
                    dr("R21N") = rw("R21")
                End If
                If Length(rw("R22")) > 0 Then
                    dr("R22") = "X"
                    dr("R22N") = rw("R22")
                End If
                If Length(rw("R23")) > 0 Then
                    dr("R23") = "X"
                    dr("R23N") = rw("R23")
                End If
                If Length(rw("R24")) > 0 Then
                    dr("R24") = "X"
                    dr("R24N") = rw("R24")
                End If
                If Length(rw("R25")) > 0 Then
                    dr("R25") = "X"
                    dr("R25N") = rw("R25")
                End If
                If Length(rw("R26")) > 0 Then
                    dr("R26") = "X"
                    dr("R26N") = rw("R26")
                End If
                If Length(rw("R27")) > 0 Then
                    dr("R27") = "X"
                    dr("R27N") = rw("R27")
                End If
                If Length(rw("R28")) > 0 Then
                    dr("R28") = "X"
                    dr("R28N") = rw("R28")
                End If
                If Length(rw("R29")) > 0 Then
                    dr("R29") = "X"
                    dr("R29N") = rw("R29")
                End If
                If Length(rw("R30")) > 0 Then
                    dr("R30") = "X"
                    dr("R30N") = rw("R30")
                End If
                If Length(rw("R31")) > 0 Then
                    dr("R31") = "X"
                    dr("R31N") = rw("R31")
                End If
                If Length(rw("R32")) > 0 Then
                    dr("R32") = "X"
                    dr("R32N") = rw("R32")
                End If
                If Length(rw("R33")) > 0 Then
                    dr("R33") = "X"
                    dr("R33N") = rw("R33")
                End If
                If Length(rw("R34")) > 0 Then
                    dr("R34") = "X"
                    dr("R34N") = rw("R34")
                End If
                If Length(rw("R35")) > 0 Then
                    dr("R35") = "X"
                    dr("R35N") = rw("R35")
                End If
                If Length(rw("R36")) > 0 Then
                    dr("R36") = "X"
                    dr("R36N") = rw("R36")
                End If
                If Length(rw("R37")) > 0 Then
                    dr("R37") = "X"
                    dr("R37N") = rw("R37")
                End If
                If Length(rw("R38")) > 0 Then
                    dr("R38") = "X"
                    dr("R38N") = rw("R38")
                End If
                If Length(rw("R39")) > 0 Then
                    dr("R39") = "X"
                    dr("R39N") = rw("R39")
                End If
                If Length(rw("R40")) > 0 Then
                    dr("R40") = "X"
                    dr("R40N") = rw("R40")
                End If
                If Length(rw("R41")) > 0 Then
                    dr("R41") = "X"
                    dr("R41N") = rw("R41")
                End If
                If Length(rw("R42")) > 0 Then
                    dr("R42") = "X"
                    dr("R42N") = rw("R42")
                End If
                If Length(rw("R43")) > 0 Then
                    dr("R43") = "X"
                    dr("R43N") = rw("R43")
                End If
                If Length(rw("R44")) > 0 Then
                    dr("R44") = "X"
                    dr("R44N") = rw("R44")
                End If
                If Length(rw("R45")) > 0 Then
                    dr("R45") = "X"
                    dr("R45N") = rw("R45")
                End If
                If Length(rw("R46")) > 0 Then
                    dr("R46") = "X"
                    dr("R46N") = rw("R46")
                End If
                If Length(rw("R47")) > 0 Then
                    dr("R47") = "X"
                    dr("R47N") = rw("R47")
                End If
                If Length(rw("R48")) > 0 Then
                    dr("R48") = "X"
                    dr("R48N") = rw("R48")
                End If
                If Length(rw("R49")) > 0 Then
                    dr("R49") = "X"
                    dr("R49N") = rw("R49")
                End If
                If Length(rw("R50")) > 0 Then
                    dr("R50") = "X"
                    dr("R50N") = rw("R50")
                End If
            Next
        Next
        ' Risk numbers with no detail value keep DBNull in both their marker column and their N
        ' column.
        Return dt
    End Function

    ''' <summary>
    ''' IDSeccion is the only column with a business rule; a change to it runs ObtenerDescSeccion.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim br As New BusinessRules()
        br.Add("IDSeccion", AddressOf ObtenerDescSeccion)
        Return br
    End Function

    ''' <summary>
    ''' Clearing the section also clears DescSeccion. If IDEmpresa is empty, DescSeccion keeps its
    ''' previous value, because the section key needs both parts.
    ''' </summary>
    <Task()> Public Shared Sub ObtenerDescSeccion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If Length(data.Current("IDEmpresa")) > 0 Then
                Dim dt As DataTable
                ' Looks up the section by company and the new section value; if nothing is found,
                ' DescSeccion becomes DBNull instead of keeping a stale description.
                dt = New RHSeccion().SelOnPrimaryKey(data.Current("IDEmpresa"), data.Value)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    data.Current("DescSeccion") = dt.Rows(0)("DescSeccion")
                Else
                    data.Current("DescSeccion") = DBNull.Value
                End If
            End If
        Else
            data.Current("DescSeccion") = DBNull.Value
        End If
    End Sub

End Class
End Namespace
