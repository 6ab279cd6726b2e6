' Category maintenance form built on SimpleMnto: on load it hides the ExecuteActions toolbar
' command and defaults the hour grid's FechaDesde to today. While editing, it locks IDHora and
' FechaDesde once they hold a value. Option Compare Text makes the column-key Select Case
' case-insensitive.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports System.Windows.Forms

#End Region

Public Class MntoCategoria
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MntoCategoria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.ToolBar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False

        'Valor por defecto del grid: FechaDesde= Hoy
        Me.gridHoraCategoria.Columns("FechaDesde").DefaultValue = Today

    End Sub

    Private Sub gridHoraCategoria_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles gridHoraCategoria.EditingCell
        Select Case e.Column.Key
            Case "IDHora", _
                 "FechaDesde"
                ' A new row (Row = -1) or an empty cell stays editable with a lookup button. A
                ' filled cell cancels the edit and hides the button. The IDHora button changes
                ' even when FechaDesde is the cell being edited.
                If gridHoraCategoria.Row = -1 Or Length(gridHoraCategoria.Value(e.Column.Key)) = 0 Then
                    gridHoraCategoria.Columns("IDHora").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                Else
                    e.Cancel = True
                    gridHoraCategoria.Columns("IDHora").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
        End Select
    End Sub
End Class
