' Maintains a single grid keyed by IDCategoria and hides the ExecuteActions toolbar command when
' the form loads. The IDCategoria key is locked once an existing row has a value. A click on a
' Texto cell opens General.AbrirObservaciones with the cell's text, and the returned text is
' written back only when it differs.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.RH
#Region "Imports"
Imports Cyrinex.Lornezo.Engine.UI
Imports Janus.Windows.GridEX
#End Region

Namespace Global.Cyrinex.Lornezo.Application.ERP.RH
Public Class MntoCategoria

#Region "             Definiciones Formulario"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "              Métodos PrivateData"

    Private Sub MntoCategoria_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Configurar la Toolbar
        Call LoadConfigToolbar()

    End Sub

#End Region

#Region "              ConfigToolBar"

    Private Sub LoadConfigToolbar()
        Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

#End Region

#Region "              EditinCell"

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "IDCategoria"
                    ' Editing is cancelled only for existing rows whose key is already filled; new
                    ' rows can still set it.
                    e.Cancel = (.Row <> -1 And Length(.Value(e.Column.Key)) > 0)
            End Select
        End With
    End Sub

#End Region

#Region "              Click"

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        With Me.Grid
            Dim loginGridArea As Janus.Windows.GridEX.GridArea
            Dim hty As Janus.Windows.GridEX.GridEXColumn

            Dim strObservaciones As String

            loginGridArea = .HitTest()
            ' Only clicks on a cell or on the record preview area are handled.
            If loginGridArea = Janus.Windows.GridEX.GridArea.Cell Or loginGridArea = Janus.Windows.GridEX.GridArea.RecordPreview Then
                hty = .ColumnFromPoint()

                ' ColumnFromPoint may return Nothing, so the column is checked before its key is
                ' read.
                If Not IsNothing(hty) Then
                    Select Case hty.Key
                        Case "Texto"
                            ' Appending String.Empty turns the cell value into a string before it
                            ' is passed to the dialog.
                            strObservaciones = General.AbrirObservaciones(.Value(hty.Key) & String.Empty, "", False)
                            ' The comparison is ordinal and case-sensitive, unlike the file's
                            ' Option Compare Text, so a change in letter case alone is still
                            ' written back.
                            If Not String.Equals(.Value(hty.Key) & String.Empty, strObservaciones, System.StringComparison.Ordinal) Then .SetValue(hty.Key, strObservaciones)
                    End Select
                End If
            End If
        End With
    End Sub

#End Region

End Class
End Namespace
