Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp

#End Region

Public Class FrmSelFactElec
    Inherits FormBase

#Region "Propiedades Públicas del formulario"

    ''' <summary>Establecemos la propiedad IN del tipo de permiso del formulario</summary>
    ''' <remarks></remarks>
    Public WriteOnly Property TipoPermiso() As enumPermisoFactElec
        Set(ByVal value As enumPermisoFactElec)
            ' Must be set before the form loads, because Load reads it to enable the options.
            mTipoPermiso = value
        End Set
    End Property

    ''' <summary>La propiedad de OUT de mTipoFichero</summary>
    ''' <remarks></remarks>
    Public ReadOnly Property TipoFichero() As Integer
        Get
            ' Only meaningful after the dialog returns OK. Otherwise it stays 0, which is the same
            ' value as PDF.
            Return mTipoFichero
        End Get
    End Property

    ''' <summary>La propiedad de OUT de mOpcionFichero</summary>
    ''' <remarks></remarks>
    Public ReadOnly Property OpcionFichero() As Integer
        Get
            ' Only meaningful after the dialog returns OK. Otherwise it stays 0, which is the same
            ' value as generate only.
            Return mOpcionFichero
        End Get
    End Property


    ''' <summary>Propiedad que devuelve el Alias del informe a ejecutar</summary>
    ''' <remarks></remarks>
    Public ReadOnly Property AliasInforme() As String
        Get
            ' With no report chosen, the default alias is used. This is the same alias
            ' LoadInformes adds as the last row.
            If Length(Me.CmbInformes.Value) > 0 Then
                Return CType(Me.CmbInformes.Value, String)
            Else
                Return "IFVELEC"
            End If
        End Get
    End Property

#End Region

#Region "Variables del formulario "

    Private mTipoPermiso As enumPermisoFactElec
    Private mTipoFichero As Integer
    Private mOpcionFichero As Integer

#End Region

#Region "Metodos Privados del Formulario"

    ''' <summary>Cargamos el Tipo de Permisos</summary>
    ''' <remarks></remarks>
    Private Sub LoadPermiso()
        Select Case mTipoPermiso
            Case enumPermisoFactElec.None
                FrmOptions.Text = "El Cliente no tiene permisos"
                RdFichPDF.Enabled = False
                RdFichXML.Enabled = False
                CmbInformes.Enabled = False
                ChkFirmar.Enabled = False
                ChkEnvioMail.Enabled = False
                BtnAceptar.Enabled = False
            Case enumPermisoFactElec.OnlyPDF
                FrmOptions.Text = "El Cliente permite Generación en PDF"
                RdFichPDF.Checked = True
                RdFichXML.Enabled = False
            Case enumPermisoFactElec.OnlyXML
                FrmOptions.Text = "El Cliente permite Generación en XML (Facturae)"
                RdFichXML.Checked = True
                RdFichPDF.Enabled = False
            Case enumPermisoFactElec.PDFandXML
                FrmOptions.Text = "El Cliente permite cualquier formato."
                RdFichPDF.Checked = True
        End Select
    End Sub

    ''' <summary>Cargamos los informes correspondientes a Facturacion</summary>
    ''' <remarks></remarks>
    Private Sub LoadInformes()
        ' Without permission no list is loaded, so AliasInforme always returns the default.
        If Not mTipoPermiso = enumPermisoFactElec.None Then
            ' Creamos las columnas en el datatable que más tarde será el datasource del combo
            Dim dtInfo As New DataTable
            dtInfo.Columns.Add("Alias", GetType(String))
            dtInfo.Columns.Add("Caption", GetType(String))
            ' Traemos los datos en un datatable
            Dim dataSetInfo As DataTable = New BE.DataEngine().Filter("xProgramReport", New GuidFilterItem("IDPrograma", FindProgram("MFACTV").ProgramID))
            ' Recorremos los datos que nos devuelve el DataTable
            For Each drInfoProg As DataRow In dataSetInfo.Select()
                ' Traemos los datos en un nuevo datatable filtrando por la informacion que nos traiga el primero
                Dim dataSetInfoProgram As DataTable = New DataEngine().Filter("xReport", New GuidFilterItem("IDInforme", drInfoProg("IDInforme")))

                ' One xReport query runs per program-report row. A report linked more than once
                ' appears more than once.
                For Each drInfo As DataRow In dataSetInfoProgram.Select
                    Dim drNew As DataRow = dtInfo.NewRow
                    drNew("Alias") = drInfo("Alias")
                    drNew("Caption") = drInfo("DescInforme")
                    dtInfo.Rows.Add(drNew)
                Next
            Next
            ' Metemos el informe por defecto de Factura Electronica Vacio
            Dim dr As DataRow = dtInfo.NewRow
            ' The default is always added last, so the list is never empty when there is
            ' permission.
            dr("Alias") = "IFVELEC"
            dr("Caption") = "Factura Electrónica por Defecto"
            dtInfo.Rows.Add(dr)
            dtInfo.AcceptChanges()
            Me.CmbInformes.DataSource = dtInfo
        End If
    End Sub

    ''' <summary>Si tiene establecido algo</summary>
    ''' <remarks></remarks>
    Private Function CheckSelOption() As Boolean
        ' False when neither format is checked.
        Return IIf(Me.RdFichPDF.Checked OrElse Me.RdFichXML.Checked, True, False)
    End Function

    ''' <summary>Funcion que nos verifica las opciones que tiene seleccionadas y se lo muestra </summary>
    ''' <remarks></remarks>
    Private Function CheckMessage() As Boolean
        Dim Msg As String = Traslate("Generar")
        If Me.ChkEnvioMail.Checked Then
            Msg = Traslate("Generar, Firmar y Enviar por correo")
        ElseIf Me.ChkFirmar.Checked Then
            Msg = Traslate("Generar y Firmar")
        End If
        If GenerateMessage("Ha seleccionado: |. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, Msg).Equals(DialogResult.Yes) Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region "Metodos Eventos del Form"

    ''' <summary>
    ''' LoadPermiso checks a radio, which fires RdFichPDF_CheckedChanged, and so the combo's enabled
    ''' state follows the permission.
    ''' </summary>
    Private Sub FrmSelFactElec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '   Cargamos los Tipos de Permiso
        LoadPermiso()
        LoadInformes()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        '   Comprobamos si tiene algo seleccionado
        If CheckSelOption() Then
            '   Comprobamos el Mensaje
            If CheckMessage() Then
                ' 0 means PDF and 1 means XML; CheckSelOption has already ensured that one of the
                ' two is checked.
                mTipoFichero = IIf(RdFichPDF.Checked, 0, 1)
                '   Establecemos las opciones de la firma y el envio por Correo
                If ChkEnvioMail.Checked Then
                    ' The higher value includes the lower steps: 2 means generate, sign and mail;
                    ' 1 means generate and sign; 0 means only generate. Mail implies signing,
                    ' because ChkEnvioMail is enabled only while ChkFirmar is checked.
                    mOpcionFichero = 2
                ElseIf ChkFirmar.Checked Then
                    mOpcionFichero = 1
                Else
                    mOpcionFichero = 0
                End If
                ' Setting DialogResult closes the modal dialog. Answering No in CheckMessage
                ' leaves it open.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Else
            GenerateMessage("Debe seleccionar alguna opción.",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information,
                New Object() {})
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub ChkFirmar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkFirmar.CheckedChanged
        ' Mail can only be chosen after signing. Checking sign enables mail but leaves it
        ' unchecked.
        If Me.ChkFirmar.Checked Then
            Me.ChkEnvioMail.Checked = False
            Me.ChkEnvioMail.Enabled = True
        Else
            Me.ChkEnvioMail.Checked = False
            Me.ChkEnvioMail.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This handles both radios. Changing format clears ChkFirmar, which in turn clears and
    ''' disables ChkEnvioMail, and it drops the chosen report. The report list is only usable for
    ''' PDF.
    ''' </summary>
    Private Sub RdFichPDF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles RdFichPDF.CheckedChanged, RdFichXML.CheckedChanged
        ' El Fichero siempre tiene que estar activo
        Me.ChkGenFichero.Checked = True
        Me.ChkFirmar.Checked = False
        Me.CmbInformes.Enabled = Me.RdFichPDF.Checked

        Me.CmbInformes.Value = Nothing
        Me.CmbInformes.Text = String.Empty

    End Sub
#End Region

End Class
