' Loads records, narrowed to one IdLineaPrograma when a caller has set it, and binds them to the
' jsGridMod grid.
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine

<Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Globalization", "CA1300")> _
Public Class FrmMod

#Region " Campos "
    Private mstrIdLineaPrograma As String
#End Region

#Region " Propiedades "

    ''' <summary>
    ''' Must be set before the form loads, because only the Load handler reads it.
    ''' </summary>
    Public WriteOnly Property IDLineaPrograma() As String
        Set(ByVal Value As String)
            mstrIdLineaPrograma = Value
        End Set
    End Property

#End Region

    Private Sub FrmMod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty value leaves FilterCriteria untouched; otherwise the filter is set before
        ' RetrieveData runs.
        If Not [Global].IsEmptyValue(mstrIdLineaPrograma) Then
            Dim fFiltro As New Filter
            fFiltro.Add(New StringFilterItem("IdLineaPrograma", mstrIdLineaPrograma))
            Me.FilterCriteria = fFiltro
        End If
        RetrieveData(DataProviderActions.Custom, Nothing, Nothing)

        Me.jsGridMod.DataSource = CurrentData()
    End Sub
End Class
