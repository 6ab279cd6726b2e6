' Lets the user pick one file out of a list of paths supplied by the caller. The caller assigns
' Ficheros before the form loads, since the Load handler builds a grid table from that array. Each
' row shows a path with its creation time and a Check column. Checking one row clears the others.
' Aceptar closes with OK only when exactly one row is checked, after which FileName returns that
' row's path.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports System.IO
Imports Janus.Windows.GridEX

Public Class FrmSelFicheroImportar
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Atributos"
    Private MStrFicheros() As String
#End Region

#Region "Propiedades"

    Public WriteOnly Property Ficheros() As String()
        Set(ByVal value As String())
            MStrFicheros = value
        End Set
    End Property

    Public ReadOnly Property FileName() As String
        Get
            ' Takes the first checked row, so it should be read only after Aceptar has returned
            ' OK, which guarantees exactly one checked row.
            Dim Filas() As DataRow = CType(GrdFicheros.DataSource, DataTable).Select("Check = 1")

            Return CStr(Filas(0)("RutaFichero"))
        End Get
    End Property
#End Region

#Region "Funciones privadas"

    Private Sub LoadData()
        ' With an empty array no DataSource is bound, so Aceptar later finds no table and shows
        ' the warning.
        If MStrFicheros.Length > 0 Then
            Dim dt As New DataTable
            dt.Columns.Add("Check", GetType(Boolean))
            ' New rows start unchecked, so the filter "Check = 1" matches only rows the user
            ' ticked.
            dt.Columns("Check").DefaultValue = False
            dt.Columns.Add("RutaFichero", GetType(String))
            dt.Columns.Add("FechaHora", GetType(Date))
            Dim NewRow As DataRow
            Dim Ruta As String
            Dim File As FileInfo
            For Each Ruta In MStrFicheros
                File = New FileInfo(Ruta)
                NewRow = dt.NewRow
                NewRow("Check") = False
                NewRow("RutaFichero") = Ruta
                NewRow("FechaHora") = File.CreationTime
                dt.Rows.Add(NewRow)
            Next
            GrdFicheros.DataSource = dt
        End If
    End Sub

#End Region

#Region "Eventos"

    Private Sub FrmSelFicheroImportar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
    End Sub

    Private Sub GrdFicheros_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GrdFicheros.UpdatingCell
        Select Case e.Column.Key
            Case "Check"
                ' Only a tick triggers clearing, so unticking a row leaves the others as they are.
                If e.Value = True Then
                    Dim Filas() As DataRow = _
                        CType(GrdFicheros.DataSource, DataTable).Select("RutaFichero <> '" & Replace(Convert.ToString(GrdFicheros.GetValue("RutaFichero")), "'", "''") & "'")
                    Dim Fila As DataRow
                    For Each Fila In Filas
                        Fila("Check") = False
                    Next Fila
                End If
        End Select
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Dim Dt As DataTable = CType(GrdFicheros.DataSource, DataTable)
        Dim Filas() As DataRow = New DataRow() {}
        If Not Dt Is Nothing Then Filas = Dt.Select("Check = 1")
        ' Zero checked rows fall through to the warning.
        If Filas.Length = 1 Then
            Me.DialogResult = DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("No se ha seleccionado ningún fichero.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
