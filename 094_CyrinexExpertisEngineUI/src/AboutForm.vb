' Shows the product version and the current license's details in an about dialog, and lets the
' user fold away a details panel. The load routine reads the license from ExpertisApp once, fills
' the labels, and builds a text summary in a StringBuilder that the Add helpers append to in a
' fixed order. For distribution licenses it also fills a module tree from the license contents
' through one of two LoadTreeview overloads. The toggle button switches the form between the two
' stored sizes.
Imports Cyrinex.Expertis.Engine.LicenseContent
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Text


Public Class AboutForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sizes the details toggle switches between: full size with the middle panel shown, reduced
    ''' size with it hidden.
    ''' </summary>
    Private _OriginalSize As Size
    Private _minSize As Size

    Private Sub AboutForm_Load(ByVal sender As Object, ByVal e As EventArgs)
        Me.Location = New Point(Me.Location.X, Me.Location.Y - 100)

        picAppLogo.SizeMode = PictureBoxSizeMode.StretchImage
        picAppLogo.Image = Resources.ExpertisIcon.ToBitmap

        lblVersion.Text = Resources.ProductLongName + " ® versión " + Resources.ProductVersion

        lblSerialCode.Text = Nothing
        lblProvider.Text = Nothing
        lblEnterprise.Text = Nothing
        txtInfo.Text = Nothing
        Dim licInfo As LicenseInfo = ExpertisApp.GetLicenseInfo

        ' With no license every license field stays blank, since they were cleared just above.
        If licInfo Is Nothing Then Return

        lblProvider.Text = licInfo.Provider
        lblEnterprise.Text = licInfo.EnterpriseName

        ' Gestionar tipologías de licencia.

        Dim infotext As New StringBuilder
        If licInfo.ForDevelopment Then
            ' Development licenses show this fixed serial instead of licInfo.SerialCode.
            lblSerialCode.Text = "000000000-000"
            infotext.Append("Licencia de desarrollo.")
        ElseIf licInfo.ForSaasServer Then
            lblSerialCode.Text = licInfo.SerialCode
            infotext.Append("Licencia para el servicio Expertis®.")
        Else
            lblSerialCode.Text = licInfo.SerialCode
            infotext.Append("Licencia para distribución.")
            ' Append then AppendLine keeps the limit on the first line, e.g. NUser 5 gives
            ' "Licencia para distribución. Límite de sesiones, 5." followed by a line break.
            infotext.AppendLine(" Límite de sesiones, " & licInfo.NUser.ToString & ".")
            ' Sections appear in this order: counters, additional products, features; each helper
            ' skips its section when its collection is Nothing.
            AddCounterInfo(infotext, licInfo)
            AddProducts(infotext, licInfo)
            AddFeatures(infotext, licInfo)

            ' Contents2 is used when it has entries; otherwise Contents, which LoadTreeview also
            ' accepts when empty or Nothing.
            If licInfo.Contents2 IsNot Nothing AndAlso licInfo.Contents2.Length > 0 Then
                LoadTreeview(tvwModulos, licInfo.Contents2)
            Else
                LoadTreeview(tvwModulos, licInfo.Contents)
            End If
        End If

        txtInfo.Text = infotext.ToString()
    End Sub

    Private Sub AddFeatures(ByVal infotext As StringBuilder, ByVal lic As LicenseInfo)
        If lic.Features Is Nothing Then Return

        ' The blank line separates this section from the one before it in txtInfo.
        infotext.AppendLine()
        infotext.AppendLine("Características adicionales:")
        For Each feat As Feature In lic.Features
            infotext.AppendFormat(" {0}: {1}", feat.FeatureID, feat.Value)
            infotext.AppendLine()
        Next
    End Sub

    Private Sub AddProducts(ByVal infotext As StringBuilder, ByVal lic As LicenseInfo)
        If lic.AditionalProducts Is Nothing Then Return

        infotext.AppendLine()
        infotext.AppendLine("Productos adicionales:")
        For Each prod As Product In lic.AditionalProducts
            infotext.AppendFormat(" {0}: {1} usuarios.", prod.ProductName, prod.ProductUsers)
            infotext.AppendLine()
        Next
    End Sub

    Private Sub AddCounterInfo(ByVal infotext As StringBuilder, ByVal lic As LicenseInfo)
        If lic.Counters Is Nothing Then Return

        infotext.AppendLine()
        infotext.AppendLine("Contadores:")
        For Each c As Counter In lic.Counters
            infotext.AppendFormat(" {0}: {1} usuarios.", c.CounterName, c.CounterUsers)
            infotext.AppendLine()
            
            ' Each counter's programs are listed beneath it, indented further than the counter
            ' line.
            For Each program As String In c.Programs
                infotext.AppendLine("       " & program)
            Next
        Next
    End Sub
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Carga la lista de contenidos de la licencia actual para mostrarla en el treeview correspondiente.
    ''' </summary>
    Public Sub LoadTreeview(ByVal tvw As TreeView, ByVal contentList As String())
        ' Clearing first means an empty or Nothing list leaves an empty tree.
        tvw.Nodes.Clear()
        If Not contentList Is Nothing AndAlso contentList.Length > 0 Then
            Dim nodoTipo As TreeNode, nodoFamilia As TreeNode, nodoSubfamilias As TreeNode, nodoArticulos As TreeNode

            ' One serializer is reused for every string; each string must be a single serialized
            ' Type element.
            Dim serializer As XmlSerializer = New XmlSerializer(GetType(Type))
            Dim tList As ArrayList = New ArrayList
            ' Aqui los que no se dejen interpretar.
            Dim unknown As ArrayList = New ArrayList

            Dim settings As New XmlReaderSettings()
            ' With DTDs prohibited, a string containing a DOCTYPE throws and is shown as unknown
            ' rather than parsed.
            settings.DtdProcessing = DtdProcessing.Prohibit
            settings.XmlResolver = Nothing

            Dim reader As StringReader
            For Each val As String In contentList
                reader = New StringReader(val)
                Try
                    Dim tip As Type = serializer.Deserialize(XmlReader.Create(reader, settings))
                    tList.Add(tip)
                Catch ex As Exception
                    unknown.Add(val)
                Finally
                    reader.Close()
                End Try
            Next
            ' A sorted TreeView orders each level's nodes by text as they are added, so parsed and
            ' unknown root nodes end up interleaved alphabetically.
            tvw.Sorted = True
            unknown.Sort()

            ' Builds four levels (type, family, subfamily, article) with each article's programs
            ' as leaves.
            For Each t As Type In tList
                nodoTipo = New TreeNode(t.DescTipo)
                tvw.Nodes.Add(nodoTipo)
                For Each f As Family In t.Families
                    nodoFamilia = New TreeNode(f.DescFamilia)
                    nodoTipo.Nodes.Add(nodoFamilia)
                    For Each s As Subfamily In f.Subfamilies
                        nodoSubfamilias = New TreeNode(s.DescSubfamilia)
                        nodoFamilia.Nodes.Add(nodoSubfamilias)
                        For Each a As Article In s.Articles
                            nodoArticulos = New TreeNode(a.DescArticulo)
                            nodoSubfamilias.Nodes.Add(nodoArticulos)
                            For Each p As String In a.Programs
                                nodoArticulos.Nodes.Add(p)
                            Next
                        Next a
                        ' Expanded after its children exist; article nodes are never expanded, so
                        ' program lists start collapsed.
                        nodoSubfamilias.Expand()
                    Next s
                    nodoFamilia.Expand()
                Next f
                nodoTipo.Expand()
            Next

            For Each n As String In unknown
                nodoTipo = New TreeNode(n)
                tvw.Nodes.Add(nodoTipo)
            Next

            ' GetNodeCount(False) counts only root nodes; selecting the first one scrolls the tree
            ' to its top.
            If tvw.GetNodeCount(False) > 0 Then
                tvw.Nodes(0).EnsureVisible()
                tvw.SelectedNode = tvw.Nodes(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Carga la lista de contenidos de la licencia actual para mostrarla en el treeview correspondiente.
    ''' </summary>
    Public Sub LoadTreeview(ByVal tvw As TreeView, ByVal contentList As Type())
        ' Same tree as the string overload, but for already-built objects, so no parsing and no
        ' unknown entries.
        tvw.Nodes.Clear()

        If Not contentList Is Nothing AndAlso contentList.Length > 0 Then
            tvw.Sorted = True

            Dim nodoTipo As TreeNode, nodoFamilia As TreeNode, nodoSubfamilias As TreeNode, nodoArticulos As TreeNode

            For Each t As Type In contentList
                nodoTipo = New TreeNode(t.DescTipo)
                tvw.Nodes.Add(nodoTipo)
                For Each f As Family In t.Families
                    nodoFamilia = New TreeNode(f.DescFamilia)
                    nodoTipo.Nodes.Add(nodoFamilia)
                    For Each s As Subfamily In f.Subfamilies
                        nodoSubfamilias = New TreeNode(s.DescSubfamilia)
                        nodoFamilia.Nodes.Add(nodoSubfamilias)
                        For Each a As Article In s.Articles
                            nodoArticulos = New TreeNode(a.DescArticulo)
                            nodoSubfamilias.Nodes.Add(nodoArticulos)
                            For Each p As String In a.Programs
                                nodoArticulos.Nodes.Add(p)
                            Next
                        Next a
                        nodoSubfamilias.Expand()
                    Next s
                    nodoFamilia.Expand()
                Next f
                nodoTipo.Expand()
            Next

            If tvw.GetNodeCount(False) > 0 Then
                tvw.Nodes(0).EnsureVisible()
                tvw.SelectedNode = tvw.Nodes(0)
            End If
        End If
    End Sub

    Private Sub cmdMoreInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoreInfo.Click
        ' The button text names the next action: "Ocultar" while the panel is shown.
        If Not MiddlePanel.Visible Then

            cmdMoreInfo.Text = "Ocultar"
            MiddlePanel.Visible = True
            Me.Size = Me._OriginalSize

        Else

            cmdMoreInfo.Text = "Más información ..."
            MiddlePanel.Visible = False
            Me.Size = Me._minSize

        End If
    End Sub
End Class
