' Lets the user give the sales invoices in mrcsFact a VAT declaration year and number, or, when
' both fields are left blank and an undo prompt is confirmed, undo their declaration. On accept,
' the inputs are checked, blank values become -1, and the invoice IDs are sent in batches to
' FacturaVentaCabecera.DeclararIVAVenta through ExpertisApp.ExecuteTask. The caller must fill
' mrcsFact first and can read the dialog result to learn whether the work ran.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Runtime.Orm
Imports Cyrinex.Expertis.Engine.Replicator


Public Class frmSeleccionNDecl
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Must be set by the caller before Aceptar is pressed; each row needs an IDFactura column.
    ''' </summary>
    Public mrcsFact As DataTable

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim blnOk As Boolean
        Dim lngNumDecl As Long
        Dim lngAñoDecl As Long
        ' Batch size: for 250 invoices, two calls of 100 run inside the loop and a final call of
        ' 50 runs after it.
        Dim intFacturas As Integer = 100
        Dim intNumReg As Integer
        Dim objDecl As DataDeclaraciones
        Dim Filtro As Filter
        Dim Fila As DataRow

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Both fields blank means undo and needs confirmation; only one blank, or any
            ' non-numeric value, is rejected.
            If fwiAñoDecl.Text.Trim = String.Empty And fwiNDecl.Text.Trim = String.Empty Then
                If ExpertisApp.GenerateMessage("Va a deshacer la Declaración del IVA. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    blnOk = True
                End If
            ElseIf (fwiAñoDecl.Text.Trim = String.Empty Or fwiNDecl.Text.Trim = String.Empty) Then
                ExpertisApp.GenerateMessage("Faltan campos obligatorios por informar.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                blnOk = False
            ElseIf IsNumeric(fwiAñoDecl.Text.Trim) = False Or IsNumeric(fwiNDecl.Text.Trim) = False Then
                ExpertisApp.GenerateMessage("El Año y el Nº de declaración introducidos deben de ser numéricos.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                blnOk = False
            Else
                blnOk = True
            End If

            If blnOk Then
                ' Blank fields only reach this point in the undo case, so both values become -1
                ' together.
                If fwiNDecl.Text.Trim = String.Empty Then
                    lngNumDecl = -1
                Else
                    lngNumDecl = fwiNDecl.Text.Trim
                End If

                If fwiAñoDecl.Text.Trim = String.Empty Then
                    lngAñoDecl = -1
                Else
                    lngAñoDecl = fwiAñoDecl.Text.Trim
                End If

                intNumReg = 0
                ' With the OR union, the filter matches any of the listed invoice IDs.
                Filtro = New Filter(FilterUnionOperator.Or)
                For Each Fila In mrcsFact.Rows
                    Filtro.Add(New NumberFilterItem("IDFactura", Fila("IDFactura")))
                    intNumReg += 1
                    If intNumReg = intFacturas Then
                        objDecl = New DataDeclaraciones(lngNumDecl, lngAñoDecl, Filtro)
                        ExpertisApp.ExecuteTask(Of DataDeclaraciones)(AddressOf FacturaVentaCabecera.DeclararIVAVenta, objDecl)
                        ' Empties the filter and resets the counter so the next batch starts
                        ' fresh.
                        Filtro.Clear()
                        intNumReg = 0
                    End If
                Next Fila
                ' Sends the leftover invoices when the row count is not a multiple of the batch
                ' size.
                If Filtro.Count > 0 Then
                    objDecl = New DataDeclaraciones(lngNumDecl, lngAñoDecl, Filtro)
                    ExpertisApp.ExecuteTask(Of DataDeclaraciones)(AddressOf FacturaVentaCabecera.DeclararIVAVenta, objDecl)
                End If
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If

        Catch ex As Exception
            ' An error stops any remaining batches; the batches already sent are not undone, and
            ' the form stays open.
            MessageBox.Show(ex.Message)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub fwiNDecl_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiNDecl.Validating
        ' Empty text passes validation; a non-numeric value keeps focus in the field and clears
        ' it.
        If [Global].Length(fwiNDecl.Text) > 0 AndAlso Not IsNumeric(fwiNDecl.Text) Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El valor introducido debe ser numérico.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            fwiNDecl.Focus()
            fwiNDecl.Text = String.Empty
        End If
    End Sub

End Class
