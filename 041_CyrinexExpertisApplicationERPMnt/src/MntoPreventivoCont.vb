' Maintains preventive counter records in a grid, adding a row action that opens the counter's
' measurement history and checking rows before they are added or updated. The action and the
' Medidas default are set up once on load, outside the designer, and the editing and saving
' handlers then run per cell and per record. Text comparison makes the Select Case on column keys
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports System.ComponentModel
Imports Janus.Windows.GridEX

Public Class MntoPreventivoCont

  Inherits GridMnto
  Public Sub New()
    MyBase.new()
    Me.InitializeComponent()
  End Sub

#Region " Actions "

  Private Sub LoadGridActions()

    With Me.Grid

      .Actions.Add("Abrir Medida", _
                      New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AbrirMedida), _
                      ExpertisApp.GetIcon("xEstadistica.ico"))


    End With
  End Sub

  Private Sub AbrirMedida()
    Dim hsTable As Hashtable
    hsTable = New Hashtable
    ' The key is read from the current row, so the action works on whichever row is selected.
    hsTable.Add("IdContadorPrev", Me.Grid.Value("IdContadorPrev"))

    General.AccionAbrirHistoricoContadores(hsTable)

  End Sub


#End Region


#Region " Custom Code "

  Private Sub MntoPreventivoCont_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If Not Me.DesignMode Then
      Me.LoadGridActions()
      Me.LoadDefaultValues()
    End If
  End Sub
  Private Sub LoadDefaultValues()

    Me.Grid.Columns("Medidas").DefaultValue = 3

  End Sub
  Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
    Select Case e.Column.Key
      Case "IDContadorPrev"
        ' Edits to the counter key are cancelled once a row position exists and the key has a
        ' value, but an empty key can still be typed.
        e.Cancel = (Length(e.Value) > 0 AndAlso Me.Grid.Row <> -1)
    End Select
  End Sub

  ''' <summary>
  ''' Each check runs on its own, so one save can raise several warnings, and an empty value in any
  ''' of the three required fields cancels it.
  ''' </summary>
  Private Sub Grid_AddingUpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord, Grid.UpdatingRecord
    ' check data
    Dim IsError As Boolean
    IsError = (Length(Me.Grid.Value("IDContadorPrev")) = 0)
    If IsError Then
      e.Cancel = True
      ExpertisApp.GenerateMessage("El contador es un campo obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End If
    IsError = (Length(Me.Grid.Value("DescContadorPrev")) = 0)
    If IsError Then
      e.Cancel = True
      ExpertisApp.GenerateMessage("La descripcion del contador es un campo obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End If
    IsError = (Length(Me.Grid.Value("IDUDMedida")) = 0)
    If IsError Then
      e.Cancel = True
      ExpertisApp.GenerateMessage("Unidad es un dato obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End If
    ' An empty Valor or Medidas is set to 0 rather than rejected, and does not cancel the save.
    IsError = (Length(Me.Grid.Value("Valor")) = 0)
    If IsError Then
      Me.Grid.SetValue("Valor", 0)
    End If

    IsError = (Length(Me.Grid.Value("Medidas")) = 0)
    If IsError Then
      Me.Grid.SetValue("Medidas", 0)
    End If
  End Sub

#End Region

  
End Class
