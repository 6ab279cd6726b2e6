' A maintenance form for guarantee lines, built on SimpleMnto, whose text comparisons are
' case-insensitive because of this option. Clicking the btnTexto column of the line grid opens a
' modal text editor for that row's observations. Both grids run required-field checks before a row
' is added or updated. Clearing an unmatched search value wipes its paired description. After a
' new record or any navigation, focus returns to the bank search box.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports System.Drawing
Imports System.ComponentModel

Public Class MntoLineaAval
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Zona Código"

    ' Código de las Observaciones
    Private Sub ManejoObservaciones(ByRef GridObv As Grid)
        ' Only clicks on a data cell or the record navigator go on; clicks on headers or empty
        ' grid space do nothing.
        Select Case GridObv.HitTest()
            Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.RecordNavigator
                Dim oColumn As Janus.Windows.GridEX.GridEXColumn
                oColumn = GridObv.ColumnFromPoint()
                ' ColumnFromPoint can return Nothing, for example on the navigator, so the key is
                ' read only when a column was hit.
                If Not IsNothing(oColumn) Then
                    ' Option Compare Text lets the key match "btnTexto" in any letter case.
                    Select Case oColumn.Key
                        Case "btnTexto"
                            Dim oFormTexto As New FormularioTexto()
                            oFormTexto.Text = "Observaciones Linea Parte de Trabajo"
                            oFormTexto.SoloLectura = False
                            ' Appending String.Empty turns an empty database cell into text, so
                            ' the editor never receives a null value.
                            oFormTexto.Texto = GridObv.Value("Texto") & String.Empty
                            ' Only OK writes the edited text back; Cancel leaves the cell as it
                            ' was.
                            If oFormTexto.ShowDialog() = DialogResult.OK Then
                                Dim strTexto As String
                                strTexto = oFormTexto.Texto
                                GridObv.SetValue("Texto", strTexto)
                            End If
                            ' The dialog is disposed whether it was accepted or not.
                            oFormTexto.Dispose()
                    End Select
                End If
        End Select
    End Sub

#End Region

    Private Sub MntoLineaAval_RecordAdded(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.RecordAdded
        advIDBanco.Focus()
    End Sub

    Private Sub MntoLineaAval_Navigated(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        advIDBanco.Focus()
    End Sub

    Private Sub GridAvalLinea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAvalLinea.Click
        Me.ManejoObservaciones(Me.GridAvalLinea)
    End Sub

    ''' <summary>
    ''' When typed text matches no entry, the ID is set to DBNull and its description blanked, so
    ''' the row never keeps a description for an ID that was rejected; other columns are left
    ''' untouched.
    ''' </summary>
    Private Sub GridAvalLinea_AdvSearchNotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchNotInListEventArgs) Handles GridAvalLinea.AdvSearchNotInList
        Select Case e.Key
            Case "IDObra"
                Me.GridAvalLinea.SetValue("IDObra", DBNull.Value)
                Me.GridAvalLinea.SetValue("DescObra", String.Empty)

            Case "IDAvalClase"
                Me.GridAvalLinea.SetValue("IDAvalClase", DBNull.Value)
                Me.GridAvalLinea.SetValue("DescAvalClase", String.Empty)

            Case "IDAvalEstado"
                Me.GridAvalLinea.SetValue("IDAvalEstado", DBNull.Value)
                Me.GridAvalLinea.SetValue("DescAvalEstado", String.Empty)
        End Select
    End Sub

    ''' <summary>
    ''' The same checks guard both adding and updating. Fields are tested in order: class, project,
    ''' amount, then status. Only the first missing field is reported per attempt. A value counts as
    ''' missing when Length returns zero or less, and the cancel flag takes the message call's
    ''' result.
    ''' </summary>
    Private Sub GridAvalLinea_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridAvalLinea.UpdatingRecord, GridAvalLinea.AddingRecord
        With Me.GridAvalLinea

            If Length(.GetValue("IDAvalClase")) <= 0 Then
                e.Cancel = ExpertisApp.GenerateMessage("La Clase de Aval es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(.GetValue("IDObra")) <= 0 Then
                e.Cancel = ExpertisApp.GenerateMessage("El Número de Obra es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(.GetValue("ImpAval")) <= 0 Then
                e.Cancel = ExpertisApp.GenerateMessage("El Importe del Aval es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(.GetValue("IDAvalEstado")) <= 0 Then
                e.Cancel = ExpertisApp.GenerateMessage("El Estado  del Aval es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Applies the same first-missing-field rule to the interest bands, checking from amount, to
    ''' amount, percentage and minimum in that order.
    ''' </summary>
    Private Sub GridAvalInteres_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridAvalInteres.UpdatingRecord, GridAvalInteres.AddingRecord
        With Me.GridAvalInteres
            If Length(.GetValue("ImporteDesde")) <= 0 Then
                e.Cancel = ExpertisApp.GenerateMessage("El Importe Desde es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(.GetValue("ImporteHasta")) <= 0 Then
                e.Cancel = ExpertisApp.GenerateMessage("El Importe Hasta es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(.GetValue("Porcentaje")) <= 0 Then
                e.Cancel = ExpertisApp.GenerateMessage("El Porcentaje es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Length(.GetValue("Minimo")) <= 0 Then
                e.Cancel = ExpertisApp.GenerateMessage("El Minimo es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End With
    End Sub

End Class
