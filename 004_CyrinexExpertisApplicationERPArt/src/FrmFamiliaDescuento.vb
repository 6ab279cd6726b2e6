' Edits up to three discount values for one family of one type in a modal form. AbrirFamiliaDtos
' stores the two keys, filters the form's data to them and shows the dialog, so the load handler
' runs only after the keys are set. On load the form either offers to create a new row or copies
' the stored discounts into the inputs. Accept writes the inputs back and sends the table to the
' business update. Delete asks for confirmation and then removes the stored rows for those keys.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Exceptions
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio

Public Class FrmFamiliaDescuento
    Inherits FormBase

    Private mstrIDTipo As String
    Private mstrIDFamilia As String
    ''' <summary>
    ''' Set to True only when the load handler adds an in-memory row, which tells delete that
    ''' nothing is stored yet.
    ''' </summary>
    Private blnRegVacio As Boolean

    Public Overrides ReadOnly Property RequeryRecords() As RequeryMode
        Get
            Return RequeryMode.None
        End Get
    End Property

    Public Sub AbrirFamiliaDtos(ByVal strIDTipo As String, ByVal strIDFamilia As String, ByVal strDescFamilia As String)

        Me.mstrIDTipo = strIDTipo
        Me.mstrIDFamilia = strIDFamilia
        Me.txtIDFamilia.Text = strIDFamilia
        Me.ulDescFamilia.Text = strDescFamilia

        ' ShowDialog blocks until the form closes, so the entity, view and filter are assigned
        ' before the load handler runs.
        Me.EntityName = "FamiliaDescuentos"
        Me.ViewName = "tbFamiliaDescuentos"

        Dim objFilter As New Filter

        objFilter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, mstrIDTipo))
        objFilter.Add(New StringFilterItem("IDFamilia", FilterOperator.Equal, mstrIDFamilia))

        Me.FilterCriteria = objFilter

        Me.ShowDialog()

    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click

        ' Row 0 always exists here: either the stored data supplied it or the load handler added
        ' it, and otherwise the form closed. Only the first row is edited, even if several match.
        Me.CurrentData.Rows(0).Item("Dto1") = Me.FwiDto1.Value
        Me.CurrentData.Rows(0).Item("Dto2") = Me.FwiDto2.Value
        Me.CurrentData.Rows(0).Item("Dto3") = Me.FwiDto3.Value

        Me.CurrentData.TableName = "FamiliaDescuentos"

        Dim objBusiness As New Business.Negocio.FamiliaDescuentos
        objBusiness.Update(Me.CurrentData)

        Me.Close()

    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCancelar.Click

        Me.Close()

    End Sub

    Private Sub CmbBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBorrar.Click

        'Preguntamos si realmente quiere borrar lo almacenado.
        Dim strSql As String = "Se borrarrán los descuentos de la familia | y Tipo |. ¿Desea continuar?"

        ' The two placeholders in the message are filled, in order, with the family and then the
        ' type.
        If ExpertisApp.GenerateMessage(strSql, MessageBoxButtons.YesNo, MessageBoxIcon.Question, mstrIDFamilia, mstrIDTipo) = Windows.Forms.DialogResult.Yes Then
            ' A row that was only added in memory has nothing to delete, so the form just closes.
            If Me.blnRegVacio = False Then
                Dim objFamDtos As New Business.Negocio.FamiliaDescuentos
                Dim objFilter As New Filter
                Dim datos As DataTable

                objFilter.Add("IDTipo", FilterOperator.Equal, mstrIDTipo)
                objFilter.Add("IDFamilia", FilterOperator.Equal, mstrIDFamilia)

                ' Stored rows are read again by the same keys instead of using CurrentData, so
                ' every stored row for the pair is removed.
                datos = objFamDtos.Filter(objFilter, Nothing, Nothing)
                objFamDtos.Delete(datos)
            End If

            Me.Close()
        End If

    End Sub

    Private Sub FrmFamiliaDescuento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' With no stored row, Yes adds one that holds only the key columns, with its discounts
        ' unset until Accept. No closes the form.
        If Me.CurrentData.Rows.Count = 0 Then
            'Preguntamos si quiere que se añada el registro
            If ExpertisApp.GenerateMessage("¿Desea generar Descuentos para esta familia?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Me.blnRegVacio = True
                Dim drNewRow As DataRow
                drNewRow = Me.CurrentData.NewRow

                drNewRow.Item("IDTipo") = Me.mstrIDTipo
                drNewRow.Item("IDFamilia") = Me.mstrIDFamilia

                Me.CurrentData.Rows.Add(drNewRow)
            Else
                Me.Close()
            End If
        Else
            ' Loads the first stored row's three discounts into the inputs.
            Me.FwiDto1.Value = Me.CurrentData.Rows(0).Item("Dto1")
            Me.FwiDto2.Value = Me.CurrentData.Rows(0).Item("Dto2")
            Me.FwiDto3.Value = Me.CurrentData.Rows(0).Item("Dto3")
        End If

    End Sub

End Class
