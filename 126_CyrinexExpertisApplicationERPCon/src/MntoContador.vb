' Maintenance form that keeps a grid of entities, each with a Predeterminado flag, and warns
' before saving when entities would lose their default. Load fills the grid's Entidad choices and
' sets new rows' flag to False. Before a save, the grid rows' original and current values are
' compared, and OtroPredeterminado checks newly added rows. The user then confirms or cancels.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Option Explicit On

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Text
Imports System.Data
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine


Partial Public Class MntoContador

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Protected Overridable Sub MntoContador_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        Dim dtEntidades As DataTable

        ' Registers the two controls with NoEditableControls so the form's edit handling treats
        ' them as not editable.
        Me.NoEditableControls.Add(Me.fwiIdContador)
        Me.NoEditableControls.Add(Me.FwiAIva)

        ' The Entidad drop-down is filled from the entity list that the ObtenerEntidades task
        ' returns; the entity name serves as both the shown text and the value.
        dtEntidades = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf EntidadContador.ObtenerEntidades, New Object)

        With Me.jngEntidades
            .Columns("Entidad").ValueList.PopulateValueList(dtEntidades.DefaultView, "Entidad", "Entidad")
            .Columns("Predeterminado").DefaultValue = False
        End With
    End Sub

    ''' <summary>
    ''' Runs before a record is saved, except when the record is being deleted. Any entity that
    ''' loses its default row and gets no newly added default is listed, and the user is asked
    ''' whether to continue.
    ''' </summary>
    Private Sub MntoContador_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating
        Try
            If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Deleted Then
                Return
            End If
            Dim bEliminarContador As Boolean
            Dim entidad As String
            Dim sMensajePregunta As String = String.Empty
            Dim drActivo As DataRow
            Dim dtEntidades As DataTable = CType(Me.jngEntidades.DataSource, DataTable)
            ' A null or empty grid produces no list, so the save goes ahead without asking.
            If Not dtEntidades Is Nothing AndAlso dtEntidades.Rows.Count > 0 Then
                For Each drActivo In dtEntidades.Rows
                    bEliminarContador = False
                    ' Added rows have no original version and are skipped. Only rows that were
                    ' saved as default and are now deleted or unchecked qualify.
                    If drActivo.HasVersion(DataRowVersion.Original) AndAlso drActivo("Predeterminado", DataRowVersion.Original) = True Then
                        If drActivo.RowState = DataRowState.Deleted Then
                            bEliminarContador = True
                        ElseIf drActivo.RowState = DataRowState.Modified And drActivo("Predeterminado") = False Then
                            bEliminarContador = True
                        End If
                    End If
                    If bEliminarContador Then
                        ' The original version is read because a deleted row's current values
                        ' cannot be accessed.
                        entidad = drActivo("Entidad", DataRowVersion.Original).ToString
                        If Not Me.OtroPredeterminado(entidad) Then
                            If sMensajePregunta.Length > 0 Then
                                sMensajePregunta &= ControlChars.NewLine
                            End If
                            sMensajePregunta &= vbTab & "- " & entidad
                        End If
                    End If
                Next
            End If
            If sMensajePregunta.Length > 0 Then
                ' The entity list and the line breaks are passed as arguments for GenerateMessage
                ' to place into the message text.
                Dim res As Windows.Forms.DialogResult = ExpertisApp.GenerateMessage("Las siguientes entidades quedarán sin contador predeterminado:| | | ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbNewLine, sMensajePregunta, vbNewLine)
                If res = Windows.Forms.DialogResult.No Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ' Any exception cancels the save and shows its message instead.
            e.Cancel = True
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Only rows added since the last accept count. An existing row that is switched to default is
    ''' not found. For example, if the default row for "A" is deleted and a new "A" row is added as
    ''' default, this returns True and no warning is shown.
    ''' </summary>
    Private Function OtroPredeterminado(ByVal entidad As String) As Boolean
        Dim filas() As DataRow
        Dim dtEntidades As DataTable = CType(Me.jngEntidades.DataSource, DataTable)
        filas = dtEntidades.Select(String.Format("Entidad='{0}' AND Predeterminado=1", entidad), String.Empty, DataViewRowState.Added)
        If filas.GetLength(0) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Blocks editing of the Entidad column except when the grid's current row position is -1.
    ''' </summary>
    Private Sub jngEntidades_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngEntidades.EditingCell
        If e.Column.Key.ToUpper = "ENTIDAD" AndAlso Me.jngEntidades.Row <> -1 Then
            e.Cancel = True
        End If
    End Sub
End Class
