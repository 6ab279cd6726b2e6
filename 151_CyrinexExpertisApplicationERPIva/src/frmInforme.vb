''' <summary>
''' Collects the choice between a VAT list report and VAT books report, then on accept stores it in
''' private fields read through read-only properties. The caller should read them only after
''' DialogResult becomes OK. Load selects the list option, and its CheckedChanged handler enables
''' the summary and VAT type inputs. Choosing the books option clears and disables those inputs, so
''' they only take effect for list reports.
''' </summary>
Public Class frmInforme
    Public Enum TipoInformeIVA
        Lista
        Libros
    End Enum

    ''' <summary>
    ''' Holds Lista, the enum's zero value, if neither option was checked at accept.
    ''' </summary>
    Private mTipoInfIVA As TipoInformeIVA
    Private mResumen As Boolean
    Private mCaptionInforme As String
    ''' <summary>
    ''' Stays Nothing unless the VAT type box had text at accept, and it is not reset by a later
    ''' accept with an empty box.
    ''' </summary>
    Private mTipoIVA As String

    Public ReadOnly Property TipoInfIVA() As TipoInformeIVA
        Get
            Return mTipoInfIVA
        End Get
    End Property

    Public ReadOnly Property Resumen() As Boolean
        Get
            Return mResumen
        End Get
    End Property

    Public ReadOnly Property CaptionInforme() As String
        Get
            Return mCaptionInforme
        End Get
    End Property
    Public ReadOnly Property TipoIVA() As String
        Get
            Return mTipoIVA
        End Get
    End Property
    Private Sub frmInforme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optListTiposIVA.Checked = True
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Try
            If optListTiposIVA.Checked Then
                mTipoInfIVA = TipoInformeIVA.Lista
                mResumen = fwiResumen.Checked

                If fwiTipoIva.TextLength > 0 Then
                    mTipoIVA = fwiTipoIva.Text
                End If

            ElseIf optLibrosIVA.Checked Then
                mTipoInfIVA = TipoInformeIVA.Libros
            End If
            mCaptionInforme = GetReportCaption()
            ' Set last, so any exception before it leaves the dialog open.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' The dialog stays open after an exception, so the user can correct the input and
            ' accept again.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub optListTiposIVA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optListTiposIVA.CheckedChanged
        If optListTiposIVA.Checked Then
            fwiResumen.Enabled = True
            fwiTipoIva.Enabled = True
        Else
            ' Unchecking summary here keeps GetReportCaption from appending " Resumido" to a books
            ' caption.
            If fwiResumen.Checked Then
                fwiResumen.Checked = False
            End If

            If fwiTipoIva.TextLength > 0 Then
                fwiTipoIva.Value = Nothing
            End If

            fwiResumen.Enabled = False
            fwiTipoIva.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' For example, list with summary gives "Listado de IVA Repercutido Resumido", and books gives
    ''' "Libro de IVA Repercutido".
    ''' </summary>
    Private Function GetReportCaption() As String
        Dim RepCaption As String = String.Empty

        If optListTiposIVA.Checked Then
            RepCaption = "Listado de IVA Repercutido"
        ElseIf optLibrosIVA.Checked Then
            RepCaption = "Libro de IVA Repercutido"
        End If

        If fwiResumen.Checked Then
            RepCaption = RepCaption & " Resumido"
        End If

        Return RepCaption
    End Function
End Class
