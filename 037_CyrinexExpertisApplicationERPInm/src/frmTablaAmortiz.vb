' Shows a read-only grid with the amortization schedule of one element, one row per year, and a
' drop-down that breaks a chosen year's amortization into months. When the form loads, LoadDatos
' runs through a progress form and fills MDtAmort for the element in MStrIdElemento. The grid is
' then bound to that table. Opening the drop-down on one of the four amortization columns calls
' ObtenerAmortMens with the row's year and the matching type. That method parses a packed monthly
' string from the year's row into MDtAmortMes and binds it to the "jngAmortMes" drop-down.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio


Public Class frmTablaAmortiz
    Inherits FormBase

    ''' <summary>
    ''' Holds the month table last bound to the drop-down. Each call of ObtenerAmortMens with a
    ''' non-zero year replaces it with a fresh copy.
    ''' </summary>
    Dim MDtAmortMes As DataTable = New DataTable
    ''' <summary>
    ''' Holds the yearly schedule returned by LoadDatos. It is the grid's data source and the source
    ''' that ObtenerAmortMens parses.
    ''' </summary>
    Dim MDtAmort As DataTable = New DataTable
    ''' <summary>
    ''' Must be set through IdElemento before the form loads, because the Load handler passes it to
    ''' LoadDatos.
    ''' </summary>
    Private MStrIdElemento As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Public Property IdElemento() As String
        Get
            Return MStrIdElemento
        End Get
        Set(ByVal Value As String)
            MStrIdElemento = Value
        End Set
    End Property

    Private Sub LoadDatos()
        ' Runs the business call through ExpertisApp.ExecuteTask, passing the element id and
        ' getting back the simulated amortization rows.
        MDtAmort = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf ElementoAmortizable.GetAmortizacionElementoSimulacion, MStrIdElemento)
    End Sub

    ''' <summary>
    ''' Does nothing when the year is 0, so the drop-down keeps whatever it was bound to before.
    ''' </summary>
    Private Sub ObtenerAmortMens(ByVal IntAño As Integer, ByVal EnTipo As Business.BusinessEnum.enTipoAmort)
        Dim DtAnual As DataTable, dtTemp As DataTable, StrNombre As String, StrAmort As String, drAnual() As DataRow
        If IntAño <> 0 Then
            DtAnual = MDtAmort
            StrAmort = String.Empty
            If Not DtAnual Is Nothing AndAlso DtAnual.Rows.Count > 0 Then
                ' Only the first row for the year is read.
                drAnual = DtAnual.Select("Año=" & IntAño)
                Select Case EnTipo
                    Case Business.BusinessEnum.enTipoAmort.Contable
                        ' Each type reads its own packed monthly column from the year row.
                        StrAmort = Nz(drAnual(0).Item("AmortContableMensual"), 0)
                    Case Business.BusinessEnum.enTipoAmort.Fiscal
                        StrAmort = Nz(drAnual(0).Item("AmortFiscalMensual"), 0)
                    Case Business.BusinessEnum.enTipoAmort.Tecnica
                        StrAmort = Nz(drAnual(0).Item("AmortTecnicaMensual"), 0)
                    Case Business.BusinessEnum.enTipoAmort.Realizada
                        StrAmort = Nz(drAnual(0).Item("AmortRealizadaMensual"), 0)
                End Select
            End If
            ' dtTemp is created on every non-zero year, so the drop-down is bound to an empty
            ' table when no monthly string was found.
            dtTemp = New DataTable
            dtTemp.Columns.Add("iMes", GetType(Integer))
            dtTemp.Columns.Add("Mes", GetType(String))
            dtTemp.Columns.Add("Amortizacion", GetType(String))

            If StrAmort.Length > 0 Then
                For i As Integer = 1 To 12
                    Dim dr As DataRow = dtTemp.NewRow
                    StrNombre = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(i - 1)
                    ' Capitalises the culture's month name, so "enero" becomes "Enero".
                    StrNombre = StrNombre.Substring(0, 1).ToUpper() + StrNombre.Substring(1, StrNombre.Length - 1)
                    ' When the string has a "Mes1" key, the month number and the "Amortizacion1"
                    ' amount come from the string, and so on for each month.
                    If GetPropertyValue(StrAmort, "Mes" & i, ";") <> String.Empty Then
                        dr("iMes") = GetPropertyValue(StrAmort, "Mes" & i, ";")
                        dr("Mes") = StrNombre
                        dr("Amortizacion") = GetPropertyValue(StrAmort, "Amortizacion" & i, ";")
                    Else
                        ' When the key is missing, the row keeps month i with an empty amount.
                        dr("iMes") = i
                        dr("Mes") = StrNombre
                    End If
                    dtTemp.Rows.Add(dr)
                Next
            End If
            If Not dtTemp Is Nothing Then
                MDtAmortMes = dtTemp.Copy
                GridAmortizaciones.DropDowns("jngAmortMes").SetDataBinding(MDtAmortMes, "")
            Else
                GridAmortizaciones.DropDowns("jngAmortMes").SetDataBinding(Nothing, "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Walks a separator-delimited list of name=value entries and returns the whole first entry
    ''' whose trimmed name matches, ignoring case. It returns Nothing when no entry matches or the
    ''' input is Nothing.
    ''' </summary>
    Private Function GetProperty(ByVal strPropertiesString As String, ByVal strPropertyName As String, _
                                 Optional ByVal strListSeparator As String = ";") As String
        Dim objPos As Object
        Dim objSeparatorPos As Object
        Dim intLength As Integer
        Dim intSeparatorLength As Integer
        Dim strProperty As String
        Dim strName As String
        GetProperty = Nothing
        If Not strPropertiesString Is Nothing Then
            objPos = 0
            intLength = strPropertiesString.Length
            intSeparatorLength = strListSeparator.Length
            Do While objPos <= intLength
                objSeparatorPos = strPropertiesString.IndexOf(strListSeparator, objPos)
                If objSeparatorPos = -1 Then
                    strProperty = strPropertiesString.Substring(objPos)
                Else
                    strProperty = strPropertiesString.Substring(objPos, objSeparatorPos - objPos)
                End If
                objSeparatorPos = strProperty.IndexOf("=", 0)
                If objSeparatorPos > -1 Then
                    strName = strProperty.Substring(0, objSeparatorPos).Trim
                    If String.Compare(strName, strPropertyName, True) = 0 Then
                        Return strProperty
                    End If
                End If
                ' Skips past the entry and its separator. For "Mes1=1;Amortizacion1=100", the
                ' position moves from 0 to 7, which is where "Amortizacion1=100" starts.
                objPos = objPos + strProperty.Length + intSeparatorLength
            Loop
        End If

    End Function
	
    ''' <summary>
    ''' Returns the trimmed text after the first "=" of the matching entry, for example "100" from
    ''' "Amortizacion1= 100 ". It returns String.Empty when the name is absent.
    ''' </summary>
    Private Function GetPropertyValue(ByVal strPropertiesString As String, _
                                      ByVal strPropertyName As String, _
                                      Optional ByVal strListSeparator As String = ";") As String
        Dim strProperty As String
        Dim objPos As Object
        strProperty = GetProperty(strPropertiesString, strPropertyName, strListSeparator)
        If Not strProperty Is Nothing Then
            If strProperty.Length > 0 Then
                objPos = strProperty.IndexOf("=", 0)
                If objPos > -1 Then
                    Return strProperty.Substring(objPos + 1).Trim
                End If
            End If
        End If
        Return String.Empty
    End Function

    Private Sub frmTablaAmortiz_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strText As String
        Dim strTitle As String
        Dim frmProgress As CommonClasses.FrmProgresoProceso
        If Not DesignMode Then
            strText = "La Generación de Tabla de Amortizaciones se está procesando, el proceso tardará unos minutos."
            strTitle = "Calculando Amortizaciones"
            frmProgress = New CommonClasses.FrmProgresoProceso
            ' The progress form is given LoadDatos to run. MDtAmort is then checked before
            ' binding.
            frmProgress.Start(AddressOf LoadDatos, strText, strTitle)
            If Not MDtAmort Is Nothing Then
                GridAmortizaciones.DataSource = MDtAmort
                GridAmortizaciones.Refetch()
                GridAmortizaciones.ViewName = " "
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub GridAmortizaciones_DropDown(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridAmortizaciones.DropDown
        ' Reads the year of the current grid row, which selects the row that ObtenerAmortMens
        ' parses.
        Dim IntAño As Integer = GridAmortizaciones.GetValue("Año")
        Select Case e.Column.Key
            Case "AmortContable"
                ObtenerAmortMens(IntAño, Business.BusinessEnum.enTipoAmort.Contable)
            Case "AmortTecnica"
                ObtenerAmortMens(IntAño, Business.BusinessEnum.enTipoAmort.Tecnica)
            Case "AmortFiscal"
                ObtenerAmortMens(IntAño, Business.BusinessEnum.enTipoAmort.Fiscal)
            Case "AmortRealizada"
                ObtenerAmortMens(IntAño, Business.BusinessEnum.enTipoAmort.Realizada)
        End Select
    End Sub

    Private Sub GridAmortizaciones_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridAmortizaciones.UpdatingCell
        ' Cancelling every cell update keeps the grid read-only.
        e.Cancel = True
    End Sub

    Private Sub GridAmortizaciones_DropDownHide(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.DropDownHideEventArgs) Handles GridAmortizaciones.DropDownHide
        If e.ValueSelected Then
            ' Picking a month in the drop-down would otherwise start an edit on the cell, so the
            ' edit is discarded.
            GridAmortizaciones.CancelCurrentEdit()
        End If
    End Sub
End Class
