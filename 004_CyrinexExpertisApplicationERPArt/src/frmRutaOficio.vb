' A modal dialog that shows and edits the grid rows belonging to one IDRutaOp, with an operation
' id and description shown in labels. The caller sets the four properties, then calls LoadMain,
' which applies the read-only flag to the grid, filters it to that IDRutaOp and returns the dialog
' result. OK saves only when the grid's DataTable holds pending changes. Option Compare Text makes
' string comparisons here, such as column keys, case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosGeneralesComunes
Imports Cyrinex.Expertis.Business.Constantes
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Public Class frmRutaOficio
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Private MBlnReadOnly As Boolean
    Private MLngIDRutaOp As Long
    Private MStrIDOper As String
    Private MStrDescOper As String

    Public Property SoloLectura() As Boolean
        Get
            Return MBlnReadOnly
        End Get
        Set(ByVal Value As Boolean)
            MBlnReadOnly = Value
        End Set
    End Property

    Public Property IDRutaOp() As Long
        Get
            Return MLngIDRutaOp
        End Get
        Set(ByVal Value As Long)
            MLngIDRutaOp = Value
        End Set
    End Property

    Public Property IDOperacion() As String
        Get
            Return MStrIDOper
        End Get
        Set(ByVal Value As String)
            MStrIDOper = Value
        End Set
    End Property
    Public Property DescOperacion() As String
        Get
            Return MStrDescOper
        End Get
        Set(ByVal Value As String)
            MStrDescOper = Value
        End Set
    End Property

    Public Function LoadMain() As DialogResult

        Me.lblIdOperacion.Text = MStrIDOper
        Me.LblOperacion.Text = MStrDescOper

        With Me.jsRutaOficio
            Dim ibPermitir As Janus.Windows.UI.InheritableBoolean
            ' A read-only dialog gets False for adding, editing and deleting alike, and otherwise
            ' True for all three.
            ibPermitir = IIf(MBlnReadOnly = False, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
            .AllowAddNew = ibPermitir
            .AllowEdit = ibPermitir
            .AllowDelete = ibPermitir

            ' New rows take the current IDRutaOp, so they match the filter applied next.
            .Columns("IDRutaOp").DefaultValue = MLngIDRutaOp

            .ReQuery(New FilterItem("IDRutaOp", FilterOperator.Equal, MLngIDRutaOp))

        End With

        Return MyBase.ShowDialog
    End Function

    ''' <summary>
    ''' Once an IDOficio cell holds a value, its edit is cancelled unless the grid's Row is -1. For
    ''' example, a filled cell on row 3 is locked and loses its button, while an empty cell stays
    ''' editable with an image button.
    ''' </summary>
    Private Sub jsRutaOficio_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jsRutaOficio.EditingCell
        Try
            With Me.jsRutaOficio
                If e.Column.Key = "IDOficio" Then
                    Dim blnHayOficio As Boolean

                    ' A cell that is Nothing or only whitespace counts as empty.
                    If .Value(e.Column.Key) Is Nothing OrElse .Value(e.Column.Key).ToString.Trim = "" Then
                        blnHayOficio = False
                    Else
                        blnHayOficio = True
                    End If

                    If blnHayOficio Then
                        e.Cancel = Not .Row = -1
                    End If

                    If Not e.Cancel Then
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
                    Else
                        .Columns(e.Column.Index).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If

                End If
            End With
        Catch ex As Exception
            ' Any error blocks the edit instead of leaving the cell half-edited.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CmOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmOK.Click
        ' GetChanges returns Nothing when no row has changed, so UpdateData is skipped.
        Dim DtResults As DataTable = CType(Me.jsRutaOficio.DataSource, DataTable).GetChanges

        If Not DtResults Is Nothing Then
            If DtResults.Rows.Count > 0 Then
                Me.UpdateData(True)
            End If
        End If

        ' LoadMain returns OK even when nothing was saved.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub CmbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
