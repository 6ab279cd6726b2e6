' Shows a dialog where the user picks the year and number of an Intrastat declaration from the
' values found in purchase or sales invoices. EsCompra must be set before the form loads, because
' Load reads it to choose the data source. Load gathers the distinct values into two sorted lists
' for the dropdowns. Accept validates the chosen text and stores it in the fields, which the
' caller reads through AñoDeclaracion and NDeclaracion after an OK result.
#Region "Class"
#Region "Imports"
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI
#End Region
#End Region
Public Class frmImprimirInformes

#Region "Declaraciones"
    Private mAñoDeclaracion As Integer
    Private mNDeclaracion As Integer
    Private mEsCompra As Boolean

    Friend Property AñoDeclaracion() As Integer
        Get
            Return mAñoDeclaracion
        End Get
        Set(ByVal Value As Integer)
            mAñoDeclaracion = Value
        End Set
    End Property

    Friend Property NDeclaracion() As Integer
        Get
            Return mNDeclaracion
        End Get
        Set(ByVal Value As Integer)
            mNDeclaracion = Value
        End Set
    End Property

    Friend Property EsCompra() As Boolean
        Get
            Return mEsCompra
        End Get
        Set(ByVal Value As Boolean)
            mEsCompra = Value
        End Set
    End Property

#End Region

#Region "Control Formulario"
    ''' <summary>
    ''' Carga los años y números de declaración disponibles en los combos del formulario.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmImprimirInformes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim dr1, dr2 As DataRow
            Dim dt1, de As DataTable
            Dim dialogosalida As DataTable

            de = New DataTable
            de.Columns.Add("NumeroDecl", GetType(Integer))
            ' The primary key lets Rows.Contains find a value already added, so each number
            ' appears only once.
            de.PrimaryKey = New DataColumn() {de.Columns(0)}

            dt1 = New DataTable
            dt1.Columns.Add("AñoDecl", GetType(Integer))
            dt1.PrimaryKey = New DataColumn() {dt1.Columns(0)}

            If mEsCompra Then
                Dim cComp As New FacturaCompraCabecera
                dialogosalida = cComp.ObtenerListasInstrastatCompra()

            Else
                Dim cVenta As New FacturaVentaCabecera
                dialogosalida = cVenta.ObtenerListasInstrastatVenta()

            End If

            ' Years and numbers are collected separately, so their pairing is lost: rows (2023,1),
            ' (2023,2) and (2024,1) give years 2023 and 2024 and numbers 1 and 2.
            For Each dr2 In dialogosalida.Rows
                ' Rows with a null number or year skip only that column, so the other value in the
                ' row can still be added.
                If Not dr2("NDeclaracionIntrastat") Is DBNull.Value Then
                    If Not de.Rows.Contains(dr2("NDeclaracionIntrastat")) Then
                        dr1 = de.NewRow
                        dr1(0) = dr2("NDeclaracionIntrastat")
                        de.Rows.Add(dr1)
                    End If

                End If
                If Not dr2("AñoDeclaracionIntrastat") Is DBNull.Value Then
                    If Not dt1.Rows.Contains(dr2("AñoDeclaracionIntrastat")) Then
                        dr1 = dt1.NewRow
                        dr1(0) = dr2("AñoDeclaracionIntrastat")
                        dt1.Rows.Add(dr1)
                    End If
                End If
            Next

            de.DefaultView.Sort = "NumeroDecl"

            ' The dropdowns are bound to the sorted default views, not to the tables, so they list
            ' values in ascending order.
            fwiNDeclaracion.DataSource = de.DefaultView
            fwiNDeclaracion.DropDownList.RetrieveStructure()
            dt1.DefaultView.Sort = "AñoDecl"
            fwiAñoDeclaracion.DataSource = dt1.DefaultView
            fwiAñoDeclaracion.DropDownList.RetrieveStructure()

        Catch ex As Exception
            ' On failure the message is shown and the dropdowns are left unbound, but the form
            ' stays open.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Valida y almacena el año y el número de declaración seleccionados.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        Try
            ' Both texts are checked before conversion, so an empty year or number never reaches
            ' CInt.
            If Me.fwiAñoDeclaracion.Text.Trim.Length = 0 Or Me.fwiNDeclaracion.Text.Trim.Length = 0 Then

                ExpertisApp.GenerateMessage("El Año y el Nº de declaraciónson obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf Not (IsNumeric(Me.fwiAñoDeclaracion.Text.Trim) = True) Or Not (IsNumeric(Me.fwiNDeclaracion.Text.Trim) = True) Then
                ExpertisApp.GenerateMessage("El Año y el Nº de declaración introducidos deben de ser numéricos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else

                'Almacena campos Seleccionados
                mAñoDeclaracion = CInt(Me.fwiAñoDeclaracion.Text.Trim)
                ' IsNumeric also accepts values beyond Integer range, such as "99999999999", and
                ' CInt then throws, which the Catch below reports as a message.
                mNDeclaracion = CInt(Me.fwiNDeclaracion.Text.Trim)

                ' The OK result tells the caller that both fields now hold the chosen values.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

End Class
