' Dialog that asks for a VAT declaration year and number, then applies them to, or removes them
' from, the purchase invoices in mrcsFact. On accept, the inputs are checked. If both are blank,
' the user confirms an undo and -1 is sent for each value. If only one is blank, or a value is not
' numeric, an error is shown and the dialog stays open. Invoice IDs are collected into OR filters
' and sent to FacturaCompraCabecera.DeclararIVACompra in batches through ExpertisApp.ExecuteTask.
' The caller must fill mrcsFact before the user presses accept.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class frmSeleccionNDecl
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Invoices to declare or undeclare, set by the caller. Each row must have an IDFactura column.
    ''' </summary>
    Public mrcsFact As DataTable
    '------------------------------------------------------------------------------
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Dim blnAceptar As Boolean
        Dim drFact As DataRow
        Dim nMaxNumFacturas As Integer = 100                       'Nº Máx. de Computado de IVA de compra a guardar en la DB de una vez, para evitar TimeOut.
        Dim nNumReg As Integer
        Dim IdDeclaracionIVA, AnioDeclaracion As Long
        Dim oDataDecl As DataDeclaraciones
        Dim fltFacturas As Filter

        Try
            'Si el año y número de declaración está en blanco, se va a deshacer.
            If fwiAñoDecl.Text.Trim = String.Empty And fwiNDecl.Text.Trim = String.Empty Then
                If Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Va a deshacer la Declaración del IVA. ¿Desea continuar?", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    blnAceptar = True
                End If
            ElseIf fwiAñoDecl.Text.Trim = String.Empty Or fwiNDecl.Text.Trim = String.Empty Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Faltan campos obligatorios por informar.", _
                       MessageBoxButtons.OK, MessageBoxIcon.Error)
                blnAceptar = False
            ElseIf Not IsNumeric(fwiAñoDecl.Text.Trim) Or Not IsNumeric(fwiNDecl.Text.Trim) Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El Año y el Nº de declaración introducidos deben de ser numéricos.", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                blnAceptar = False
            Else
                blnAceptar = True
            End If

            ' The wait cursor is set even when validation fails, and the Finally block always
            ' restores it.
            Me.Cursor = Cursors.WaitCursor

            If blnAceptar Then

                ' A blank value can only reach this point in the undo case, and it is sent as -1.
                If fwiNDecl.Text.Trim = String.Empty Then
                    IdDeclaracionIVA = -1
                Else
                    IdDeclaracionIVA = CLng(fwiNDecl.Text.Trim)
                End If

                If fwiAñoDecl.Text.Trim = String.Empty Then
                    AnioDeclaracion = -1
                Else
                    AnioDeclaracion = CLng(fwiAñoDecl.Text.Trim)
                End If

                nNumReg = 0
                ' An OR filter matches any of the invoice IDs added to it, so one call covers the
                ' whole batch.
                fltFacturas = New Filter(FilterUnionOperator.Or)

                For Each drFact In mrcsFact.Rows

                    fltFacturas.Add(New NumberFilterItem("IDFactura", drFact("IDFactura")))
                    nNumReg = nNumReg + 1

                    ' Example: 250 invoices are sent as batches of 100, 100 and then 50, with the
                    ' last 50 sent after the loop.
                    If nNumReg = nMaxNumFacturas Then
                        oDataDecl = New DataDeclaraciones(IdDeclaracionIVA, AnioDeclaracion, fltFacturas)
                        Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of DataDeclaraciones)(AddressOf FacturaCompraCabecera.DeclararIVACompra, oDataDecl)
                        ' The count and the filter are reset so that the next batch starts empty.
                        fltFacturas.Clear()
                        nNumReg = 0
                    End If

                Next

                ' Sends the last partial batch. If mrcsFact has no rows, no task runs and the
                ' dialog still closes with OK.
                If fltFacturas.Count > 0 Then
                    oDataDecl = New DataDeclaraciones(IdDeclaracionIVA, AnioDeclaracion, fltFacturas)
                    Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of DataDeclaraciones)(AddressOf FacturaCompraCabecera.DeclararIVACompra, oDataDecl)
                End If

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()

            End If

        Catch ex As Exception

            ' Any failure, including a missing mrcsFact, only shows the message and leaves the
            ' dialog open. Batches already sent are not reversed here.
            MessageBox.Show(ex.Message)


        Finally

            Me.Cursor = System.Windows.Forms.Cursors.Default

        End Try

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        ' Setting DialogResult closes a modally shown form and reports Cancel to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' An empty value is allowed here, because leaving both fields blank means undo. A non-empty,
    ''' non-numeric value blocks leaving the field, and the text is then cleared.
    ''' </summary>
    Private Sub fwiNDecl_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiNDecl.Validating

        If Expertis.Engine.Global.Length(fwiNDecl.Text) > 0 Then
            If Not IsNumeric(fwiNDecl.Text) Then
                e.Cancel = True
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El valor introducido debe ser numérico.", _
                                     MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                fwiNDecl.Focus()
                fwiNDecl.Text = String.Empty
            End If
        End If

    End Sub
End Class
