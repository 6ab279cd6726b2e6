' Popup form that shows one AlertInfo next to the mouse cursor. On Load it positions itself,
' resets its labels and browser to translated captions, and fills them from Alert when Alert is
' set. Alert must be assigned before the form loads, because it is read only in Load.
Option Compare Text

Friend Class AlertViewer

    Private m_Alert As AlertInfo

    Public Property Alert() As AlertInfo
        Get
            Return Me.m_Alert
        End Get
        Set(ByVal value As AlertInfo)
            Me.m_Alert = value
        End Set
    End Property

    Private Sub AlertViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form starts at the cursor. If it would overflow the primary working area, it is
        ' moved to the left of and/or above the cursor, only on the axis that overflows.
        Dim c As Point = Cursor.Position
        Dim frm As New Rectangle(Cursor.Position, Me.Size)

        If Screen.PrimaryScreen.WorkingArea.Contains(frm) = False Then
            If Screen.PrimaryScreen.WorkingArea.Contains(Cursor.Position.X + Me.Width, Cursor.Position.Y) = False Then
                c.X = Me.Cursor.Position.X - Me.Width
            End If

            If Screen.PrimaryScreen.WorkingArea.Contains(Cursor.Position.X, Cursor.Position.Y + Me.Height) = False Then
                c.Y = Cursor.Position.Y - Me.Height
            End If
        End If

        Me.Location = c

        ' Captions without values are set first, so a form with no Alert still shows labelled,
        ' empty fields.
        lblDescription.Text = Nothing
        lblCreationDate.Text = ExpertisApp.Traslate("Fecha de creación") + ":"
        Me.WebBrowser1.DocumentText = ""
        lblRestInfo.Text = ExpertisApp.Traslate("Entidad") + ":" + System.Environment.NewLine + ExpertisApp.Traslate("Usuario") + ":" + System.Environment.NewLine + ExpertisApp.Traslate("Base de datos") + ":"

        If Me.m_Alert Is Nothing Then Exit Sub
        Me.lblDescription.Text = Me.m_Alert.Description
        Me.lblCreationDate.Text = ExpertisApp.Traslate("Fecha") + ": " + Format(Me.m_Alert.CreationDate, "dddd dd/MM/yyyy HH:mm")
        ' A null Text becomes empty and is HTML-encoded before line breaks turn into paragraph
        ' breaks, so "a<b", NewLine, "c" renders as "a&lt;b</p><p>c".
        Dim sText = System.Net.WebUtility.HtmlEncode(If(Me.m_Alert.Text, String.Empty)).Replace(System.Environment.NewLine, "</p><p>")
        Dim sHtml As String = "<body style=""font-family:'Microsoft Sans Serif'; font-size:8.25pt"">" + System.Environment.NewLine + _
            "<p>{0}</p>" + System.Environment.NewLine + _
            "</body>"
        Me.WebBrowser1.DocumentText = String.Format(sHtml, sText)


        lblRestInfo.Text = ExpertisApp.Traslate("Entidad") + ": " + Me.m_Alert.EntityName + System.Environment.NewLine _
        + ExpertisApp.Traslate("Usuario") + ": " + Me.m_Alert.UserName + System.Environment.NewLine _
        + ExpertisApp.Traslate("Base de datos") + ": " + Me.m_Alert.DatabaseName

    End Sub

End Class
