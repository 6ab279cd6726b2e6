' Shared helpers for the ERP screens live here: reopening a maintenance form, building a label
' table from grid rows, showing a text dialog and applying a grid format. GenerarEtiquetas turns
' rows from a caller's DataTable into label rows, after a run of blank placeholder rows. Option
' Compare Text makes string comparisons in this module case-insensitive.
Option Compare Text

Imports System.IO.Path
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI.WinControls

Public Module General

    ''' <summary>
    ''' An open instance of the program is closed first, so the form always opens fresh with the
    ''' given filter and parameters rather than keeping the state of the earlier one.
    ''' </summary>
    Public Sub CargarMantenimiento(ByVal strIDPrograma As String, Optional ByVal ofilter As IFilter = Nothing, Optional ByVal parametros As Hashtable = Nothing)
        If ExpertisApp.IsFormOpen(strIDPrograma) Then ExpertisApp.CloseForm(strIDPrograma)
        ExpertisApp.OpenForm(strIDPrograma, ofilter, parametros, Nothing)
    End Sub

#Region "Etiquetas"

    ''' <summary>
    ''' The chosen value decides which address columns GenerarEtiquetas reads from the grid.
    ''' </summary>
    Public Enum enumTipoDirecEnvio
        enumTipoDirecEnvioEmpresa
        enumTipoDirecEnvioPersona
    End Enum

    ''' <summary>
    ''' intPosicion blank rows come first, then NEtiquetas copies of each grid row. For example,
    ''' intPosicion 2 and one row with NEtiquetas 3 gives 5 rows, and the first 2 have Vacio True.
    ''' </summary>
    Public Function GenerarEtiquetas(ByVal intPosicion As Integer, ByVal dtGrid As DataTable, ByVal IntTipo As enumTipoDirecEnvio) As DataTable
        Dim dtEtiquetas As New DataTable
        Dim drEtiqueta As DataRow
        Dim drGrid As DataRow

        dtEtiquetas.Columns.Add("IDEmpresa", GetType(String))
        dtEtiquetas.Columns.Add("DescEmpresa", GetType(String))
        dtEtiquetas.Columns.Add("RazonSocial", GetType(String))
        dtEtiquetas.Columns.Add("CodPostal", GetType(String))
        dtEtiquetas.Columns.Add("Direccion", GetType(String))
        dtEtiquetas.Columns.Add("Poblacion", GetType(String))
        dtEtiquetas.Columns.Add("Provincia", GetType(String))
        dtEtiquetas.Columns.Add("DescPais", GetType(String))
        dtEtiquetas.Columns.Add("Extranjero", GetType(Boolean))
        dtEtiquetas.Columns.Add("Vacio", GetType(Boolean))
        dtEtiquetas.Columns.Add("Tratamiento", GetType(String))
        dtEtiquetas.Columns.Add("Nombre", GetType(String))
        dtEtiquetas.Columns.Add("Apellido1", GetType(String))
        dtEtiquetas.Columns.Add("Apellido2", GetType(String))

        Dim intI, intIEtiquetas As Integer

        ' A zero or negative intPosicion adds no blank rows.
        For intI = 0 To intPosicion - 1
            drEtiqueta = dtEtiquetas.NewRow
            drEtiqueta("Vacio") = True
            dtEtiquetas.Rows.Add(drEtiqueta)
        Next

        If Not dtGrid Is Nothing AndAlso dtGrid.Rows.Count > 0 Then
            For Each drGrid In dtGrid.Rows
                'Control del número de etiquetas a generar
                If (IsDBNull(drGrid("NEtiquetas"))) Then drGrid("NEtiquetas") = 1

                ' The counter is not used inside the loop; it only repeats the row. NEtiquetas of
                ' 0 or less gives no labels for that row. A DBNull count is first written back as
                ' 1 into the caller's own grid row.
                For intIEtiquetas = CInt(drGrid("NEtiquetas")) To 1 Step -1
                    drEtiqueta = dtEtiquetas.NewRow
                    drEtiqueta("IDEmpresa") = drGrid("IDEmpresa")
                    drEtiqueta("DescEmpresa") = drGrid("DescEmpresa")
                    drEtiqueta("RazonSocial") = drGrid("RazonSocial")
                    ' Each column named in the chosen branch must exist in dtGrid. With the
                    ' Empresa type, Tratamiento, Nombre and the surnames stay DBNull.
                    Select Case IntTipo
                        Case enumTipoDirecEnvio.enumTipoDirecEnvioEmpresa
                            drEtiqueta("CodPostal") = drGrid("CodPostal")
                            drEtiqueta("Direccion") = drGrid("Direccion")
                            drEtiqueta("Poblacion") = drGrid("Poblacion")
                            drEtiqueta("Provincia") = drGrid("Provincia")
                        Case enumTipoDirecEnvio.enumTipoDirecEnvioPersona
                            drEtiqueta("CodPostal") = drGrid("CodPostalPersona")
                            drEtiqueta("Direccion") = drGrid("DireccionPersona")
                            drEtiqueta("Poblacion") = drGrid("PoblacionPersona")
                            drEtiqueta("Provincia") = drGrid("ProvinciaPersona")
                            drEtiqueta("Tratamiento") = drGrid("Tratamiento")
                            drEtiqueta("Nombre") = drGrid("Nombre")
                            drEtiqueta("Apellido1") = drGrid("Apellido1")
                            drEtiqueta("Apellido2") = drGrid("Apellido2")
                    End Select
                    drEtiqueta("DescPais") = drGrid("DescPais")
                    ' Nz turns DBNull into 0, so a missing value means not foreign and any nonzero
                    ' value means foreign.
                    If Nz(drGrid("Extranjero"), 0) = 0 Then
                        drEtiqueta("Extranjero") = False
                    Else
                        drEtiqueta("Extranjero") = True
                    End If

                    ' Vacio False marks a real label, unlike the leading placeholder rows.
                    drEtiqueta("Vacio") = False
                    dtEtiquetas.Rows.Add(drEtiqueta)
                Next
            Next
        End If

        Return dtEtiquetas
    End Function

#End Region

    ''' <summary>
    ''' The dialog is modal. The text is read back however the dialog was closed, so a cancelled
    ''' edit still returns its current text.
    ''' </summary>
    Public Function AbrirFormObservaciones(ByVal strTexto As String, Optional ByVal blnSoloLectura As Boolean = True, Optional ByVal Caption As String = Nothing) As String
        Dim frm As New FormularioTexto()
        If Caption IsNot Nothing Then frm.Text = Caption
        frm.Texto = strTexto
        frm.SoloLectura = blnSoloLectura
        frm.ShowDialog()
        frm.Dispose()

        Return frm.Texto
    End Function
    Public Sub LoadFormatosEstadoVenta(ByVal Grid As Cyrinex.Expertis.Engine.UI.Grid)
        ' Applies the EstadoProduccion format type to the grid, with True passed as the third
        ' argument.
        GridFormatStyle.CrearFormatos(Grid, GridFormatStyle.TipoFormato.EstadoProduccion, True)
    End Sub
End Module
