' When the form loads at run time, fills the grid's TipoVariedad column with a value list built
' from the BdgTipoVariedad enumeration.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports cyrinex.Expertis.Engine.Enumeraciones

Public Class BdgMntoColorVino

  Protected Overridable Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    ' Skipped at design time, so the list is filled only when the form runs.
    If Not Me.DesignMode Then Me.LoadEnums()
  End Sub

  ''' <summary>
  ''' Overridable, so a derived form can replace or extend which column lists get filled.
  ''' </summary>
  Protected Overridable Sub LoadEnums()
    EnumData.PopulateValueList("BdgTipoVariedad", Me.Grid.Columns("TipoVariedad"))
  End Sub

End Class
