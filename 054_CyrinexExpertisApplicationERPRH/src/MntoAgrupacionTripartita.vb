' Maintenance form for a grouping record and its grid of sessions, built on the SimpleMnto base.
' On load it fills the shift-type value list and the year combo. After each navigation and each
' grid add, update or delete, it sets the default number for the next new session. A button opens
' an observations editor on the text field. With Option Compare Text, string comparisons ignore
' case.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.TypeConverters
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.Validations
Imports Cyrinex.Expertis.Engine.ViewDescriptor
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Partial Public Class MntoAgrupacionTripartita
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub MntoAgrupacionTripartita_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Data loading is skipped while the form is open in the designer.
        If Not Me.DesignMode Then
            LoadEnums()
            CommonMembers.RellenarComboAños(Me.cmbAño)
        End If
    End Sub

    Private Sub LoadEnums()
        EnumData.PopulateValueList("enumRHTipoTurno", GridSesiones.Columns("Turno"))
    End Sub

    Private Sub SiguienteSesion()
        If Me.GridSesiones.RowCount > 0 Then
            ' Sessions are numbered from the row count, so with 3 rows a new row defaults to 4.
            Me.GridSesiones.Columns("SesionNum").DefaultValue = Me.GridSesiones.RowCount + 1
        Else
            Me.GridSesiones.Columns("SesionNum").DefaultValue = 1
        End If
    End Sub

    Private Sub MntoAgrupacionTripartita_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        SiguienteSesion()
    End Sub

    Private Sub GridSesiones_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSesiones.RecordUpdated, GridSesiones.RecordsDeleted, GridSesiones.RecordAdded
        SiguienteSesion()
    End Sub

    Private Sub btnObservaciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnObservaciones.Click
        ' Appending String.Empty turns a Nothing text into an empty string before it is passed on
        ' and compared.
        Dim strTexto As String = AbrirObservaciones(Me.txtTexto.Text & String.Empty, Me.lblTexto.Text, False)
        ' The comparison ignores case, so a result that differs only in letter case does not
        ' replace the text.
        If Not (Me.txtTexto.Text & String.Empty = strTexto) Then
            Me.txtTexto.Text = strTexto
        End If
    End Sub

End Class
