' Filters a maintenance form's query of article–supplier records by the chosen article, supplier
' and two yes/no quality flags. On load, both flag combos are filled from the enumBoolean view and
' start at enumBNone. QueryExecuting then reads the pickers and combos to build the query filter.
' FilterCleared empties the pickers and resets the combos, so the next query starts from those
' cleared values.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DN
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Calidad

Public Class CICCArticuloProveedor
    Inherits CIMnto

    Private Sub CICCArticuloProveedor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadEnumDatos()
    End Sub

    Private Sub LoadEnumDatos()
        ' Each combo offers the three enumBoolean choices, so a flag can be required true,
        ' required false, or left out of the filter.
        Me.CmbCertificadoCalidad.DataSource = Cyrinex.Expertis.Engine.UI.EnumData.EnumView("enumBoolean")
        Me.CmbCertificadoCalidad.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.enumBNone

        Me.CmbControlCalidad.DataSource = Cyrinex.Expertis.Engine.UI.EnumData.EnumView("enumBoolean")
        Me.CmbControlCalidad.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.enumBNone
    End Sub

    Private Sub CICCArticuloProveedor_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Value, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.AdvProveedor.Value, FilterType.String)

        ' Only enumBTrue or enumBFalse adds a condition; any other value, such as enumBNone,
        ' leaves CertificadoCalidad unfiltered.
        Select Case CmbCertificadoCalidad.Value
            Case enumBoolean.enumBTrue
                e.Filter.Add("CertificadoCalidad", FilterOperator.Equal, True)
            Case enumBoolean.enumBFalse
                e.Filter.Add("CertificadoCalidad", FilterOperator.Equal, False)
        End Select

        ' Follows the same rule as the certificate combo, for ControlCalidad.
        Select Case CmbControlCalidad.Value
            Case enumBoolean.enumBTrue
                e.Filter.Add("ControlCalidad", FilterOperator.Equal, True)
            Case enumBoolean.enumBFalse
                e.Filter.Add("ControlCalidad", FilterOperator.Equal, False)
        End Select
    End Sub

    Private Sub CICCArticuloProveedor_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.AdvProveedor.Value = Nothing
        Me.AdvProveedor.Text = String.Empty
        Me.AdvArticulo.Value = Nothing
        Me.AdvArticulo.Text = String.Empty

        ' The combos are reset to the raw value 2, not to the named enumBNone that LoadEnumDatos
        ' uses.
        Me.CmbCertificadoCalidad.Value = 2
        Me.CmbControlCalidad.Value = 2
    End Sub
End Class
