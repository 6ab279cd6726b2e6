' Lets the user query mailing send records and drill into them from two grids, one per tab. When a
' query runs, criteria are built from the criteria controls, and the grid of the selected tab
' becomes the query's primary object. Clearing the filter resets those controls. Clicking certain
' columns in either grid opens a detail dialog for that row. Option Compare Text makes this file's
' string comparisons case-insensitive, including the tab and column key checks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI

Public Class CIInfoMailings

    Private Sub CIInfoMailings_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The company criterion is added on every query with no length check, unlike the optional
        ' text criteria that follow.
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.AdvIDEmpresa.Text, FilterType.String)

        If Length(Me.txtNombre.Text) > 0 Then
            ' Wrapping the text in % gives a substring match, so "Ana" becomes "%Ana%" and matches
            ' "Mariana" as well.
            e.Filter.Add(New LikeFilterItem("Nombre", "%" & Me.txtNombre.Text & "%"))
        End If

        If Length(Me.txtApellido1.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("Apellido1", "%" & Me.txtApellido1.Text & "%"))
        End If

        If Length(Me.txtApellido2.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("Apellido2", "%" & Me.txtApellido2.Text & "%"))
        End If

        ' The send date is added as an equality criterion on every query, using whatever value the
        ' date control currently holds.
        e.Filter.Add("FechaEnvio", FilterOperator.Equal, Me.cbxFechaEnvio.Value, FilterType.DateTime)

        If Length(Me.txtAsunto.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("Asunto", "%" & Me.txtAsunto.Text & "%"))
        End If
        If Length(Me.txtFicheroMensaje.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("FicheroMensaje", "%" & Me.txtFicheroMensaje.Text & "%"))
        End If

        If Length(Me.txtFicheroAdjunto.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("FicheroAdjunto", "%" & Me.txtFicheroAdjunto.Text & "%"))
        End If

        ' A tab key other than the two listed leaves the primary object unchanged.
        Select Case Me.TabConsulta.SelectedTab.Key
            Case "PorActividad"
                SetCIPrimaryObject(GridActividades, False)
            Case "PorPersona"
                SetCIPrimaryObject(GridPersonas, False)
        End Select

    End Sub

    ''' <summary>
    ''' Each control read by the query handler is reset here, so a later query starts from empty
    ''' criteria.
    ''' </summary>
    Private Sub CIInfoMailings_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared

        ' The date control is emptied through its inner TextBox instead of by assigning a value.
        Me.cbxFechaEnvio.TextBox.Clear()
        Me.AdvIDEmpresa.Text = String.Empty
        Me.txtNombre.Text = String.Empty
        Me.txtApellido1.Text = String.Empty
        Me.txtApellido2.Text = String.Empty

        Me.txtAsunto.Text = String.Empty
        Me.txtFicheroAdjunto.Text = String.Empty
        Me.txtFicheroMensaje.Text = String.Empty
    End Sub

    ''' <summary>
    ''' One handler serves both grids, and the sender tells it which grid was clicked.
    ''' </summary>
    Private Sub GridActividades_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridActividades.Click, GridPersonas.Click
        Dim grd As Grid = sender

        Dim Ht As Janus.Windows.GridEX.GridArea
        Ht = grd.HitTest()
        ' Clicks on headers or other grid areas fall through and do nothing.
        If Ht = Janus.Windows.GridEX.GridArea.Cell Or Ht = Janus.Windows.GridEX.GridArea.Row Then

            Dim Column As Janus.Windows.GridEX.GridEXColumn
            Column = grd.ColumnFromPoint

            If Not IsNothing(Column) Then
                Select Case Column.Key
                    Case "IDActividad"
                        ' The detail form opens only when the row has an activity id, and it is
                        ' disposed once its modal display closes.
                        If Length(grd.GetValue("IDActividad")) > 0 Then
                            Dim frmFicha As New FrmFichaEmpresa
                            frmFicha.IDActividad = grd.GetValue("IDActividad")
                            frmFicha.TipoFicha = FrmFichaEmpresa.enumTipoFicha.Actividad
                            frmFicha.ShowDialog()
                            frmFicha.Dispose()
                        End If
                    Case "IDPersona"
                        If Length(grd.GetValue("IDPersona")) > 0 Then
                            If Length(grd.GetValue("IDPersona")) > 0 Then
                                Dim frmFicha As New FrmFichaEmpresa
                                frmFicha.IDPersona = grd.GetValue("IDPersona")
                                frmFicha.TipoFicha = FrmFichaEmpresa.enumTipoFicha.Contacto
                                frmFicha.ShowDialog()
                                frmFicha.Dispose()
                            End If
                        End If
                    Case "VerInfoMail"
                        Dim dlg As New frmVerInfoMail
                        ' Appending String.Empty turns each cell value into a String for the text
                        ' boxes.
                        dlg.txtEmail.Text = grd.Value("Email") & String.Empty
                        dlg.txtAsunto.Text = grd.Value("Asunto") & String.Empty
                        dlg.txtMensaje.Text = grd.Value("Mensaje") & String.Empty
                        dlg.txtPathAdjunto.Text = grd.Value("FicheroAdjunto") & String.Empty
                        dlg.txtPathFicheroMensaje.Text = grd.Value("FicheroMensaje") & String.Empty
                        dlg.ShowDialog()
                End Select
            End If
        End If

        grd = Nothing

    End Sub

    Private Sub TabConsulta_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabConsulta.SelectedTabChanged
        ' The name fields appear only on the person tab. Hidden boxes keep their text, so any
        ' value still entered there is still added to the query.
        Me.lblNombre.Visible = (e.Page.Key = "PorPersona")
        Me.txtNombre.Visible = Me.lblNombre.Visible
        Me.lblApellido1.Visible = Me.lblNombre.Visible
        Me.txtApellido1.Visible = Me.lblNombre.Visible
        Me.lblApellido2.Visible = Me.lblNombre.Visible
        Me.txtApellido2.Visible = Me.lblNombre.Visible

    End Sub
End Class
